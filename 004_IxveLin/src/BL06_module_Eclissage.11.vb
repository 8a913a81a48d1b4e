' Builds the bolt layout of a splice joint from its bolt groups, then checks the layout and
' derives the values used to share a moment among the bolts. BL06_GenLstBou places each group's
' columns and rows, adds the points through stock, and can mirror them about the X axis. It then
' checks bolt spacing and computes the centroid, the sum of squared radii and the per-bolt torsion
' coefficients, all written into res and BouLst. Errors go to the splice error list through
' BL06_AjErr. The rest reads display options one line at a time: the keyword already held in xac
' picks which option fields the following xai/xas values fill.
Imports IxveLin.BOLERO1
Imports IxveLin.Math2d
Imports IxveLin.METAL
Imports IxveLin.RTF_module
Imports IxveLin.COMMUN

Partial Module BL06_module_Eclissage

#Region "Données Pour Eclissage - variables générales"

    ''' <summary>
    ''' Bolt coordinates are in the same unit as xBoutEclisse and Eclisse.jeu. Hole size is
    ''' bou.DiaTrou divided by 1000. NbBou is reset to zero here, so BouLst is rebuilt on every
    ''' call.
    ''' </summary>
    Private Sub BL06_GenLstBou(ByRef lieu As String, ByVal NbGrp As Short, ByRef GrpBou() As t6_GrpBou,
                               ByRef bou As Tbou, ByRef NbBou As Short, ByRef BouLst() As t6_ResBou,
                               ByRef res As t6_ResGrpBou, _
                               ByRef xBoutEclisse As Single, ByRef symX As Boolean, ByRef PiècesPincées As Boolean,
                               ByRef epmin As Single, ByRef kPmin_x As Single,
                               Optional ByRef ey_defo As Single = 0.1,
                               Optional ByRef ny_defo As Short = 1)


        ' i and k carry the column pitch and row pitch of the previous group, so group 2 can reuse
        ' them when its own pitch is unset.
        Dim i As Single, k As Single, n As Single, bTrouveDmin As Boolean, PoseMajie As Boolean, PoseMineur As Boolean
        Dim numBou As Short, bTrouve As Boolean

        If ny_defo < 1 Then ny_defo = 1


        ' Half the gap is the X offset from which columns are measured in every placement mode.
        Dim dx_base As Single = Eclisse.jeu / 2
        NbBou = 0 'nombre de boulons!

        '##################
        'rayon trou boulons
        '##################
        Dim RayTrouBou As Single = bou.DiaTrou / 1000
        res.NbBou_OutLimit = False

        '################
        'GENERATION LISTE BOUL
        '################
        Dim a As Single, b As Single, c As Single, d As Single, e As Single, f As Single, g As Single, h As Single
        Dim Nu1 As Short, Nu2 As Short, Nu3 As Short, Nbx2 As Short, NumGrp As Short

        For NumGrp = 1 To NbGrp

            Select Case GrpBou(NumGrp).PosP0
#Region "##########MILIEU MOITIE EPISSURE##########"
                ' Columns are centred on the midpoint between dx_base and xBoutEclisse, then
                ' shifted by dX. Example: jeu 0.02, xBoutEclisse 0.5, dX 0, ex 0.1, Nx 3 gives
                ' dx_base 0.01, span f 0.2 and first column b 0.155, so the columns sit at 0.155,
                ' 0.255 and 0.355.
                Case e6_PosBou.MilieuMoitiéEclisse
                    ' LA PREMIERE COLONNE EST PLACEE SUR L'AXE DE LA MOITIE EPISSURE, DONC EXCENTREE PAR RAPPORT A CELLE PLACEE AU C.d.G.
                    ' A PRIORI, (bCogner=TRUE), GrpBou(NumGrp).dx EST AU MINIMUM DE LA LARGEUR DU JEU (sauf pour l'eclisse miroir)
                    '           SI NON CONNU: >>> A PRIORI, (bCogner=TRUE), GrpBou(NumGrp).dx EST EGAL A LA LARGEUR DU JEU / 2  (sauf pour l'eclisse miroir)
                    e = GrpBou(NumGrp).dX : h = GrpBou(NumGrp).ex
                    If e = -2147484.0F Then e = 0
                    ' In this one-line form the Else belongs to the inner If. So an unset pitch
                    ' takes the previous pitch only for group 2 when one exists, and 0.1 in every
                    ' other case.
                    If h = -2147484.0F Or h = 0 Then If NumGrp = 2 And i > 0 Then h = i Else h = 0.1 'on prend le pas de la colonne précedente
                    i = h
                    Nbx2 = GrpBou(NumGrp).Nx : If Nbx2 <= 1 Then Nbx2 = 1
                    f = h * (Nbx2 - 1)
                    b = (xBoutEclisse - dx_base) / 2 + e - f / 2 + dx_base
                    GoTo AxeY
#End Region
#Region "##########MILIEU JOINT PL.DOUBLE##########"
                ' Only dX is read here. The shared part below supplies the pitch, the column count
                ' and the default start.
                Case e6_PosBou.MilieuJoint
                    ' LA PREMIERE COLONNE EST PLACEE SUR L'AXE DU JOINT, DONC EXCENTREE PAR RAPPORT A CELLE PLACEE AU C.d.G.
                    ' A PRIORI, GrpBou(NumGrp).dx EST EGAL A v6_val_vide
                    e = GrpBou(NumGrp).dX

#End Region
#Region "##########EXTREMITE##########"
                Case e6_PosBou.ExtrémitéEclisse
                    e = GrpBou(NumGrp).dX : h = GrpBou(NumGrp).ex
                    If e = -2147484.0F Or e = 0 Then e = RayTrouBou * kPmin_x
                    If h = -2147484.0F Or h = 0 Then If NumGrp = 2 And i > 0 Then h = i Else h = 0.1 'on prend le pas de la colonne précedente
                    i = h
                    Nbx2 = GrpBou(NumGrp).Nx : If Nbx2 <= 1 Then Nbx2 = 1
                    ' Columns start dX in from the end of the plate. The pitch is negated so that
                    ' later columns step back toward the joint.
                    b = xBoutEclisse - e
                    'f = 0: le dx est bloqué puisque décalage fixé par rapport au bord de l'eclisse
                    h = -h
                    GoTo AxeY
#End Region
#Region "##########COUPURE POUTRE##########"
                Case e6_PosBou.CoupePoutre
                    ' LA PREMIERE COLONNE EST PLACEE EXCENTREE VERS LA GAUCHE PAR RAPPORT AU CENTRE DU TROU DE L'EPISSURE
                    ' A PRIORI, GrpBou(NumGrp).dx EST EGAL AU MINIMUM A UNE DISTANCE DE 2 x 0.9 x RAYON du BOULON  (sauf pour l'eclisse miroir)
                    e = GrpBou(NumGrp).dX
                    If e = -2147484.0F Or e = 0 Then e = RayTrouBou * kPmin_x
                    ' dx_base is added first, so the shared part below sees a non-zero e and keeps
                    ' this start.
                    e = dx_base + e
#End Region
                ' Groups with any other placement produce no bolts.
                Case Else
                    Continue For
            End Select

            '-PARTIE COMMUNE COLONNE MENILLEUR ET COLONE MINEUR-
            h = GrpBou(NumGrp).ex
            ' The default start is the hole-based margin beyond the half gap, so columns stay
            ' clear of the joint.
            If e = -2147484.0F Or e = 0 Then e = RayTrouBou * kPmin_x + dx_base
            If h = -2147484.0F Or h = 0 Then If NumGrp = 2 And i > 0 Then h = i Else h = 0.1 'on prend le pas de la colonne précedente
            i = h
            Nbx2 = GrpBou(NumGrp).Nx : If Nbx2 <= 1 Then Nbx2 = 1
            b = e

AxeY:
            'AXE y MILIEU
            d = GrpBou(NumGrp).dy : g = GrpBou(NumGrp).ey
            ' With no row pitch set, group 2 reuses the previous group's row pitch and group 1
            ' uses ey_defo.
            If g = 0 Or g = -2147484.0F Then
                Select Case NumGrp
                    Case 2 : g = k
                    Case 1 : g = ey_defo
                End Select
            End If
            'AXE y MILIEU REEL
            k = g
            If d = -2147484.0F Then d = 0

            Dim Nby As Short = GrpBou(NumGrp).Ny : If Nby < 1 Then Nby = ny_defo
            ' Rows are centred on dy. Example: dy 0, ey 0.1, Ny 3 gives f 0.2 and rows at -0.1, 0
            ' and 0.1.
            f = g * (Nby - 1)

            For Nu1 = 1 To Nbx2 'colonne bou

                c = d - f / 2

                For Nu2 = 1 To Nby 'boulon

                    '>>>>>>STOCK<<<<<<
                    stock(lieu, NumGrp, bTrouve, numBou, NbBou, BouLst, b, c, res)
                    ' Reaching the 50-bolt limit skips all remaining groups and the mirroring, and
                    ' goes straight to the checks.
                    If res.NbBou_OutLimit Then GoTo dmax

                    c = c + g 'décalage au boulon suivant
                Next

                b = b + h  'décalage à la colonne bou suivante
            Next

        Next

        'LISTE BOULONS SYMETRIQUE PAR RAPPORT A X
        If symX Then
            ' The loop bound is fixed on entry, so mirrored bolts are not mirrored again. Bolts on
            ' Y = 0 map onto themselves and are dropped as duplicates by stock.
            For Nu1 = 1 To NbBou

                b = BouLst(Nu1).X : c = -BouLst(Nu1).Y : NumGrp = BouLst(Nu1).nugrp
                '>>>>>>STOCK<<<<<<
                stock(lieu, NumGrp, bTrouve, numBou, NbBou, BouLst, b, c, res)
                If res.NbBou_OutLimit Then GoTo dmax
            Next
        End If
dmax:
        '###########################
        'DISTANCES BOULONS (entraxe)
        '###########################
        'PL.INT- dmin-: entraxe (axe à axe) initial: dmin = 3 x rayon boulon (d adm)

        d = 3 * RayTrouBou : res.dmin_adm = d

        ' The maximum spacing factor is 10 when the max check is set. Otherwise it is 5 for the
        ' careful class with kPVs above zero, and 7 in all other cases.
        If Eclisse.Verif_MaxDistance Then
            e = 10 '<<< 10 avec kPVs=0 (pas de vérif)
        Else
            e = IIf(METAL.kPVs > 0 And Eclisse.ClasseAttHR = e_ClasseAtt.Soignée, 5, 7)
        End If
        c = e * RayTrouBou
        ' For pieces that are not clamped, the limit is also capped at 15 times the minimum
        ' thickness.
        If Not PiècesPincées And (METAL.kPVs = 0 Or Eclisse.ClasseAttHR = e_ClasseAtt.Courante) Then c = mini(c, 15 * epmin)
        ' A value of 2 makes the limit 999, which in effect turns off the too-large spacing error.
        If Eclisse.Verif_MaxDistance = 2 Then c = 999
        res.dmax_adm = c

        bTrouve = False
        For Nu1 = 1 To NbBou
            BouLst(Nu1).pb_pince = False
            BouLst(Nu1).pb_colli = False
            BouLst(Nu1).pb_dist = False
            BouLst(Nu1).FileEXT = False
            BouLst(Nu1).tx = 0
            Call maxmin(BouLst(Nu1).X, res.Xmax, res.Xmin, PoseMajie)
            Call maxmin(BouLst(Nu1).Y, res.Ymax, res.Ymin, PoseMineur)
        Next
        For Nu1 = 1 To NbBou
            With BouLst(Nu1)
                ' FileEXT marks bolts lying on an outer row or column of the layout.
                .FileEXT = .X = res.Xmax Or .X = res.Xmin Or .Y = res.Ymin Or .Y = res.Ymax
            End With
        Next
        res.Dmax = 0.0#
        res.dMIN = 0.0#
        a = 0 : b = 0

        ' Every ordered pair is visited. The sums a and b build the centroid, and n tracks the
        ' nearest neighbour of bolt Nu1.
        For Nu1 = 1 To NbBou

            e = BouLst(Nu1).X
            g = BouLst(Nu1).Y

            a = a + e : b = b + g

            Nu2 = 0

            For Nu3 = 1 To NbBou
                If Nu1 <> Nu3 Then

                    f = Math.Sqrt(car(e - BouLst(Nu3).X) + car(g - BouLst(Nu3).Y))

                    'controle de entraxe mini
                    If f < d Then
                        BouLst(Nu1).pb_dist = True : BouLst(Nu3).pb_dist = True
                        ' Each pair is seen twice, so the Nu1 < Nu3 test reports it only once.
                        ' Centres closer than 0.001 are reported as overlapping.
                        If Nu1 < Nu3 Then
                            If f < 0.001 Then
                                BL06_AjErr(lieu, "boulons " & Nu1 & " et " & Nu3 & " superposés")
                            Else
                                BL06_AjErr(lieu, "Distance entre boulons " & Nu1 & " et " & Nu3 & " trop faible (" & Format_DIM(f, False, e_ZeroMode.formated) & "<" & Format_DIM(d, False, e_ZeroMode.formated) & ")")
                            End If
                        End If
                    End If

                    ' bTrouveDmin starts False, so the first pair seeds the overall minimum.
                    If Not bTrouveDmin Or f < res.dMIN Then
                        bTrouveDmin = True
                        res.dMIN = f
                        res.dmin_nubou1 = Nu1
                        res.dmin_nubou2 = Nu3
                    End If

                    If Nu2 = 0 Or f < n Then Nu2 = Nu3 : n = f
                End If

            Next

            ' A bolt fails the maximum check only when even its nearest neighbour is farther than
            ' the limit, with a 0.00001 tolerance.
            If Nu2 > 0 And n > c + 0.00001 Then
                BouLst(Nu1).pb_dist = True : BouLst(Nu2).pb_dist = True
                If Nu1 < Nu2 Then BL06_AjErr(lieu, "Distance entre boulons " & Nu1 & " et " & Nu2 & " trop grande (" & Format_DIM(n, False, e_ZeroMode.formated) & ">" & Format_DIM(c, False, e_ZeroMode.formated) & ")")
            End If
            ' Dmax therefore records the largest nearest-neighbour distance, not the largest
            ' distance between any two bolts.
            If n > res.Dmax Then res.Dmax = n : res.dmax_nubou1 = Nu1 : res.dmax_nubou2 = Nu2

        Next

        ' With no bolts an error is logged and the centroid is set to the origin, so the divisions
        ' below are avoided.
        If NbBou > 0 Then res.cdg_x = a / NbBou : res.cdg_y = b / NbBou Else BL06_AjErr(lieu, "aucun boulon") : res.cdg_x = 0 : res.cdg_y = 0

        Dim somD2 As Single

        somD2 = 0
        d = res.cdg_x : e = res.cdg_y
        For Nu1 = 1 To NbBou
            ' somD2 is the sum of squared distances to the centroid, the polar term used to share
            ' a moment among the bolts.
            f = car(d - BouLst(Nu1).X) + car(e - BouLst(Nu1).Y)
            somD2 = somD2 + f
            BouLst(Nu1).dCDG = Math.Sqrt(f)
        Next
        res.somD2 = somD2
        For Nu1 = 1 To NbBou
            f = BouLst(Nu1).X - d : g = BouLst(Nu1).Y - e
            If somD2 > 0 Then
                ' The coefficients give each bolt's force per unit moment, at right angles to its
                ' radius. Example: bolts at (0, 0.05) and (0, -0.05) give somD2 0.005, so the
                ' upper bolt gets Tx_kMz -10 and Ty_kMz 0.
                BouLst(Nu1).Tx_kMz = (-g) / somD2
                BouLst(Nu1).Ty_kMz = f / somD2
            Else
                BouLst(Nu1).Tx_kMz = 0
                BouLst(Nu1).Ty_kMz = 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the point unless a bolt already lies within 0.001 in both X and Y. A duplicate is
    ''' skipped without error. k is reused as the loop index, so the caller's numBou is overwritten.
    ''' </summary>
    Private Sub stock(ByRef lieu As String, ByRef nugrp As Short,
                      ByRef trouve As Boolean, ByRef k As Short, ByRef NbBou As Short, ByRef BouLst() As t6_ResBou,
                      ByRef X As Single, ByRef Y As Single,
                      ByRef res As t6_ResGrpBou)
        trouve = False : For k = 1 To NbBou : If Math.Abs(BouLst(k).X - X) < 0.001 And Math.Abs(BouLst(k).Y - Y) < 0.001 Then trouve = True
        Next
        If trouve Then Exit Sub
        ' Past 50 bolts the point is dropped, an error is logged and NbBou_OutLimit is set so the
        ' caller stops generating.
        If NbBou < 50 Then NbBou = NbBou + 1 : BouLst(NbBou).X = X : BouLst(NbBou).Y = Y : BouLst(NbBou).nugrp = nugrp Else BL06_AjErr(lieu, "Nombre boulons maximum (" & 50 & ") atteint") : res.NbBou_OutLimit = True
    End Sub

    Private Sub BL06_AjErr(ByRef lieu As String, ByVal msgerr As String)
        ' Errors collect in the splice's own count and list.
        BL_AjErr(lieu, msgerr, Eclisse.nberr, Eclisse.lsterr)
    End Sub
#End Region

#Region "Données Pour Eclissage - stockage puis lecture du fichier Seq.dat"

    '********************************************
    '   procedure BL06_OPTGRA_LoadLine 
    '********************************************
    '   objet : charge dans les variables internes les options d'affichage graphique
    '
    '   argument  : neant
    '********************************************
    Public Sub BL06_OPTGRA_LoadLine()
        '
        Call test_xac2()
        '
        Select Case xac(2)
#Region "LOAD OPTIONS AFFICHAGE VUE"
            ' Flags are read as integers, and any non-zero value means True.
            Case "COUPE.DIV" : BL06_VueCoupe_DessinCongés = (xai(3) <> 0)
            Case "PERSP.DIV" : BL06_VuePersp_DessinCongés = (xai(4) <> 0)
            Case "BL06_AFF.MAX" : BL06_OptAff_Max_nu = xai(3)
            Case "BL06_AFF.MAX_BOU.AME" : BL06_OptAff_Max_BouAME_vec = xai(3) : BL06_OptAff_Max_BouAME_val = (xai(4) <> 0)
            Case "MISE.PAGE" : BL06_Vue_DxElevCoupe_ini = xas(3) : BL06_Vue_DyElevDessus_ini = xas(4)
            Case "POS.VUES" : BL06_Vue_PosDessus = xai(3) : BL06_Vue_PosCoupe = xai(4)
            Case "ELEV" : Call BL06_OPTGRA_LoadLine_OptAffVue(BL06_OptAff_Elev)
            Case "COUPE" : Call BL06_OPTGRA_LoadLine_OptAffVue(BL06_OptAff_Coupe)
            Case "DESSUS" : Call BL06_OPTGRA_LoadLine_OptAffVue(BL06_OptAff_Dessus)
            ' The perspective keyword fills A06_OptAff_Persp rather than a BL06 variable.
            Case "PERSP" : Call BL06_OPTGRA_LoadLine_OptAffVue(A06_OptAff_Persp)
#End Region
            ' Keywords not handled here are passed to the shared loader with the splice joint
            ' type.
            Case Else : Call BL_GRAPH.OPTGRA_Load_Cmn(e_JType.Splice1)
        End Select
        '
    End Sub

    ''' <summary>
    ''' The sub-keyword in xac(3) picks which field group of the view to fill from the integer
    ''' fields, mostly positions 4 to 7. Unknown sub-keywords leave the view unchanged.
    ''' </summary>
    Private Sub BL06_OPTGRA_LoadLine_OptAffVue(ByRef OptAff_Vue As t6_OptAff_Vue)

        With OptAff_Vue
            Select Case xac(3)
                Case "POU" : .TraitCoupe = (xai(5) <> 0)
                Case "BOU_AME"
                    ' Axis and Tx are kept as integers, while the number and centroid flags are
                    ' turned into booleans.
                    .BouAME_Axe = xai(4) : .BouAME_Num = (xai(5) <> 0) : .BouAME_Tx = xai(6) : .BouAME_cdg = (xai(7) <> 0)
                Case "BOU_AIL"
                    .BouAIL_Axe = xai(4) : .BouAIL_Num = (xai(5) <> 0) : .BouAIL_Tx = xai(6) : .BouAIL_cdg = (xai(7) <> 0)
                Case "COT_BOU.AME"
                    .cotY_bouAME_Pou = (xai(4) <> 0) : .cotX_bouAME_Pou = (xai(5) <> 0) : .cotY_bouAME_PLa = (xai(6) <> 0) : .cotX_bouAME_PLa = (xai(7) <> 0)
                Case "COT_BOU.AIL"
                    .cotY_bouAIL_Pou = (xai(4) <> 0) : .cotX_bouAIL_Pou = (xai(5) <> 0) : .cotY_bouAIL_PLe = (xai(6) <> 0) : .cotX_bouAIL_PLe = (xai(7) <> 0)
                Case "MSQ_ELT" : .msk_PouG = (xai(4) <> 0) : .msk_PouD = (xai(5) <> 0) : .msk_PLa = (xai(6) <> 0) : .msk_PLe = (xai(7) <> 0)
                Case "MSQ_TROU" : .msk_trouAIL = (xai(4) <> 0) : .msk_trouAME = (xai(5) <> 0)

            End Select
        End With

    End Sub

#End Region

End Module
