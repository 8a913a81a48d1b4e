' Computes section properties for a pair of identical profiles and for a two-part section, and
' decodes a combination code (jcod) into its digit fields, rotation flag, title and profile
' counts. It also records a list of contour operations and replays it, and sorts ordinates into
' two lists by a mask band. The module keeps no state of its own: callers pass counters and arrays
' ByRef, and the counters are raised before each write, so the lists are 1-based. The
' OpCmbPrf_Aj_* subs append entries to LstOp, and OpCmbPrf_Contours then applies them in order to
' the con array.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports METAL

Partial Module PrfCmb_Module
    ''' <summary>
    ''' Gestion de la table des operations nécessaire pour t4ransformer une combinaison de profil
    ''' en contour
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub form2LP_gosub(ByRef c As METAL.Tcar, ByRef C1 As METAL.Tcar, ByRef p1 As METAL.Tprof,
                             ByRef Iz As Single, ByRef Jb As Single, ByRef Je1 As Single,
                             ByRef ys As Single, ByRef iy As Single, ByRef rot As Single, ByRef zs As Single, ByRef zi As Single)

        ' Combines two copies of profile C1 separated by Je1. Properties about the axis shared by
        ' both copies (Iz and the section moduli) are simply doubled, while the other axis needs a
        ' parallel-axis term.
        Iz = 2 * C1.Iz

        c.WelYs = 2 * C1.WelZ
        ' zs is recovered from W = I / z as the fibre distance belonging to WelZ, and zi is the
        ' rest of the width p1.b. Example: Iz 100 and WelZ 25 give zs 4; with b 10, zi is 6 and
        ' WelYi is 200 / 6.
        zs = C1.Iz / C1.WelZ

        zi = p1.b - zs
        c.WelYi = 2 * C1.Iz / zi

        ' Jb is two profile depths h plus the gap. ys is each copy's centroid offset from the
        ' mid-plane: the fibre distance iy / WelYs plus half the gap. Example: iy 50, WelYs 10 and
        ' Je1 2 give ys 6; with area 8, iy = 2 * (50 + 8 * 36) = 676.
        Jb = 2 * p1.h + Je1
        ys = C1.iy / C1.WelYs + Je1 / 2
        iy = 2 * (C1.iy + C1.a * Pow(ys, 2))
        rot = 180

    End Sub
    Private Sub form2LG_gosub(ByRef c As METAL.Tcar, ByRef C1 As METAL.Tcar, ByRef p1 As METAL.Tprof, _
                            ByRef Iz As Single, ByRef Jb As Single, ByRef Je1 As Single, _
                            ByRef ys As Single, ByRef iy As Single, ByRef rot As Single, ByRef zs As Single, ByRef zi As Single)

        ' Same pairing as form2LP_gosub with C1's axes exchanged: the pair's Iz comes from C1.iy,
        ' the width uses p1.b instead of p1.h, and the parallel-axis term is applied to C1.Iz with
        ' the fibre distance Iz / WelZ.
        Iz = 2 * C1.iy

        c.WelYs = 2 * C1.WelYs
        c.WelYi = 2 * C1.WelYi

        Jb = 2 * p1.b + Je1
        ys = C1.Iz / C1.WelZ + Je1 / 2
        iy = 2 * (C1.Iz + C1.a * Pow(ys, 2))
        rot = 180

        ' zs and zi are fibre distances recovered as I / W for each face; they read C1's own
        ' moduli, so the earlier doubling of c's moduli does not affect them.
        zs = C1.iy / C1.WelYs
        zi = C1.iy / C1.WelYi

    End Sub
    Private Sub Calcul_Iz_gosub(ByRef c As METAL.Tcar, ByRef zmax As Single, ByRef zmin As Single, _
                                ByRef Iz As Single, ByRef iz1 As Single, ByRef Iz2 As Single, _
                                ByRef Ms As Single, ByRef a1 As Single, ByRef a2 As Single, _
                                ByRef zg1 As Single, ByRef zg2 As Single, ByRef zg As Single)

        ' Ms is the first moment of the two parts, with areas a1 and a2 at ordinates zg1 and zg2.
        ' zg divides it by the value c.a holds on entry. Iz adds each part's own inertia plus its
        ' parallel-axis term about zg.
        Ms = a1 * zg1 + zg2 * a2
        zg = Ms / c.a
        Iz = iz1 + a1 * Pow(zg1 - zg, 2) + Iz2 + a2 * Pow(zg2 - zg, 2)

        ' c.a is overwritten with a1 + a2 here. The moduli divide Iz by the distances from zg to
        ' the top fibre (zmax) and the bottom fibre (zmin); in Single arithmetic, zg equal to
        ' either bound gives an infinite modulus rather than an error.
        c.a = a1 + a2
        c.WelYs = Iz / (zmax - zg)
        c.WelYi = Iz / (zg - zmin)

    End Sub
    '''======================================================
    '''<summary>
    ''' Décompose le Jcod en type , arrangement et rotation
    ''' </summary>
    ''' <param name="jcod">Jcod</param>
    ''' <param name="nutyp1">type de profil N° 1
    '''     ex. b:  e_SectionForm.L : type du 1er profil
    ''' </param>
    ''' <param name="nutyp2">type de profil</param>
    Sub PrfCmb_DecompoJCOD(ByRef jcod As e_cmbprf, _
                         Optional ByRef nutyp1 As e_SectionForm = e_SectionForm.Q, _
                         Optional ByRef nutyp2 As e_SectionForm = e_SectionForm.Q, _
                         Optional ByRef nuarrang As Short = 0)
        '====================
        Dim X As Short

        ' The sign of jcod is ignored here; PrfCmb_Prf1_Tourne reads it. The thousands digit goes
        ' to nutyp2, the hundreds digit to nutyp1 and the last two digits to nuarrang. Example:
        ' 5103 gives 5, 1 and 3; 801 gives 0, 8 and 1.
        X = Abs(jcod)

        nutyp2 = X \ 1000
        nutyp1 = (X - nutyp2 * 1000) \ 100
        nuarrang = X Mod 100

    End Sub

    '''======================================================
    '''<summary>
    ''' Retourne true si la composition de profils comporte une rotation
    '''   pour le profil n°1
    ''' </summary>
    ''' <param name="JCod">Jcod</param>
    ''' <returns>retourne true si il y a une rotation</returns>
    Function PrfCmb_Prf1_Tourne(ByRef jcod As e_cmbprf) As Boolean

        Const ANTI_HORAIRE As Boolean = True

        Dim sens As Boolean
        '====================
        sens = jcod < 0

        ' A negative jcod sets sens. Codes in the first list rotate only when negative, codes in
        ' the second always rotate, codes in the third never do, and codes in the fourth rotate
        ' only when positive; any other code returns False.
        Select Case Abs(jcod)

            Case 101, 801, 7102, _
                802, 5103, _
                5104, 8102, _
                7302, 7502, _
                5502, 5106, 5303, 3503, 5503, 4501, _
                5109, 3501, 3502, _
                5504, 5107, 5502, 5110, 8103, 501, 301, 5307, 5308, 5801, 8104, _
                5803, _
                5804, _
                702, 4102, 8402, 5601, 105, 5806, 5112, _
                6401, 601, 7106, 7108, 8110, 1105, 1107, 3102, 3104
                Return sens

            ' 5701 and 5702 also appear in the False list below, but Select Case stops at the
            ' first matching Case, so they return True.
            Case 1101, 6101, 7303, 5306, 5302, 1104, 6104, 5701, 5702
                Return ANTI_HORAIRE

            Case 8101, 7101, 1102, 6102, 5101, 5102, 7301, 7501, 5501, 701, _
                5105, 5108, 5305, 5301, 5305, 5505, 5506, 5401, 5402, 5404, _
                7103, 7104, 5802, 5805, 4101, 5507, 5508, 7801, 8401, _
                8105, 8106, 8107, 8108, 5111, 5113, 6402, 703, 704, 5701, 5702, _
                8701, 8703, 8702, 8704, 7105, 7107, 8109, 1106, _
                3101, 3103, 3105, 3801, 3802, 7109, 7110, 7802, 7803
                Return False

            Case 1103, 6103, 7304, 5304
                Return Not sens
        End Select
        Return False

    End Function


    ''' <summary>
    ''' Retourne le Jcod sous forme de titre
    ''' </summary>
    ''' <param name="nutitre">N° message</param>
    Public Function PrfCmb_Titre(ByRef jcod As e_cmbprf,
                                 Optional ByRef NuRang As Short = 1,
                                 Optional ByRef nutitre As Short = 0) As String
        Dim n1 As METAL.e_SectionForm, n2 As METAL.e_SectionForm, cmbarr As Short
        Dim msg As String = ""
        ' nutitre1 stays 0 for codes without an explicit title, and that zero later selects the
        ' label built from digits. Abs makes both signs of a code share one title.
        Dim nutitre1 As Short
        '--------------------------
        Select Case Abs(jcod)
            '------------
            ' titre explicite
            Case 8701 : nutitre1 = -830
            Case 8703 : nutitre1 = -830
            Case 8702 : nutitre1 = -831
            Case 8704 : nutitre1 = -831
            Case 5701 : nutitre1 = -316
            Case 5702 : nutitre1 = -317
            Case 501 : nutitre1 = -268
            Case 301 : nutitre1 = -269
            Case 8104 : nutitre1 = -362
            Case 8103 : nutitre1 = -265
            Case 8105 : nutitre1 = -393
            Case 8106 : nutitre1 = -394
            Case 8107 : nutitre1 = -395
            Case 8108 : nutitre1 = -396
            Case 5113 : nutitre1 = -398
            Case 5112 : nutitre1 = -399
            Case 5111 : nutitre1 = -397
            Case 5110 : nutitre1 = -250
            Case 5506 : nutitre1 = -249
            Case 5505 : nutitre1 = -248
            Case 101 : nutitre1 = -201
            Case 801 : nutitre1 = -202
            Case 1101, 1104 : nutitre1 = -203
            Case 8101 : nutitre1 = -204
            Case 6101, 6104 : nutitre1 = -205
            Case 7101 : nutitre1 = -206
            Case 7105 : nutitre1 = -935
            Case 7106 : nutitre1 = -936
            Case 7107 : nutitre1 = -937
            Case 7108 : nutitre1 = -938
            Case 8109 : nutitre1 = -939
            Case 8110 : nutitre1 = -940
            Case 1105 : nutitre1 = -942
            Case 1106 : nutitre1 = -943
            Case 1107 : nutitre1 = -944
            Case 7103 : nutitre1 = -337
            Case 7104 : nutitre1 = -338
            Case 7102 : nutitre1 = -207
            Case 802 : nutitre1 = -208
            Case 1102 : nutitre1 = -209
            Case 6102 : nutitre1 = -210
            Case 1103 : nutitre1 = -211
            Case 6103 : nutitre1 = -212
            Case 5101 : nutitre1 = -213
            Case 5102 : nutitre1 = -214
            Case 5103 : nutitre1 = -215
            Case 5104 : nutitre1 = -216
            Case 8102 : nutitre1 = -217
            Case 7301 : nutitre1 = -218
            Case 7302 : nutitre1 = -219
            Case 7303 : nutitre1 = -220
            Case 7304 : nutitre1 = -221
            Case 7501 : nutitre1 = -222
            Case 7502 : nutitre1 = -223
            Case 5501 : nutitre1 = -224
            Case 5502 : nutitre1 = -225
            Case 701 : nutitre1 = -226
            Case 703 : nutitre1 = -341
            Case 704 : nutitre1 = -342
            Case 5105 : nutitre1 = -227
            Case 5106 : nutitre1 = -228
            Case 5107 : nutitre1 = -229
            Case 5108 : nutitre1 = -230
            Case 5109 : nutitre1 = -231
            Case 4501 : nutitre1 = -232
            Case 3501 : nutitre1 = -233
            Case 3502 : nutitre1 = -234
            Case 5301 : nutitre1 = -235
            Case 5302 : nutitre1 = -236
            Case 5303 : nutitre1 = -237
            Case 5304 : nutitre1 = -238
            Case 5305 : nutitre1 = -239
            Case 5306 : nutitre1 = -240
            Case 5307 : nutitre1 = -334
            Case 5308 : nutitre1 = -335
            Case 3503 : nutitre1 = -241
            Case 5503 : nutitre1 = -242
            Case 5504 : nutitre1 = -243
            Case 5801 : nutitre1 = -336
            Case 5401 : nutitre1 = -312
            Case 5402 : nutitre1 = -313
            Case 5404 : nutitre1 = -314
            Case 8401 : nutitre1 = -385
            Case 8402 : nutitre1 = -386
            Case 5802 : nutitre1 = -375
            Case 5803 : nutitre1 = -376
            Case 5804 : nutitre1 = -377
            Case 5805 : nutitre1 = -378
            Case 5806 : nutitre1 = -392
            Case 702 : nutitre1 = -379
            Case 4101 : nutitre1 = -380
            Case 4102 : nutitre1 = -381
            Case 6401 : nutitre1 = -420
            Case 6402 : nutitre1 = -421
            Case 5507 : nutitre1 = -382
            Case 5508 : nutitre1 = -383
            Case 7801 : nutitre1 = -384
            Case 5601 : nutitre1 = -390
            Case 601 : nutitre1 = -422
            Case 105 : nutitre1 = -391
            Case 3101 : nutitre1 = -1031
            Case 3102 : nutitre1 = -1032
            Case 3103 : nutitre1 = -1033
            Case 3104 : nutitre1 = -1034
            Case 3105 : nutitre1 = -1035
            Case 3801 : nutitre1 = -1036
            Case 3802 : nutitre1 = -1037
            Case 7109 : nutitre1 = -1038
            Case 7110 : nutitre1 = -1039
            Case 7802 : nutitre1 = -1040
            Case 7803 : nutitre1 = -1041

        End Select

        ' With NuRang 2 only explicit titles are produced, fetched at rank 2, and other codes
        ' return an empty string. Any other rank either fetches the explicit message at that rank
        ' or builds a label; the Short is tested as a Boolean, so any nonzero number counts as
        ' explicit.
        If NuRang = 2 Then
            If nutitre1 Then msg = MsgOutX(nutitre1, 2)

        Else
            If nutitre1 Then
                msg = MsgOutX(nutitre1, NuRang)
            Else
                ' The built label is LibCodForm of the hundreds digit, then "+" and LibCodForm of
                ' the thousands digit when that digit is nonzero, then "_" and the arrangement
                ' when nonzero. Example: the unlisted code 2304 yields LibCodForm(3) & "+" &
                ' LibCodForm(2) & "_4".
                PrfCmb_DecompoJCOD(jcod, n1, n2, cmbarr)
                Dim msg1 As String = LibCodForm(n1)
                If n2 > 0 Then
                    msg1 = msg1 & "+" & LibCodForm(n2)
                End If
                If cmbarr > 0 Then
                    msg1 = msg1 & "_" & cmbarr
                End If
                msg = msg1
            End If
        End If
        ' nutitre returns the message number, or 0 when the label was built from digits.
        nutitre = nutitre1
        Return msg
    End Function


    '''======================================================
    '''<summary>
    ''' Retourne les nombres de profils des profils consituant la combinaison
    '''</summary>
    ''' <param name="n1">N brins colonne1</param>
    ''' <param name="n2">N brins colonne2</param>
    ''' <revision>
    ''' 19/02/01: calcul pour les nouvelles combinaisons: 800
    ''' </revision>
    Sub PrfCmb_NbPrf(ByRef jcod As e_cmbprf, _
                   Optional ByRef n1 As Short = 0, _
                   Optional ByRef n2 As Short = 0)

        ' Defaults are one profile for n1 and none for n2. Any code above 1000 gets n2 = 1 before
        ' the table overrides specific codes; 1000 itself keeps 0. Examples: 5806 gives n1 6 and
        ' n2 4, 101 gives 2 and 0, and the unlisted 2304 gives 1 and 1.
        n1 = 1
        n2 = 0'monoligne/monocolonne

        If Abs(jcod) > 1000 Then n2 = 1

        Select Case Abs(jcod)
            '---------------
            '2 profils colonne 2 2 lignes
            Case 6401 : n2 = 2
            Case 6402 : n2 = 4
            Case 5806 : n1 = 6 : n2 = 4
            Case 5508 : n1 = 3
            Case 5804 : n1 = 4 : n2 = 3
            Case 5504, 5307, 5308, 5801, 5803, 7801 : n1 = 2 : n2 = 2
            Case 701, 702 : n1 = 4
            Case 101, 801, 802, _
                501, 301, 5507, _
                105, 601, 704, 703
                n1 = 2
                '---------------
                '4 contre empennes
            Case 7101, 6103, 1103, 5103, 5104, 8102, _
                7301, 7303, 7501, 5502, 5105, 5107, 5108, _
                4501, 3501, 3502, 5110, 5303, 5304, 5305, 5306, _
                5505, 5506, 8103, 5402, 7103, 7104, 8104, 4101
                ' 3501 is also in the n2 = 4 list below, but the first matching Case wins, so it
                ' gets 2.
                n2 = 2
                '---------------
                '4 contre empennes
            Case 7102, 7302, 7304, 7502, _
                5106, 5109, _
                3501, 3503, 5503, _
                5404, 4102
                n2 = 4
                '----------------------
                '3 profils colonne 2 x 2 lignes
            Case 5701, 5702, 5802, 5805, 5601, 8701, 8703, 8702, 8704
                n1 = 2 : n2 = 1
                '----------------------
                '4 profils colonne 2 x 2 lignes
            Case 7105, 7107, 8110, 1105, 1107
                n2 = 2

            Case 7106, 7108
                n2 = 4

            Case 3102, 3104, 7109, _
                7110, 7802, 7803
                n2 = 2
        End Select
    End Sub


#Region "OPERATION CMBPRF"

    ''' <summary> Ajout de l'opération changRep </summary>
    Private Sub OpCmbPrf_Aj_ChgRep(ByRef nbOp As Short, ByRef LstOp() As t_Ope_CmbPrf, ByRef nuCON As Short,
                                   Optional ByRef dX As Single = 0, Optional ByRef dy As Single = 0,
                                   Optional ByRef rot As Single = 0,
                                   Optional ByRef nuINI As Short = 0)

        ' The counter is raised before the write, leaving index 0 unused, so LstOp needs an upper
        ' bound of at least the new nbOp or the write throws IndexOutOfRangeException. nuCON and
        ' nuINI follow the conventions decoded in OpCmbPrf_Contours.
        nbOp = nbOp + 1
        Dim nuOp As Short = nbOp

        LstOp(nuOp).Ope = e_Ope_CmbPrf.Ope_CmbPrf_ChgRep
        LstOp(nuOp).nuCON = nuCON
        LstOp(nuOp).nuINI = nuINI

        LstOp(nuOp).dX = dX
        LstOp(nuOp).dy = dy
        LstOp(nuOp).rot = rot

    End Sub

    ''' <summary> Ajout de l'opération Symétrie YY </summary>
    Private Sub OpCmbPrf_Aj_SymX(ByRef nbOp As Short, ByRef LstOp() As t_Ope_CmbPrf, ByRef nuCON As Short, _
                                Optional ByRef nuINI As Short = 0)

        nbOp = nbOp + 1
        Dim nuOp As Short = nbOp

        LstOp(nuOp).Ope = e_Ope_CmbPrf.Ope_CmbPrf_symX
        LstOp(nuOp).nuCON = nuCON
        LstOp(nuOp).nuINI = nuINI

        ' Symmetry entries carry zero offsets and rotation; OpCmbPrf_Contours does not read them
        ' for this operation.
        LstOp(nuOp).dX = 0
        LstOp(nuOp).dy = 0
        LstOp(nuOp).rot = 0

    End Sub

    ''' <summary> Ajout de l'opération Symétrie XX </summary>
    Private Sub OpCmbPrf_Aj_SymY(ByRef nbOp As Short, ByRef LstOp() As t_Ope_CmbPrf, ByRef nuCON As Short, _
                                Optional ByRef nuINI As Short = 0)

        nbOp = nbOp + 1
        Dim nuOp As Short = nbOp

        LstOp(nuOp).Ope = e_Ope_CmbPrf.Ope_CmbPrf_symY
        LstOp(nuOp).nuCON = nuCON
        LstOp(nuOp).nuINI = nuINI

        ' Offsets are zeroed for the same reason as in OpCmbPrf_Aj_SymX.
        LstOp(nuOp).dX = 0
        LstOp(nuOp).dy = 0
        LstOp(nuOp).rot = 0

    End Sub

    Sub OpCmbPrf_Contours(ByRef nbOp As Short, ByRef LstOp() As t_Ope_CmbPrf, ByRef Nc As Short, _
                          ByRef con() As t_contour)

        Dim nuop As Short, nuCON As Short, nuINI As Short

        ' Replays the recorded operations in list order and rebuilds the contour count Nc from
        ' zero. Any contour used as a source must already be filled in con, since the source is
        ' copied before the operation.
        Nc = 0
        For nuop = 1 To nbOp
            With LstOp(nuop)
                nuCON = .nuCON
                ' A target of -1 means a new contour numbered Nc + 1, and a source of -1 means Nc
                ' - 1, both taken before Nc is updated. A positive source is copied into the
                ' target first; a source of 0 or less leaves the target to be transformed in
                ' place. Example: with Nc 2 and both set to -1, contour 1 is copied into 3 and the
                ' operation applies to 3.
                If (nuCON = -1) Then nuCON = Nc + 1
                nuINI = .nuINI
                If (nuINI = -1) Then nuINI = Nc - 1
                If (nuINI > 0) Then con(nuCON).setFrom(con(nuINI))

                ' Nc is updated through maxi before the operation runs, so each later -1 counts
                ' from this new value.
                Nc = maxi(Nc, nuCON)

                Select Case .Ope

                    ' Symmetries replace the contour with the mirrored one returned by
                    ' Contour_Sym_Y or Contour_Sym_X, while the change of frame moves it in place
                    ' by dX, dy and rot.
                    Case e_Ope_CmbPrf.Ope_CmbPrf_symY
                        con(nuCON).setFrom(Contour_Sym_Y(con(nuCON)))

                    Case e_Ope_CmbPrf.Ope_CmbPrf_symX
                        con(nuCON).setFrom(Contour_Sym_X(con(nuCON)))

                    Case e_Ope_CmbPrf.Ope_CmbPrf_ChgRep
                        Contour_ChangeRepere(con(nuCON), .dX, .dy, .rot)

                End Select
            End With
        Next

    End Sub

#End Region

#Region "Subs gérant les masques"

    Private Sub lc_gosub(ByRef y As Single, ByRef NLC As Short, ByRef lc() As Single)
        ' Appends y to a 1-based list: the count is raised before the write, so lc must reach at
        ' least the new NLC.
        NLC = NLC + 1
        lc(NLC) = y
    End Sub
    Private Sub lv_gosub(ByRef y As Single, ByRef nlv As Short, ByRef lv() As Single)
        ' Same 1-based append as lc_gosub, for the lv list and its count.
        nlv = nlv + 1
        lv(nlv) = y
    End Sub
    Private Sub msk_gosub(ByRef y As Single, ByRef yMinMsk As Single, ByRef yMaxMsk As Single, ByRef nlv As Short, ByRef NLC As Short, ByRef lv() As Single, ByRef lc() As Single)
        ' The band edges belong to the outside: y on or beyond yMinMsk or yMaxMsk goes to lv, and
        ' y strictly inside goes to lc. Example with band 0 to 10: y 0 and y 10 go to lv, y 5 goes
        ' to lc.
        If y <= yMinMsk Or yMaxMsk <= y Then
            nlv = nlv + 1
            lv(nlv) = y
        Else
            NLC = NLC + 1
            lc(NLC) = y
        End If
    End Sub

    Private Sub PrfCmb_Elev_msk(ByRef yMinMsk As Single, ByRef yMaxMsk As Single, _
            ByRef nlv As Short, ByRef NLC As Short, ByRef lv() As Single, ByRef lc() As Single, _
            ByRef y As Single)

        ' Same split as msk_gosub, with y passed last.
        If y <= yMinMsk Or yMaxMsk <= y Then
            nlv = nlv + 1
            lv(nlv) = y
        Else
            NLC = NLC + 1
            lc(NLC) = y
        End If

    End Sub

#End Region

End Module
