' Gathers steel-member helpers: bolt grade and diameter lookups, rounding plate thicknesses to a
' thickness table, and saving and restoring profile dimensions and section properties as
' space-separated configuration strings. PRSCar derives the area, second moment and elastic moduli
' of a built-up section from stacked plates, and GetAvy, GetAvz, pro_hw and car_WelZi derive
' further properties from profile dimensions. Section-range names are translated between two
' naming schemes through text mapping files. Profile visibility is kept as one Boolean record per
' profile in a random-access file, indexed by a number that packs a range index and a reference
' index.
Imports VB = Microsoft.VisualBasic
Imports TalbeTo.Math2d
Imports TalbeTo.EC3_Module
Imports TalbeTo.CONSTANT

Partial Module METAL

    '------------- Déclaration de Variables --------------



    '---------------------------------------------------------
    '---------------------------------------------------------

    '---------------------------------------------------------

    '--------------------------------------------
    '--------------------------------------------

    Function ClaBou_2_SigAdm(ByRef ClasBou As Single) As Single
        ' Scans the bolt class table once. An entry matching the requested grade within
        ' EPS_BoltGrade returns its stress at once; otherwise the stress remembered from the 8.8
        ' entry is returned, or 0 when neither grade is in the table.
        Dim nucla As Short
        Dim sig88 As Single

        For nucla = 1 To nclas
            With Clas(nucla)
                If Math.Abs(.ClasBou - 8.8) < EPS_BoltGrade Then
                    sig88 = .sig
                End If
                If Math.Abs(.ClasBou - ClasBou) < EPS_BoltGrade Then
                    Return Clas(nucla).sig
                End If
            End With
        Next nucla
        Return sig88
    End Function

    ''' <summary>
    ''' Writes the 14 section properties under key clé, space-separated, in the fixed order A, It,
    ''' Iy, Iz, sp, Avz, Avy, WelYi, WelYs, WelZ, Wply, Wplz, Wt, Iw. GcfgCAR reads them back by
    ''' these positions, so both must change together.
    ''' </summary>
    Public Sub WcfgCAR(ByRef clé As String, ByRef car As Tcar)
        Dim A As String
        A = car.A & " " _
            & car.It & " " _
            & car.Iy & " " _
            & car.Iz & " " _
            & car.sp & " " _
            & car.Avz & " " _
            & car.Avy
        A = A & " " _
              & car.WelYi & " " _
              & car.WelYs & " " _
              & car.WelZ & " " _
              & car.Wply & " " _
              & car.Wplz
        A = A _
            & " " & car.Wt _
            & " " & car.Iw
        WCfgStr(Prog, clé, A)
    End Sub

    ''' <summary>
    ''' Stores the profile as Typ, B, H, r, tf, tw. GcfgPRO reads the same positions 1 to 6.
    ''' </summary>
    Public Sub WcfgPRO(ByRef clé As String, ByRef pro As Tprof)
        Dim A As String
        A = pro.Typ & " " _
            & pro.B & " " _
            & pro.H & " " _
            & pro.r & " " _
            & pro.tf & " " _
            & pro.tw
        WCfgStr(Prog, clé, A)
    End Sub
    ''' <summary>
    ''' The line order here (Indice, Typ, H, tw, B, tf, r) differs from the configuration string
    ''' order and is the order ReadLinePRO expects.
    ''' </summary>
    Public Sub WriteLinePRO(ByVal nu As Short, ByVal nulin As Short, ByRef pro As Tprof)
        WriteLine(nu, nulin, pro.Indice, pro.Typ, pro.H, pro.tw, pro.B, pro.tf, pro.r)
    End Sub

    Public Sub ReadLinePRO(ByRef pro As Tprof)
        pro.Indice = xac(1)
        pro.Typ = xai(1) 'Type de section
        pro.H = xad(2) 'Hauteur de profile (0 pour les comportements membrane)
        pro.tw = xad(3) 'Epaisseur d'ame ou épaisseur membrane (0 pour les tubes)
        pro.B = xad(4) 'Largeur de profile (0 pour les comportements membrane)
        pro.tf = xad(5) 'Epaisseur de semelle (egale à l'épaisseur membrane)
        pro.r = xad(6) 'rayon de raccord congé

        '** Attributs PRS Composés pour du calcul INERTIE variable
        pro.tf_inf = 0
        pro.B_inf = 0

    End Sub

    Public Sub GcfgPRO(ByRef clé As String, ByRef pro As Tprof)
        DecompCfgStr(clé, "", False, "")
        ' Fields are assigned only when xi is positive; otherwise pro keeps its previous values,
        ' which then serve as defaults.
        If xi > 0 Then
            pro.Typ = xai(1)
            pro.B = xad(2)
            pro.H = xad(3)
            pro.r = xad(4)
            pro.tf = xad(5)
            pro.tw = xad(6)
        End If
    End Sub
    Public Sub GcfgCAR(ByRef clé As String, ByRef car As Tcar)
        DecompCfgStr(clé, "", False, "")
        If xi > 0 Then
            car.A = xad(1)
            car.It = xad(2)
            car.Iy = xad(3)
            car.Iz = xad(4)
            car.sp = xad(5)
            car.Avz = xad(6)
            car.Avy = xad(7)
            car.WelYi = xad(8)
            car.WelYs = xad(9)
            car.WelZ = xad(10)
            car.Wply = xad(11)
            car.Wplz = xad(12)
            car.Wt = xad(13)
            car.Iw = xad(14)
        End If
    End Sub
    ''' <summary>
    ''' Returns the first table thickness strictly greater than Ep_mm, with its index in nuTol. With
    ''' a table of 8, 10, 12, an input of 10 returns 12 and nuTol 3. Past the last entry, nuTol is 0
    ''' and the result is the rounded input plus 1, e.g. 41.4 gives 42; Math.Round rounds halves to
    ''' even, so 40.5 gives 41.
    ''' </summary>
    Public Function Tole_EpSuivante(ByVal Ep_mm As Single, Optional ByRef nuTol As Short = 0) As Single
        Dim i As Short
        'Epaisseur de laminé présente dans la table de tolérance
        For i = 1 To nepl
            If Ep_mm < EPLAQ(i) Then
                nuTol = i
                Return EPLAQ(i)
            End If
        Next i
        nuTol = 0 'On est au-dela de la dernière épaisseur
        Return Math.Round(Ep_mm, 0) + 1
    End Function
    ''' <summary>
    ''' Mirror of Tole_EpSuivante. It scans from the thickest entry down and returns the first entry
    ''' strictly below Ep_mm. Below the smallest entry, nuTol is 0 and the result is built from the
    ''' rounded input minus one, passed to maxi with 1.
    ''' </summary>
    Public Function Tole_EpPrécédente(ByVal Ep_mm As Single, Optional ByRef nuTol As Short = 0) As Single
        Dim nuTolPrec As Short
        'Epaisseur de laminé présente dans la table de tolérance
        For nuTolPrec = nepl To 1 Step -1
            If Ep_mm > EPLAQ(nuTolPrec) Then
                nuTol = nuTolPrec
                Return EPLAQ(nuTolPrec)
            End If
        Next nuTolPrec
        nuTol = 0 'On est en dessous de la plus petites épaisseur
        Return maxi(Math.Round(Ep_mm, 0) - 1, 1)
    End Function
    ''' <summary>
    ''' Unlike the two functions above, the comparison here is inclusive, so an exact table
    ''' thickness returns its own index. Thicknesses beyond the table clamp to the last index, nepl.
    ''' </summary>
    Public Function Tole_nuTol(ByVal Ep_mm As Short) As Short
        Dim i As Short
        'Epaisseur de laminé présente dans la table de tolérance
        For i = 1 To nepl
            If Ep_mm <= EPLAQ(i) Then
                Return i
            End If
        Next i
        Return nepl
    End Function
    Public Function BOU_VerifClass(ByRef Class_Renamed As Single, ByRef InfoClasse As Tclas) As Boolean
        Dim NuClas As Short
        For NuClas = 1 To nclas
            ' ClasBou is compared exactly here, not within EPS_BoltGrade. And binds tighter than
            ' Or, so when kPVs is positive the class must also have a positive stress.
            If Clas(NuClas).ClasBou = Class_Renamed AndAlso (kPVs = 0 Or kPVs > 0 And Clas(NuClas).sig > 0) Then
                InfoClasse = Clas(NuClas)
                Return True
            End If
        Next NuClas
        Return False
    End Function
    ''' <summary>
    ''' After a diameter match, the lengths of the returned record are multiplied by cv and Surf by
    ''' cv squared, since it is an area. For example, cv = 0.1 scales Surf by 0.01.
    ''' </summary>
    Public Function BOU_VerifDiam(ByRef dia As Short, ByRef InfoBou As Tbou, Optional ByRef cv As Single = 1) As Boolean
        Dim nubou As Short
        For nubou = 1 To nbou
            If bou(nubou).diabou = dia Then
                InfoBou = bou(nubou)
                InfoBou.DiaCle = InfoBou.DiaCle * cv
                InfoBou.DiaRond = InfoBou.DiaRond * cv
                InfoBou.DiaTrou = InfoBou.DiaTrou * cv
                InfoBou.EpRond = InfoBou.EpRond * cv
                InfoBou.Hcle = InfoBou.Hcle * cv
                InfoBou.Surf = InfoBou.Surf * (cv * cv)
                Return True
            End If
        Next nubou
        Return False
    End Function
    ''' <summary>
    ''' Plates are numbered from 1. off_y holds up to 100 of them. Each plate's Y, Yinf, ySUP, yCDG,
    ''' Sx, Iz, Iy and Epsi are written back into pla.
    ''' </summary>
    Public Function PRSCar(ByRef npla As Short, ByRef pla() As t_plaPRS, Optional ByRef yCDG As Single = 0, Optional ByRef hSUP As Single = 0, Optional ByRef hINF As Single = 0, Optional ByRef Ymin As Single = 0, Optional ByRef Ymax As Single = 0) As Tcar
        'Calcul Caracteristique d'un profilé Composé
        Dim off_y_bis As Single
        Dim i As Short
        Dim SurTot As Single
        Dim sum_My As Single
        Dim IzTot As Single, IyTot As Single
        Dim off_y(100) As Single
        Dim fy As Single
        Dim sum_Sz As Single
        'Boucle 1 : Calcul des centres de gravité
        Ymax = 0
        Ymin = 0
        For i = 1 To npla
            With pla(i)
                ' MILIEU takes Y as the plate centre, DESSUS as its top, DESSOUS as its bottom.
                ' The PRECEDENT cases place the plate directly above or below the previous one.
                ' For example, a plate of H=300 on top of a plate at Y=0 with H=10 gets Y = 0 +
                ' (10+300)/2 = 155.
                Select Case .Align
                    Case e_alignt_vertical.MILIEU
                        off_y_bis = 0
                    Case e_alignt_vertical.DESSUS
                        off_y_bis = (-(.H / 2))
                    Case e_alignt_vertical.DESSOUS
                        off_y_bis = +.H / 2
                    Case e_alignt_vertical.DESSUS_PRECEDENT
                        If i > 0 Then
                            .Y = pla(i - 1).Y _
                                + (pla(i - 1).H + pla(i).H) / 2
                            off_y_bis = 0
                        End If
                    Case e_alignt_vertical.DESSOUS_PRECEDENT
                        If i > 0 Then
                            .Y = pla(i - 1).Y _
                                 - (pla(i - 1).H + pla(i).H) / 2
                            off_y_bis = 0
                        End If
                End Select
                off_y(i) = .Y + off_y_bis
                .Yinf = .Y - .H / 2 + off_y_bis
                .ySUP = .Y + .H / 2 + off_y_bis
                .yCDG = (.Yinf + .ySUP) / 2
                ' The first plate seeds the bounds; later plates widen them.
                If i = 1 Then
                    Ymin = .Yinf
                    Ymax = .ySUP
                Else
                    Ymin = mini(Ymin, .Yinf)
                    Ymax = maxi(Ymax, .ySUP)
                End If
            End With
        Next i

        'boucle 2 : CALCUL  DE LA SURFACE TOTALE EN Y
        SurTot = 0
        sum_My = 0
        sum_Sz = 0
        For i = 1 To npla
            With pla(i)
                ' Areas are weighted by yield strength, and a plate without Fy counts with weight
                ' 1. Only plates with a positive Fy get an Epsi.
                fy = .Fy
                If fy > 0 Then
                    .Epsi = EC3_Epsilon(.Fy)
                Else
                    fy = 1
                End If

                .Sx = .B * .H
                sum_My = sum_My + .Sx * fy
                SurTot = SurTot + .Sx
                sum_Sz = sum_Sz + .Sx * fy * (off_y(i) - Ymin)
                .Iz = .B * (.H ^ 3) / 12
                .Iy = .H * (.B ^ 3) / 12
            End With
        Next i
        SurTot = SurTot
        ' Strength-weighted first moment over weighted area, measured up from Ymin. Take a 200x10
        ' plate centred at 0 and a 10x300 plate above it, both of equal Fy: hINF = (2000*5 +
        ' 3000*160)/5000 = 98, so yCDG = 93. With npla = 0 both sums are 0 and hINF is NaN.
        hINF = sum_Sz / sum_My 'Hauteur du profil en dessous du centre de gravité
        yCDG = Ymin + hINF

        'boucle 3 : CALCUL  DES LARGEURS ET DES EPAISSEURS
        'DETERMINATION DES TRONÇONS ET COMMANDES
        'CALCUL  DE L'INERTIE des tronçons

        IzTot = 0
        IyTot = 0
        For i = 1 To npla
            With pla(i)
                ' Parallel-axis sum about yCDG using plain areas. When plates have differing Fy,
                ' that axis is the strength-weighted one found above.
                IzTot = IzTot + _
                        (.Iz + .Sx * (yCDG - off_y(i)) ^ 2)
                IyTot = IyTot + .Iy
            End With
        Next i
        hSUP = Ymax - Ymin - hINF

        With PRSCar
            .A = SurTot
            .Iz = IzTot
            ' Each modulus is set only when its fibre distance is non-zero; otherwise it keeps the
            ' default 0 of the returned Tcar.
            If hINF <> 0 Then .WelYi = IzTot / hINF
            If hSUP <> 0 Then .WelYs = IzTot / hSUP
        End With

    End Function
    ''' <summary>
    ''' Converts a template code into the text of one property of material numat. An unknown code
    ''' returns an empty string.
    ''' </summary>
    Public Function TplCode_Mat(ByRef c As String, ByRef numat As Short) As String

        Dim ret As String = ""
        With Materiau(numat)
            Select Case c
                Case "NOM"
                    Return NomMateriau(numat)
                Case "FY"
                    Return valPRS(.Fy)
                Case "FU"
                    Return valPRS(.Fu)
                Case "DEN"
                    Return valPDS(.d)
                Case "CDIL"
                    Return CStr(Materiau(numat).dil)
                Case "E"
                    Return valPRS(.e)
                Case "G"
                    Return valPRS(.g)
                Case "NU"
                    Return CStr(.nu)
                Case "PRIX"
                    Return CStr(.prix)
                Case "TYP.NU"
                    Return CStr(.typ)
                Case "TYP.NOMCOURT"
                    Return MaterialType2Name(.typ, True)
                Case "TYP.NOM"
                    Return MaterialType2Name(.typ, False)
            End Select
        End With
        Return ret
    End Function

    ''' <summary>
    ''' Each mapping line, after upper-casing and passing through NoBlanc and EnlevRem, must split
    ''' into exactly 4 tokens: source range, source reference or *, target range, target reference
    ''' or *. The first matching line wins. A target * copies the numeric value of refFL. If the
    ''' file is missing, False is returned with no message.
    ''' </summary>
    Public Function Prof_effel2melody(ByVal gamFL As String, ByVal refFL As String, ByRef gamML As String, ByRef refML As Single, Optional ByRef afmsg As Boolean = False) As Boolean

        Dim mapping As String
        '14 05 05 devenu export d'Effel
        mapping = dprg & "PROF_FL2ML.MLX"
        gamFL = UCase(gamFL)
        refFL = UCase(refFL)

        Dim ret As Boolean = False

        If FichierExiste(mapping) Then
            Dim nu As Short = FreeFile()
            FileOpen(nu, mapping, OpenMode.Input)

            Dim nbelt As Short
            Dim header As String
            Dim v(4) As String
            Do While Not EOF(nu)
                header = LineInput(nu)
                header = NoBlanc(UCase(header))
                header = EnlevRem(header)

                DecompString(header, " ", 4, v, nbelt)
                If nbelt = 4 _
                         AndAlso UCase(v(1)) = gamFL AndAlso (UCase(v(2)) = refFL Or v(2) = "*") Then
                    ret = True
                    gamML = v(3)
                    If v(4) = "*" Then
                        refML = Val(refFL)
                    Else
                        refML = Val(v(4))
                    End If
                    Exit Do
                End If
            Loop

            ' The message is shown only when the file existed but no line matched and afmsg is
            ' set.
            If Not ret And afmsg Then
                affmsg(-22, refFL, gamFL)
            End If

            FileClose(nu)

        End If
        Return ret
    End Function

    ''' <summary>
    ''' Same lookup as Prof_melody2effel, read from a different mapping file.
    ''' </summary>
    Public Function Prof_ADSCMapping(ByRef gamFL As String, ByRef refFL As String, ByVal gamML As String, ByVal refML As Single, Optional ByRef afmsg As Boolean = False) As Boolean
        Prof_ADSCMapping = Prof_Mapping(dprg & "PROF_ADSC.MLX", gamFL, refFL, gamML, refML, afmsg)
    End Function
    ''' <summary>
    ''' Reverse lookup: lines are matched on the third token instead of the first. The outputs are
    ''' preset to gamML upper-cased and refML, so they still hold those values when no line matches.
    ''' Lines are read in file order, so a * line placed before a specific reference line for the
    ''' same range takes precedence.
    ''' </summary>
    Private Function Prof_Mapping(ByVal MappingFile As String, ByRef gamFL As String, ByRef refFL As String, ByVal gamML As String, ByVal refML As Single, Optional ByRef afmsg As Boolean = False) As Boolean

        Dim header As String
        Dim nbelt As Short
        Dim nufic As Short
        Dim ret As Boolean
        Dim v(4) As String
        gamFL = UCase(gamML)
        refFL = refML
        If FichierExiste(MappingFile) Then
            nufic = FreeFile()
            FileOpen(nufic, MappingFile, OpenMode.Input)
            ret = False
            Do While Not EOF(nufic)
                header = LineInput(nufic)
                header = NoBlanc(UCase(header))
                header = EnlevRem(header)

                DecompString(header, " ", 4, v, nbelt)
                If nbelt = 4 _
                         AndAlso UCase(v(3)) = UCase(gamML) Then
                    If v(4) = "*" Then
                        ret = True
                        gamFL = v(1)
                        refFL = refML
                        Exit Do
                    ElseIf UCase(v(4)) = refML Then
                        ret = True
                        gamFL = v(1)
                        refFL = v(2)
                        Exit Do
                    End If
                End If
            Loop
            If Not ret And afmsg Then
                affmsg(-22, CStr(refML), gamML)
            End If
            FileClose(nufic)
        End If
        Prof_Mapping = ret
    End Function


    ''' <summary>
    ''' Uses the same file as Prof_effel2melody, read from target back to source.
    ''' </summary>
    Public Function Prof_melody2effel(ByRef gamFL As String, ByRef refFL As String, ByVal gamML As String, ByVal refML As Single, Optional ByRef afmsg As Boolean = False) As Boolean
        Prof_melody2effel = Prof_Mapping(dprg & "PROF_FL2ML.MLX", gamFL, refFL, gamML, refML, afmsg)
    End Function

    Public Function SectionPRS(ByRef sec As t_section) As Boolean
        ' A section with no positive root radius counts as built-up.
        Return sec.pro.r <= 0
    End Function

    Public Function GamRef2Str(ByVal gam As String, ByVal ref As Single) As String
        Dim diese As String

        ' A space is inserted only when the range name ends in a digit, so the two numbers do not
        ' run together. "HEA" with 200 gives "HEA200", and "X1" with 5 gives "X1 5". An empty name
        ' yields just the reference.
        diese = VB.Right(gam, 1)
        If ("0" <= diese And diese <= "9") Then
            GamRef2Str = gam & " " & ref
        Else
            GamRef2Str = gam & ref
        End If
        GamRef2Str = VB.Trim(GamRef2Str)
    End Function

    ''' <summary>
    ''' Removes flange thickness plus |r| once per flange: twice for I, H, K, U and C, once for T.
    ''' Other forms return 0. For example, H=300, tf=10.7, r=27 gives 300 - 2*37.7 = 224.6.
    ''' </summary>
    Public Function pro_hw(ByVal pro As Tprof) As Single
        Dim epmilieu As Single

        With pro
            epmilieu = .tf + Math.Abs(.r)

            Select Case .Typ
                Case e_SectionForm.I, e_SectionForm.H, e_SectionForm.K, e_SectionForm.U, e_SectionForm.C
                    Return .H - 2 * epmilieu
                Case e_SectionForm.T
                    Return .H - epmilieu
                Case Else
                    Return 0
            End Select
        End With

    End Function
    ''' <summary>
    ''' Iz divided by the known modulus gives the distance to one fibre; b minus that distance is
    ''' the distance to the opposite fibre, whose modulus is returned. For example, Iz=100, WelZ=20
    ''' and b=12 give 100/(12-5) ≈ 14.29. WelYi is used only when WelZ is 0.
    ''' </summary>
    Public Function car_WelZi(ByVal b As Single, ByVal car As Tcar) As Single
        'b est la distance de la fibre inférieure au CDG
        Dim v As Single
        v = car.WelZ
        If v = 0 Then v = car.WelYi
        v = b - car.Iz / v
        Return car.Iz / v
    End Function
    ''' <summary>
    ''' Uses the profile width as b.
    ''' </summary>
    Public Function car_WelZi(ByVal pro As Tprof, ByVal car As Tcar) As Single
        'b est la distance de la fibre inférieure au CDG

        Return car_WelZi(pro.B, car)

    End Function

    ''' <summary>
    ''' A stored non-zero Avy is returned unchanged. Otherwise it is computed from the form: r &gt;
    ''' 0 selects the rolled-section expression and r &lt;= 0 the welded one. Unlisted forms, and
    ''' tubes with no positive tw, fall through to 0.
    ''' </summary>
    Public Function GetAvy(ByRef pro As Tprof, ByRef car As Tcar) As Single
        Dim h As Single
        If car.Avy <> 0 Then Return car.Avy
        h = pro.H - 2 * (pro.tf + pro.r)

        With pro
            Select Case .Typ
                Case e_SectionForm.R
                    Return 5 * car.A / 6
                Case e_SectionForm.O 'tubulaire
                    If .tw > 0 Then Return 2 * car.A / Math.PI
                Case e_SectionForm.K
                    If .r > 0 Then
                        Return car.A * .B / (.B + .H)
                    Else
                        Return 2 * .tf * .B
                    End If
                Case e_SectionForm.C, e_SectionForm.I
                    If .r > 0 Then
                        Return car.A - .tw * h
                    Else
                        Return 2 * .tf * .B
                    End If
                Case e_SectionForm.U
                    If .r > 0 Then
                        Return car.A - 2 * .B * .tf + (.tw + .r) * .tf
                    Else
                        Return .tw * h
                    End If

            End Select
        End With
        Return 0
    End Function

    Public Function GetAvz(ByRef pro As Tprof, ByRef car As Tcar) As Single
        Dim kt As Single, hi As Single
        If car.Avz <> 0 Then Return car.Avz

        kt = 1.2

        hi = pro.H - 2 * pro.tf

        With pro
            Select Case .Typ
                Case e_SectionForm.R
                    Return 5 * car.A / 6
                Case e_SectionForm.O 'tubulaire
                    If .tw > 0 Then Return 2 * car.A / Math.PI
                Case e_SectionForm.K
                    If .r > 0 Then
                        Return car.A * .H / (.B + .H)
                    Else
                        Return .tw * hi
                    End If
                Case e_SectionForm.I
                    If .r > 0 Then
                        Return car.A - 2 * .B * .tf + (.tw + 2 * .r) * .tf
                    Else
                        Return .tw * hi
                    End If
                Case e_SectionForm.C
                    If .r > 0 Then
                        Return car.A - 2 * .B * .tf + (.tw + .r) * .tf
                    Else
                        Return .tw * hi
                    End If
                Case e_SectionForm.U
                    If .r > 0 Then
                        Return car.A - .tw * hi
                    Else
                        Return 2 * .tf * .B

                    End If

            End Select
        End With
        Return 0
    End Function
    ''' <summary>
    ''' Buckling-length label for the first axis. Only the EC steel code gets the Lcr notation.
    ''' </summary>
    Public Function label_LF1() As String
        Select Case SteelCode
            Case e_GARBEROSteelCode.EC
                Return "Lcr,y"
            Case Else
                Return "Lfy"
        End Select

    End Function
    Public Function label_LF2() As String
        Select Case SteelCode
            Case e_GARBEROSteelCode.EC
                Return "Lcr,z"
            Case Else
                Return "Lfz"
        End Select
    End Function


    ''' <summary>
    ''' Saves the filter switch in the MELODY section, where PRFFTR_gcfg reads it back with a
    ''' default of 0.
    ''' </summary>
    Public Sub PRFftr_on_wcfg()
        wcfgInt("MELODY", "PRFFTR_ON", +PRFftr_on)
    End Sub
    ''' <summary>
    ''' Order matters: the form list must be filled before the per-form filters can be loaded. lst
    ''' is sized 0 to 9, which leaves room for the 7 forms added from index 1.
    ''' </summary>
    Public Sub PRFFTR_gcfg()
        Dim nsec As Short
        Dim nusec As Short
        PRFftr_on = GCfgInt("MELODY", "PRFFTR_ON", 0)
        Dim lst() As e_SectionForm
        ReDim lst(9)
        'Charger la liste des formes concernés par les filtres
        PRFFTR_FormSecLST(nsec, lst)

        'cherger les filtres de chaque type de forme
        For nusec = 1 To nsec
            PRFFTR_gcfgFTR(lst(nusec))
        Next nusec
    End Sub


    ''' <summary>
    ''' Fills lst from index 1 and leaves n at 7. lst must already have at least 8 slots.
    ''' </summary>
    Public Sub PRFFTR_FormSecLST(ByRef n As Short, ByRef lst() As e_SectionForm)
        'Remplir la liste des profils concernée par le filtrage des profilé
        'ACTUELLEMENT TELLEMENT GRAND que nombre initialisé à ZERO
        n = 0
        n = n + 1 : lst(n) = e_SectionForm.I
        n = n + 1 : lst(n) = e_SectionForm.K
        n = n + 1 : lst(n) = e_SectionForm.O
        n = n + 1 : lst(n) = e_SectionForm.R
        n = n + 1 : lst(n) = e_SectionForm.T
        n = n + 1 : lst(n) = e_SectionForm.L
        n = n + 1 : lst(n) = e_SectionForm.U
    End Sub

    ''' <summary>
    ''' Loads five dimension filters for form i, each under key PRFFTR.&lt;form
    ''' label&gt;.&lt;dimension&gt;.
    ''' </summary>
    Private Sub PRFFTR_gcfgFTR(ByVal i As e_SectionForm)
        Dim [lib] As String
        [lib] = LibCodForm(i)
        PRFFTR_gcfgDIM(PRFftr(i).ht, [lib], "HT")
        PRFFTR_gcfgDIM(PRFftr(i).hw, [lib], "HW")
        PRFFTR_gcfgDIM(PRFftr(i).tf, [lib], "TF")
        PRFFTR_gcfgDIM(PRFftr(i).tw, [lib], "TW")
        PRFFTR_gcfgDIM(PRFftr(i).B, [lib], "B")
    End Sub


    ''' <summary>
    ''' The current filter value is passed in as the starting action and the action read back
    ''' replaces it. v1 and v2 go to GCfgLstSng by reference, and the step values are discarded.
    ''' </summary>
    Private Sub PRFFTR_gcfgDIM(ByRef frtDIM As t_DIMftr, ByVal nameFTR As String, ByVal nameDIM As String)
        Dim cle As String
        Dim nuchaineS As String
        Dim action As Single
        Dim step1 As Single
        Dim step2 As Single
        Dim stepv1 As Single
        Dim stepv2 As Single
        cle = "PRFFTR." & nameFTR & "." & nameDIM
        nuchaineS = ""
        action = frtDIM.filter
        step1 = 0
        step2 = 0
        stepv1 = 0
        stepv2 = 0
        GCfgLstSng("MELODY", cle, nuchaineS, action, frtDIM.v1, frtDIM.v2, step1, step2, stepv1, stepv2)
        frtDIM.filter = action
    End Sub

    ''' <summary>
    ''' Inverse of the range part of nugamref2nuprf; the sign is dropped.
    ''' </summary>
    Public Function nuprf2nugam(ByVal nuprf As Short) As Short
        Return Math.Abs(nuprf) \ 101
    End Function

    Public Function ProRef_Visible(ByVal nugam As Short, ByVal nuref As Short) As Boolean
        ' The sign of the profile number is dropped, so negative references share a record with
        ' positive ones.
        Dim nuprf As Short = System.Math.Abs(nugamref2nuprf(nugam, nuref))
        Return ProRef_Visible(nuprf)
    End Function
    Public Function ProRef_Visible(ByVal nuprf As Short) As Boolean
        Dim ret As Boolean
        ret = True
        If nuprf < 0 Then
            nuprf = -nuprf
        End If
        ' Len of a Boolean gives the record size, so this is the record count. Profiles beyond the
        ' end of the file are treated as visible.
        If LOF(nufic_vis_prf) / Len(ret) < nuprf Then
            ProRef_Visible = True
            Return ProRef_Visible
        End If
        ' Each record holds a hidden flag, so the result is its negation.
        FileGet(nufic_vis_prf, ret, nuprf)
        Return Not ret
    End Function
    Public Sub ProRef_SetVisible(ByVal Visible As Boolean, ByVal nugam As Short, ByVal nuref As Short)
        Dim nuprf As Short = System.Math.Abs(nugamref2nuprf(nugam, nuref))
        ProRef_SetVisible(Visible, nuprf)
    End Sub
    Public Sub ProRef_SetVisible(ByVal Visible As Boolean, ByVal nuprf As Short)
        If nuprf < 0 Then
            nuprf = -nuprf
        End If
        ' Stores the inverse of Visible, matching the read in ProRef_Visible. Writing past the end
        ' extends the file.
        FilePut(nufic_vis_prf, Not Visible, nuprf)
    End Sub
    Public Function nugamref2nuprf(ByVal nugam As Short, ByVal nuref As Short) As Short
        ' Packs range and reference as nugam*101 + |nuref|, carrying the sign of nuref. nugam 3
        ' with nuref -7 gives -310, and nuref 0 gives 0. Round trips need nuref of at most 100.
        ' With nugam above 324 the result no longer fits in a Short.
        Return (nugam * 101 + System.Math.Abs(nuref)) * Math.Sign(nuref)
    End Function
    Public Sub nuprf2nugamref(ByVal nuprf As Short, ByRef nugam As Short, ByRef nuref As Short)
        ' For nuprf = -310: 310 \ 101 = 3 and 310 Mod 101 = 7. The sign is lost.
        nugam = Math.Abs(nuprf) \ 101
        nuref = System.Math.Abs(nuprf) Mod 101
    End Sub
    ''' <summary>
    ''' Returns the first visible reference of the range. If none is visible, it falls back to 1.
    ''' </summary>
    Public Function ProRef_nurefFIRST(ByVal nugam As Short) As Short
        Dim nuref As Short
        For nuref = 1 To gam(nugam).nref
            If ProRef_Visible(nugam, nuref) Then
                Return nuref
            End If
        Next nuref
        Return 1
    End Function

    ''' <summary>
    ''' Returns the last visible reference. If none is visible, it falls back to the range's last
    ''' reference.
    ''' </summary>
    Public Function ProRef_nurefLAST(ByVal nugam As Short) As Short
        Dim nuref As Short
        For nuref = gam(nugam).nref To 1 Step -1
            If ProRef_Visible(nugam, nuref) Then
                Return nuref
            End If
        Next nuref
        Return gam(nugam).nref
    End Function
End Module
