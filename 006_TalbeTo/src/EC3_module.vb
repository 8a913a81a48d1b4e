Module EC3_Module
    '----------------------------------------------------------------
    '   EC3
    '----------------------------------------------------------------
    ''' <summary>
    ''' Statut:
    ''' </summary>
    Enum e_ParoiStatut
        ''' <summary>
        ''' Status of one wall: wholly in tension, wholly in compression, a plastic (DiagPL) or
        ''' elastic (DiagEL) stress diagram with edge 1 or edge 2 compressed, or pure bending. The
        ''' label functions below call edge 1 the upper fibre of an internal wall and the fixed edge
        ''' of an outstand.
        ''' </summary>
        Tendue = 0
        Comprimée = 1
        DiagPL_Bord1_Comp = 2
        DiagPL_Bord2_Comp = 3
        DiagEL_Bord1_Comp = 4
        DiagEL_Bord2_Comp = 5
        Flexion = 6
    End Enum

    ''' <summary>
    ''' Label for an outstand wall, naming edge 1 the fixed edge and edge 2 the free edge.
    ''' </summary>
    Function EC3_ParoiConsole_LibelléStatut(ByRef statut As e_ParoiStatut) As String
        Return EC3_Paroi_LibelléStatut(statut, _
                    NomBord1:="bord encastré", _
                    NomBord2:="bord libre")

    End Function

    ''' <summary>
    ''' Label for an internal wall, naming edge 1 the upper fibre and edge 2 the lower fibre.
    ''' </summary>
    Function EC3_ParoiIntérieure_LibelléStatut(ByRef statut As e_ParoiStatut) As String
        Return EC3_Paroi_LibelléStatut(statut, _
                    NomBord1:="fibre sup", _
                    NomBord2:="fibre inf")

    End Function

    ''' <summary>
    ''' Shared label builder; the edge names default to "1" and "2", and a value outside the
    ''' enumeration gives "inconnu".
    ''' </summary>
    Private Function EC3_Paroi_LibelléStatut(ByRef statut As e_ParoiStatut, Optional ByRef NomBord1 As String = "1",
                                             Optional ByRef NomBord2 As String = "2") As String
        Select Case statut
            Case e_ParoiStatut.Tendue
                EC3_Paroi_LibelléStatut = "tout tendue"
            Case e_ParoiStatut.Comprimée
                EC3_Paroi_LibelléStatut = "tout comprimé"
            Case e_ParoiStatut.DiagPL_Bord1_Comp
                EC3_Paroi_LibelléStatut = "diag plastique " & NomBord1 & " comprimé"
            Case e_ParoiStatut.DiagPL_Bord2_Comp
                EC3_Paroi_LibelléStatut = "diag plastique " & NomBord2 & " comprimé"
            Case e_ParoiStatut.DiagEL_Bord1_Comp
                EC3_Paroi_LibelléStatut = "diag élastique " & NomBord1 & " comprimé"
            Case e_ParoiStatut.DiagEL_Bord2_Comp
                EC3_Paroi_LibelléStatut = "diag élastique " & NomBord2 & " comprimé"
            Case e_ParoiStatut.Flexion
                EC3_Paroi_LibelléStatut = "flexion simple (plastique ou élastique)"
            Case Else
                EC3_Paroi_LibelléStatut = "inconnu"
        End Select
    End Function

    ''' <summary>
    ''' A0 is numbered 5, after D, so comparing values does not place A0 first.
    ''' </summary>
    Public Enum e_ec3_courbe
        A = 1
        B = 2
        C = 3
        D = 4
        A0 = 5
    End Enum

    ''' <summary>
    ''' Replaces the code word held in w by its value, matching case-insensitively; when the active
    ''' steel code is not EC, w is cleared instead. A word that matches no case is left unchanged,
    ''' and numeric values are converted to text on assignment.
    ''' </summary>
    Sub EC3_ProgCodes(ByRef w As String)
        If SteelCode <> e_GARBEROSteelCode.EC Then w = "" : Exit Sub
        Select Case UCase(w)
            '----------------------------------------------------------------
            '   Eurocode 3: Eligibilité d'une section
            '----------------------------------------------------------------
            Case "GAMMA_M0"
                w = gamma_M0
            Case "GAMMA_M1"
                w = gamma_M1
            Case "GAMMA_M2"
                w = gamma_M2
            Case "GAMMA_M5"
                w = gamma_M5
            Case "NA_NUM"
                w = EC3_NA
            Case "NA_NAME"
                w = EC3_NA_Name()
            Case "NA_SHORTNAME"
                w = EC3_NA_ShortName()
                '----------------------------------------------------------------

        End Select
    End Sub

    ''' <summary>
    ''' Converts a stress from the internal unit to MPa: 23955 / 1000 * 9.81 is about 235, the
    ''' inverse of the conversion EC3_Load_EN10025 applies to file values.
    ''' </summary>
    Function kgMM2_Mpa(ByRef v_kgMM2 As Single) As Single
        kgMM2_Mpa = v_kgMM2 / 1000 * 9.81
    End Function

    ''' <summary>
    ''' epsilon = sqrt(S235.fy / fy), rounded to two decimals: fy equal to S235.fy gives 1, and
    ''' twice that gives sqrt(0.5) = 0.71. For fy &lt;= 0 the function exits with its default 0,
    ''' which callers such as EC3_Classe_TubeCirc treat as the signal to stop.
    ''' </summary>
    Function EC3_Epsilon(ByRef fy As Single) As Single
        If fy <= 0 Then Exit Function
        EC3_Epsilon = Math.Round(Math.Sqrt(S235.fy / fy), 2)
    End Function

    ''' <summary>
    ''' Class of an internal wall under uniform compression. The function result itself is passed as
    ''' the ByRef Classe argument, so EC3_ParoiIntérieure writes the class straight into it against
    ''' the 33, 38 and 42 epsilon limits; its other outputs are discarded.
    ''' </summary>
    Function EC3_Classe_ParoiInt_COMP(ByRef c As Single, ByRef t As Single,
                                 ByVal numat As Short,
                                 Optional ByVal fy As Single = 0) As Short
        Dim Bord1Statut As e_ParoiStatut
        Dim AlphaBord1 As Single
        Dim KsiBord1 As Single
        Dim tauBord1 As Single
        Dim bc As Single
        Dim bt As Single
        Dim wClasse As String = ""
        Dim wksi As String = ""
        Dim wKSIGMA As String = ""
        Dim wLAMBDAp As String = ""
        Dim wrho As String = ""
        Dim epsilon As Single

        ' fy = 0 means "look it up" in the material table at thickness t, with material 0 standing
        ' for nuMatAcier; numat is ByVal, so the substitution never reaches the caller, and no
        ' material at all leaves class 0.
        If fy = 0 Then
            If numat = 0 Then numat = nuMatAcier
            If numat = 0 Then Exit Function
            fy = EC3_FyT(numat, t)
        End If
        epsilon = EC3_Epsilon(fy)
        ' A zero epsilon (fy <= 0) or a zero thickness leaves the result at 0.
        If epsilon <= 0 Or t = 0 Then Exit Function
        Call EC3_ParoiIntérieure(c:=c, t:=t, fy:=fy,
                                 statut_ini:=e_ParoiStatut.Comprimée,
                                 LongComp:=0,
                                 SigSup:=0, SigInf:=0,
                                 Classe:=EC3_Classe_ParoiInt_COMP,
                                 statut:=Bord1Statut,
                                 BeffSUP:=0, BeffINF:=0,
                                 alpha:=AlphaBord1,
                                 ksi:=KsiBord1,
                                 kSIGMA:=0,
                                 LAMBDAp:=0,
                                 RO:=0,
                                 bc:=bc, bt:=bt,
                                 wClasse:=wClasse,
                                 wksi:=wksi,
                                 wKSIGMA:=wKSIGMA,
                                 wLAMBDAp:=wLAMBDAp,
                                 wRO:=wrho)
    End Function
    ''' <summary>
    ''' Class of an internal wall in pure bending, from c / t / epsilon against 72, 83 and 124. For
    ''' example, c = 0.5, t = 0.006 and epsilon 1 give 83.3, which is class 3.
    ''' </summary>
    Function EC3_Classe_ParoiInt_Fléchie(ByRef c As Single, ByRef t As Single,
                                 ByVal numat As Short,
                                 Optional ByVal fy As Single = 0) As Short
        Dim Bord1Statut As e_ParoiStatut
        Dim AlphaBord1 As Single
        Dim KsiBord1 As Single
        Dim tauBord1 As Single
        Dim bc As Single
        Dim bt As Single
        Dim wClasse As String
        Dim wksi As String
        Dim wKSIGMA As String
        Dim wLAMBDAp As String
        Dim wrho As String
        Dim epsilon As Single
        Dim c_t As Single

        If fy = 0 Then
            If numat = 0 Then numat = nuMatAcier
            If numat = 0 Then Exit Function
            fy = EC3_FyT(numat, t)
        End If
        epsilon = EC3_Epsilon(fy)
        If epsilon <= 0 Or t = 0 Then Exit Function
        c_t = c / t / epsilon
        If c_t <= 72 Then
            EC3_Classe_ParoiInt_Fléchie = 1
        ElseIf c_t <= 83 Then
            EC3_Classe_ParoiInt_Fléchie = 2
        ElseIf c_t <= 124 Then
            EC3_Classe_ParoiInt_Fléchie = 3
        Else
            EC3_Classe_ParoiInt_Fléchie = 4
        End If


        ' With the Flexion status, EC3_ParoiIntérieure recomputes Classe against the same
        ' 72/83/124 epsilon limits and writes it over the value set above, because the function
        ' result is passed as Classe.
        Call EC3_ParoiIntérieure(c:=c, t:=t, fy:=fy,
                                 statut_ini:=e_ParoiStatut.Flexion,
                                 LongComp:=0,
                                 SigSup:=0, SigInf:=0,
                                 Classe:=EC3_Classe_ParoiInt_Fléchie,
                                 statut:=Bord1Statut,
                                 BeffSUP:=0, BeffINF:=0,
                                 alpha:=AlphaBord1,
                                 ksi:=KsiBord1,
                                 kSIGMA:=0,
                                 LAMBDAp:=0,
                                 RO:=0,
                                 bc:=bc, bt:=bt)
    End Function

    ''' <summary>
    ''' Class of an outstand wall under uniform compression; EC3_ParoiConsole compares c/t with 9,
    ''' 10 and 14 times epsilon and writes the class into the function result through Classe.
    ''' </summary>
    Function EC3_Classe_Console_COMP(ByRef c As Single, ByRef t As Single,
                                 ByVal numat As Short,
                                 Optional ByVal fy As Single = 0) As Short
        Dim Bord1Statut As e_ParoiStatut
        Dim AlphaBord1 As Single
        Dim KsiBord1 As Single
        Dim tauBord1 As Single
        Dim bc As Single
        Dim bt As Single
        Dim wClasse As String = ""
        Dim wksi As String = ""
        Dim wKSIGMA As String = ""
        Dim wLAMBDAp As String = ""
        Dim wrho As String = ""
        Dim epsilon As Single

        If fy = 0 Then
            If numat = 0 Then numat = nuMatAcier
            If numat = 0 Then Exit Function
            fy = EC3_FyT(numat, t)
        End If
        epsilon = EC3_Epsilon(fy)
        If epsilon <= 0 Or t = 0 Then Exit Function
        Call EC3_ParoiConsole(c:=c, t:=t, fy:=fy,
                                  statut_ini:=e_ParoiStatut.Comprimée,
                                  LongComp:=0,
                                  sigENC:=0, sigLIB:=0,
                                  Classe:=EC3_Classe_Console_COMP,
                                  statut:=Bord1Statut,
                                  BeffENC:=0, BeffLIB:=0,
                                  alpha:=AlphaBord1,
                                  ksi:=KsiBord1,
                                  kSIGMA:=0,
                                  LAMBDAp:=0,
                                  RO:=0,
                                  bc:=bc, bt:=bt,
                                  wClasse:=wClasse,
                                  wksi:=wksi,
                                  wKSIGMA:=wKSIGMA,
                                  wLAMBDAp:=wLAMBDAp,
                                  wRO:=wrho)
    End Function

    ''' <summary>
    ''' Class of a single angle, which is either 3 or 4: both leg ratios h/tw and b/tf must be
    ''' within 15 epsilon, and (h + b)/(tf + tw) within 11.5 epsilon.
    ''' </summary>
    Function EC3_Classe_CornièreSimple(ByRef pro As Tprof,
                                       ByVal numat As Short,
                                       Optional ByVal fy As Single = 0) As Short
        Dim h As Single
        Dim b As Single
        Dim epsilon As Single

        If fy = 0 Then
            If numat = 0 Then numat = nuMatAcier
            If numat = 0 Then Exit Function
            ' fy is looked up at the thinner of the two thicknesses.
            fy = EC3_FyT(numat, mini(pro.tf, pro.tw))
        End If
        epsilon = EC3_Epsilon(fy)
        If epsilon <= 0 Or pro.tf = 0 Or pro.tw = 0 Then Exit Function
        h = pro.h
        b = pro.b
        ' Example: h = b = 0.1, tf = tw = 0.01 and epsilon 1 give a largest leg ratio of 10 and a
        ' combined ratio of 0.2 / 0.02 = 10, both within the limits, so class 3.
        If maxi(h / pro.tw, b / pro.tf) <= 15 * epsilon And _
            (h + b) / (pro.tf + pro.tw) <= 11.5 * epsilon _
                Then EC3_Classe_CornièreSimple = 3 Else EC3_Classe_CornièreSimple = 4

    End Function

    ''' <summary>
    ''' Class of a circular tube from diameter d and wall t, using limits of 50, 70 and 90 on d / t
    ''' / epsilon squared.
    ''' </summary>
    Function EC3_Classe_TubeCirc(ByRef d As Single, ByRef t As Single, _
                                 ByVal numat As Short, _
                                 Optional ByVal fy As Single = 0) As Short

        Dim TD2 As Single
        Dim epsilon As Single

        ' A zero wall thickness returns class 1 before any material lookup.
        If t = 0 Then EC3_Classe_TubeCirc = 1 : Exit Function
        If fy = 0 Then
            If numat = 0 Then numat = nuMatAcier
            If numat = 0 Then Exit Function
            fy = EC3_FyT(numat, t)
        End If
        epsilon = EC3_Epsilon(fy)
        If epsilon <= 0 Or t = 0 Then Exit Function

        ' Example: d = 0.2, t = 0.005 and epsilon 1 give 40 (class 1), while epsilon 0.81 divides
        ' by 0.6561 and gives 61 (class 2).
        TD2 = d / t / epsilon / epsilon
        If TD2 <= 50 Then EC3_Classe_TubeCirc = 1 : Exit Function
        If TD2 <= 70 Then EC3_Classe_TubeCirc = 2 : Exit Function
        If TD2 <= 90 Then EC3_Classe_TubeCirc = 3 : Exit Function
        EC3_Classe_TubeCirc = 4

    End Function

    ''' <summary>
    ''' Class of a rectangular tube under axial compression, taken as the worse of its two wall
    ''' widths; SxNoEff returns the area lost by class-4 walls.
    ''' </summary>
    Function EC3_ClasseNx_TubeRec(ByRef h As Single, ByRef b As Single, ByRef t As Single, _
                        ByRef r As Single, _
                        Optional ByVal fy As Single = 0, _
                        Optional ByRef SxNoEff As Single = 0) As Short
        Dim TD2 As Single
        Dim c As Single
        Dim Classe1 As Short
        Dim Classe2 As Short
        Dim epsilon As Single
        Dim Beffinf As Single
        Dim Beffsup As Single

        ' Cleared first so the output carries only this call's losses.
        SxNoEff = 0

        If t = 0 Then EC3_ClasseNx_TubeRec = 1 : Exit Function
        ' Here a missing fy comes from the nominal value of nuMatAcier, not from the thickness
        ' table.
        If fy = 0 Then fy = Materiau(nuMatAcier).fy

        epsilon = EC3_Epsilon(fy)
        If epsilon <= 0 Or t = 0 Then GoTo fin

        'hauteur
        c = h - 2 * (t + Math.Abs(r))
        ' Each flat width is the outer dimension less two wall thicknesses and two corner radii.
        ' Material 0 is passed together with an explicit fy, so the class function skips its
        ' lookup.
        Classe2 = EC3_Classe_ParoiInt_COMP(c, t, 0, fy)
        If Classe2 = 4 Then
            ' Stresses of -1 on both edges describe uniform compression (psi = 1), which splits
            ' the effective width into halves, so the loss is t * (1 - rho) * c. Example: c = 0.2,
            ' t = 0.004 and epsilon 1 give c/t = 50, lambda_p = 0.880, rho = 0.852 and a loss of
            ' 0.000118.
            Call EC3_4_ParoiInt_Beff(c, t, fy, sigmaSUP:=-1, sigmaINF:=-1, BeffINF:=Beffinf, BeffSUP:=Beffsup)
            SxNoEff = t * (c - Beffinf - Beffsup)
        End If

        c = b - 2 * (t + Math.Abs(r))
        Classe1 = EC3_Classe_ParoiInt_COMP(c, t, 0, fy)
        If Classe1 = 4 Then
            Call EC3_4_ParoiInt_Beff(c, t, fy, sigmaSUP:=-1, sigmaINF:=-1, BeffINF:=Beffinf, BeffSUP:=Beffsup)
            SxNoEff += t * (c - Beffinf - Beffsup)
        End If

        ' The higher class number governs.
        EC3_ClasseNx_TubeRec = maxi(Classe2, Classe1)

fin:
    End Function

    ''' <summary>
    ''' RTF markup for k with a sigma subscript, used in report formula texts.
    ''' </summary>
    Public Const RTF_kSIGMA As String = "k\sub \symbol s\nosupersub "

    ''' <summary>
    ''' Partial factors, set by EC3_LoadCfg and used as divisors in every resistance below; they
    ''' hold 0 until that routine runs.
    ''' </summary>
    Public gamma_M0 As Single
    Public gamma_M1 As Single
    Public gamma_M2 As Single
    Public gamma_M5 As Single

    ''' <summary>
    ''' One thickness step of a material: the thickness limit tmin and the yield strength, both in
    ''' the internal units produced by EC3_Load_EN10025.
    ''' </summary>
    Structure t_acierEC3
        Dim tmin As Single  'epaisseur limite
        Dim fy As Single
    End Structure

    ''' <summary>
    ''' For each material number, the count of thickness steps and the steps themselves, indexed
    ''' from 1 in the second dimension; EC3_Load_EN10025 fills them and EC3_FyT reads them.
    ''' </summary>
    Public NbAcierEC3(100) As Short
    Public AciersEC3(100, 10) As t_acierEC3
    '-------------------------------------------------------------------------
    Sub EC3_My_CarEff(ByRef pro As Tprof, ByRef car As Tcar, _
                        ByVal numat As Short, _
                        Optional ByRef Classe As Short = 0, _
                        Optional ByRef wy As Single = 0, _
                        Optional ByRef Mrd As Single = 0, _
                        Optional ByRef ClasseF As Short = 0, _
                        Optional ByRef CFeff As Single = 0, _
                        Optional ByRef ClasseW As Short = 0, _
                        Optional ByRef CWeff As Single = 0, _
                        Optional ByRef WyName As String = "", _
                        Optional ByRef WyNameRTF As String = "")

        Dim DtW As Single
        Dim DtF As Single
        Dim DctW As Single
        Dim DctF As Single
        Dim fy As Single
        Dim fyw As Single
        Dim fyf As Single

        ' Bending resistance about y with its class and modulus; material 0 stands for nuMatAcier,
        ' and with no material at all the outputs keep what the caller passed.
        If numat = 0 Then numat = nuMatAcier
        If numat = 0 Then Exit Sub
        fy = Materiau(numat).fy
        ' A positive root radius gives web and flange the nominal fy; otherwise each part gets the
        ' thickness-dependent value from EC3_FyT at its own thickness.
        If pro.r > 0 Then
            fyf = fy : fyw = fyf
        Else
            fyf = EC3_FyT(numat, pro.tf) : fyw = EC3_FyT(numat, pro.tw)
        End If

        Select Case pro.typ
            Case e_SectionForm.I
                'PARAMETRES GEOMETRIQUES
                DtW = pro.h - 2 * (pro.tf + Math.Abs(pro.r))
                ' Web flat width between the root radii, classified in bending. Example: h = 0.3,
                ' tf = 0.0107 and r = 0.015 give 0.2486.
                ClasseW = EC3_Classe_ParoiInt_Fléchie(DtW, pro.tw, 0, fyw)
                'PARAMETRES GEOMETRIQUES
                DctF = (pro.b - pro.tw) / 2 - Math.Abs(pro.r)
                ' Flange outstand from the web face to the tip less the root radius, classified in
                ' compression.
                ClasseF = EC3_Classe_Console_COMP(DctF, pro.tf, 0, fyf)
                ' The section class is the worse of web and flange.
                Classe = maxi(ClasseW, ClasseF)
                ' Class 3 takes the smaller elastic modulus, and class 1 or 2 the plastic modulus.
                ' Class 4 returns the smaller elastic modulus and updates only CFeff.
                Select Case Classe
                    Case 4
                        wy = mini(car.WelYi, car.WelYs)
                        ' With uniform compression (-1, -1), EC3_4_Console_Beff returns rho * c as
                        ' the outstand's effective width.
                        If ClasseF = 4 Then Call EC3_4_Console_Beff( _
                                DctF, pro.tf, fyf, _
                                sigmaENC:=-1, sigmaLIB:=-1, _
                                BeffENC:=CFeff)
                        WyName = "Weff.y"
                        WyNameRTF = "W" & RTFindice("eff.y")
                    Case 3
                        wy = mini(car.WelYi, car.WelYs)
                        WyName = "Wel.y"
                        WyNameRTF = "W" & RTFindice("el.y")
                    Case 1, 2
                        wy = car.Wply
                        WyName = "Wpl.y"
                        WyNameRTF = "W" & RTFindice("pl.y")
                End Select
                ' The resistance uses the nominal fy, not fyf or fyw.
                Mrd = wy * fy / gamma_M0
            Case e_SectionForm.O

            Case e_SectionForm.L

            Case e_SectionForm.T

            Case e_SectionForm.C

        End Select
    End Sub

    Sub EC3_Nx_CarEff(ByRef pro As Tprof, ByRef car As Tcar, _
                ByVal numat As Short, Optional ByRef Classe As Short = 0, _
                Optional ByRef Aeff As Single = 0, _
                Optional ByRef Nrd As Single = 0, _
                Optional ByRef ClasseF As Short = 0, _
                Optional ByRef CFeff As Single = 0, _
                Optional ByRef ClasseW As Short = 0, _
                Optional ByRef CWeff As Single = 0)

        Dim DAWeb As Single
        Dim DtW As Single
        Dim DtF As Single
        Dim DctW As Single
        Dim DctF As Single
        Dim fyw As Single
        Dim fyf As Single

        ' Axial resistance with class-4 parts reduced. Aeff and Nrd are cleared before any branch,
        ' so a section type without a rule returns both as 0.
        If numat = 0 Then numat = nuMatAcier
        If numat = 0 Then Exit Sub
        Aeff = 0 : Nrd = 0
        If pro.r > 0 Then
            fyf = Materiau(numat).fy : fyw = fyf
        Else
            fyf = EC3_FyT(numat, pro.tf) : fyw = EC3_FyT(numat, pro.tw)
        End If

        Select Case pro.typ
            Case e_SectionForm.I
                'PARAMETRES GEOMETRIQUES
                DtW = pro.h - 2 * (pro.tf + Math.Abs(pro.r))
                ClasseW = EC3_Classe_ParoiInt_COMP(DtW, pro.tw, 0, fyw)
                'PARAMETRES GEOMETRIQUES
                DctF = (pro.b - pro.tw) / 2 - Math.Abs(pro.r)
                ClasseF = EC3_Classe_Console_COMP(DctF, pro.tf, 0, fyf)
                Classe = maxi(ClasseW, ClasseF)
                Aeff = car.a
                '
                DAWeb = DtW * pro.tw
                ' Web flat area at fyw plus the remaining area at fyf; with fyf = fyw this is
                ' simply a * fy.
                Nrd = (car.a - DAWeb) * fyf + DAWeb * fyw
                ' Defaults when no reduction applies: the full outstand width and half the web
                ' flat width, from which ValPropPrfEC3 rebuilds the full widths.
                CFeff = DctF
                CWeff = DtW / 2
                '
                If Classe = 4 Then
                    Dim DAF As Single
                    Dim DAW As Single
                    If ClasseF = 4 Then
                        Call EC3_4_Console_Beff( _
                            DctF, pro.tf, fyf, _
                            sigmaENC:=-1, sigmaLIB:=-1, _
                            BeffENC:=CFeff)
                        ' Four outstands each lose (c - beff) * tf. Example: c = 0.15, tf = 0.01
                        ' and epsilon 1 give c/t = 15, lambda_p = 0.805, rho = 0.952, beff =
                        ' 0.1428 and DAF = 4 * 0.0072 * 0.01 = 0.000289.
                        DAF = 4 * (DctF - CFeff) * pro.tf
                        Aeff -= DAF
                        Nrd -= DAF * fyf
                    End If

                    If ClasseW = 4 Then
                        Call EC3_4_ParoiInt_Beff(DtW, pro.tw, fyw, _
                            sigmaSUP:=-1, sigmaINF:=-1, _
                            BeffINF:=CWeff, BeffSUP:=0)
                        ' Under uniform compression the web's BeffINF is rho * c / 2, so DtW - 2 *
                        ' CWeff is the non-effective width (1 - rho) * DtW.
                        DAW = (DtW - 2 * CWeff) * pro.tw
                        Aeff -= DAW
                        Nrd -= DAW * fyw
                    End If
                End If

            Case e_SectionForm.O

            Case e_SectionForm.L

            Case e_SectionForm.T

            Case e_SectionForm.C

        End Select
        ' Applied to every type after the Select, so the partial factor must already be loaded.
        Nrd = Nrd / gamma_M0

    End Sub

    ''' <summary>
    ''' Effective widths of an internal wall from its two edge stresses, negative meaning
    ''' compression. The defaults (nothing at the lower edge, c at the upper) are what a wall
    ''' without a compressed edge returns.
    ''' </summary>
    Sub EC3_4_ParoiInt_Beff(ByRef c As Single, _
                        ByRef t As Single, _
                        ByRef fy As Single, _
                        ByRef sigmaINF As Single, ByRef sigmaSUP As Single, _
                        ByRef BeffINF As Single, _
                        Optional ByRef BeffSUP As Single = 0)

        BeffINF = 0
        BeffSUP = c
        If Math.Sign(sigmaINF) >= 0 And Math.Sign(sigmaSUP) >= 0 Then Exit Sub

        Dim NEMax As Single
        Dim NEMin As Single
        Dim ro As Single
        Dim Beff As Single
        Dim bsup As Single, binf As Single
        Dim epsilon As Single
        Dim psi As Single
        Dim kSIGMA As Single
        Dim lambdaP As Single
        Dim NoSWAP As Boolean

        NEMax = -sigmaSUP
        NEMin = -sigmaINF
        ' Orders the values so NEMax is the larger compression; NoSWAP records the order so the
        ' widths can be put back on the right edges at the end.
        If NEMin > NEMax Then Swap(NEMax, NEMin) Else NoSWAP = True
        ' No compression on either edge keeps the defaults.
        If NEMax <= 0 Then Exit Sub
        psi = NEMin / NEMax
        ' psi below -3 is outside the k_sigma formulas, so the defaults are kept.
        If psi < -3 Then Exit Sub
        'calcul de Z
        epsilon = EC3_Epsilon(fy)
        ' The ranges overlap at 0 and -1, and the first matching case wins: psi = 0 gives 8.2/1.05
        ' = 7.81, and psi = -1 gives 7.81 + 6.29 + 9.78 = 23.88.
        Select Case psi
            Case 0 To 1
                kSIGMA = 8.2 / (1.05 + psi)
            Case -1 To 0
                kSIGMA = 7.81 - 6.29 * psi + 9.78 * psi * psi
            Case -3 To -1
                kSIGMA = 5.98 * (1 - psi * psi)
        End Select

        ' lambda_p = (c/t) / (28.4 epsilon sqrt(k_sigma)); rho is capped at 1.
        lambdaP = c / t / 28.4 / epsilon / Math.Sqrt(kSIGMA)
        ro = mini((lambdaP - 0.055 * (3 + psi)) / lambdaP / lambdaP, 1)
        ' The width is split here only when both edges are compressed: the upper part is 2/(5 -
        ' psi) of Beff, so psi = 1 gives two halves of rho * c / 2.
        If psi >= 0 Then
            Beff = ro * c
            bsup = 2 / (5 - psi) * Beff
            binf = Beff - bsup
            BeffSUP = bsup
            BeffINF = binf
        End If

        '-----------------
        ' INVERSION SI NECESSAIRE
        If Not NoSWAP Then Swap(BeffSUP, BeffINF)

    End Sub

    ''' <summary>
    ''' Classifies an internal wall from its initial status and edge stresses. It returns the class,
    ''' the derived status, the compressed and tensioned widths bc and bt and, for class 4, the
    ''' effective widths with k_sigma, lambda_p and rho. Each w-prefixed output holds the matching
    ''' RTF formula text for the report.
    ''' </summary>
    Sub EC3_ParoiIntérieure(ByRef c As Single, ByRef t As Single, _
                             ByRef fy As Single, _
                             ByRef statut_ini As e_ParoiStatut, _
                             Optional ByRef LongComp As Single = 0, _
                             Optional ByRef SigSup As Single = 0, _
                             Optional ByRef SigInf As Single = 0, _
                             Optional ByRef Classe As Short = 0, _
                             Optional ByRef statut As e_ParoiStatut = e_ParoiStatut.Tendue, _
                             Optional ByRef BeffSUP As Single = 0, _
                             Optional ByRef BeffINF As Single = 0, _
                             Optional ByRef alpha As Single = 0, _
                             Optional ByRef ksi As Single = 0, _
                             Optional ByRef kSIGMA As Single = 0, _
                             Optional ByRef LAMBDAp As Single = 0, _
                             Optional ByRef RO As Single = 0, _
                             Optional ByRef bc As Single = 0, _
                             Optional ByRef bt As Single = 0, _
                             Optional ByRef wClasse As String = "", _
                             Optional ByRef wksi As String = "", _
                             Optional ByRef wKSIGMA As String = "", _
                             Optional ByRef wLAMBDAp As String = "", _
                             Optional ByRef wRO As String = "")

        Dim Beff As Single
        Dim Swapped As Boolean
        ' Defaults: half of c effective at each edge, class 1, ksi 1 and the status as given;
        ' every early exit returns these.
        BeffSUP = c / 2 : BeffINF = c / 2
        bc = 0 : bt = 0 : Classe = 1 : kSIGMA = 0 : wKSIGMA = ""
        ksi = 1 : wksi = "" : statut = statut_ini
        Select Case statut_ini
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                ' For the elastic statuses the real status is re-derived from the stress signs. A
                ' zero on one edge with compression on the other matches no branch and keeps
                ' statut_ini.
                If SigSup >= 0 And SigInf >= 0 Then
                    bt = c : statut = e_ParoiStatut.Tendue : Exit Sub
                ElseIf SigSup < 0 And SigInf < 0 Then
                    statut = e_ParoiStatut.Comprimée
                ElseIf SigSup < 0 And SigInf > 0 Then
                    statut = e_ParoiStatut.DiagEL_Bord1_Comp
                ElseIf SigSup > 0 And SigInf < 0 Then
                    statut = e_ParoiStatut.DiagEL_Bord2_Comp
                End If
            ' A wall in tension returns class 1 with its whole width as bt.
            Case e_ParoiStatut.Tendue
                bt = c : Exit Sub
        End Select
        'calcul de Z
        Dim epsilon As Single = EC3_Epsilon(fy)
        If c <= 0 Then Exit Sub
        If epsilon <= 0 Or t = 0 Then Exit Sub
        ' The c/t report text, rounded to two decimals, starts every wClasse string.
        Dim c_t As String = "c/t=" & Math.Round(c / t, 2)
        Dim wTest As String = ""
        Select Case statut
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                'SIGSUP/SIGINF = (1-alpha)/(alpha-1)
                Dim SSup As Single = -SigSup
                Dim wSsup As String = "\symbol s" & RTFindice("sup")
                Dim SInf As Single = -SigInf
                Dim wSinf As String = "\symbol s" & RTFindice("inf")
                ' Stresses are negated so compression is positive, then ordered so SSup is the
                ' larger compression; Swapped remembers this so BeffSUP and BeffINF can be swapped
                ' back after the reduction.
                If SInf > SSup Then
                    Swap(SSup, SInf) : Swap(wSsup, wSinf) : Swapped = True
                End If
                ' alpha is the compressed fraction of c and ksi the stress ratio. Example: SigSup
                ' = -100 and SigInf = 50 give alpha = 100/150 = 0.667 and ksi = -0.5.
                alpha = SSup / (SSup - SInf)
                ksi = SInf / SSup
                wksi = wSinf & "/" & wSsup
                ' With both edges compressed the wall is classed at the Comprimee label as uniform
                ' compression.
                If ksi > 0 Then GoTo Comprimee
                bc = c * alpha : bt = c * (1 - alpha)
                Dim ksig_lim As Single
                Dim wksig_lim As String
                ' Class-3 limit on c/t. For ksi = -0.5 it is 42 epsilon / 0.505 = 83.2 epsilon;
                ' from ksi = -1 down the second formula applies.
                If ksi > -1 Then '0>psi>-1 
                    ksig_lim = 42 * epsilon / (0.67 + 0.33 * ksi)
                    wksig_lim = "42\symbol e/(0.67+0.33\symbol Y)=" & Math.Round(ksig_lim, 2)
                Else 'psi<=-1
                    ksig_lim = 62 * epsilon * (1 - ksi) * Math.Sqrt(-ksi)
                    wksig_lim = "62\symbol e (1-\symbol Y)\symbol Ö-\symbol Y"
                    wksig_lim = wksig_lim & "=" & Math.Round(ksig_lim, 2)
                End If
                'Classe 3 
                Dim ctestsig As Single = c / t
                ' An elastic diagram gives only class 3 or 4 here.
                If ctestsig <= ksig_lim Then
                    Classe = 3 : wClasse = c_t & " < " & wksig_lim
                Else
                    Classe = 4 : wClasse = c_t & " > " & wksig_lim
                End If
                If Classe = 4 Then
                    Call Classe4_gosub(t, c, ksi, kSIGMA, LAMBDAp, wKSIGMA, wTest, wRO, RO, epsilon, Beff, BeffSUP, BeffINF, bt, wLAMBDAp)
                    If Swapped Then
                        Swap(BeffINF, BeffSUP)
                    End If
                End If
            Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagPL_Bord2_Comp
                ' alpha from LongComp: 0 means fully compressed, a negative value is taken
                ' directly as the fraction, and a positive one is a length divided by c; the
                ' result is then clamped to 0..1. Example: LongComp = 0.03 with c = 0.12 gives
                ' 0.25.
                Select Case LongComp
                    Case 0
                        alpha = 1
                    Case Is < 0
                        alpha = -LongComp
                    Case Else
                        alpha = LongComp / c
                End Select
                Select Case alpha
                    Case Is < 0
                        alpha = 0
                    Case Is > 1
                        alpha = 1
                End Select
                bc = c * alpha : bt = c * (1 - alpha)
                Dim dieses As String
                Dim c9t, c3t, c2t As Single
                Dim c9tAl, c3tAl, c2tAl As String

                ' Class 1 and 2 limits. alpha = 1 gives 396/12 = 33 and 456/12 = 38 epsilon, the
                ' compression limits, and alpha = 0.5 gives 72 and 83 epsilon, the bending limits.
                If alpha > 0.5 Then
                    Dim EPSIONALPHA As Single = epsilon / (13 * alpha - 1)
                    dieses = "\symbol e/(13\symbol a-1)="
                    c9t = 396 * EPSIONALPHA
                    c9tAl = "396" & dieses & Math.Round(c9t, 2)
                    c3t = 456 * EPSIONALPHA
                    c3tAl = "456" & dieses & Math.Round(c3t, 2)
                Else
                    Dim EPSIONALPHA As Single = epsilon / alpha
                    dieses = "\symbol e/\symbol a="
                    c9t = 36 * EPSIONALPHA
                    c9tAl = "36" & dieses & Math.Round(c9t, 2)
                    c3t = 41.5 * EPSIONALPHA
                    c3tAl = "41.5" & dieses & Math.Round(c3t, 2)
                End If
                Dim c_t_dep As Single = c / t
                ' Past the class-2 limit the value 34 is set, so this branch does not choose
                ' between classes 3 and 4.
                If c_t_dep <= c9t Then Classe = 1 : wClasse = c_t & " < " & c9tAl _
                Else If c_t_dep <= c3t Then Classe = 2 : wClasse = c_t & " < " & c3tAl _
                Else Classe = 34 : wClasse = c_t & " > " & c3tAl
            Case e_ParoiStatut.Flexion
                'Classe 1 à 4
                Dim c9t_dep, c3t_dep, c2t_dep As Single
                Dim c9tAl_dep, c3tAl_dep, c2tAl_dep As String
                c9t_dep = 72 * epsilon
                c9tAl_dep = "72\symbol e=" & Math.Round(c9t_dep, 2)
                c3t_dep = 83 * epsilon
                c3tAl_dep = "83\symbol e=" & Math.Round(c3t_dep, 2)
                c2t_dep = 124 * epsilon
                c2tAl_dep = "124\symbol e=" & Math.Round(c2t_dep, 2)
                Dim c_t_dep As Single = c / t
                If c_t_dep <= c9t_dep Then Classe = 1 : wClasse = c_t & " < " & c9tAl_dep _
                Else If c_t_dep <= c3t_dep Then Classe = 2 : wClasse = c_t & " < " & c3tAl_dep _
                Else If c_t_dep <= c2t_dep Then Classe = 3 : wClasse = c_t & " < " & c2tAl_dep _
                Else Classe = 4 : wClasse = c_t & " > " & c2tAl_dep
                ' Pure bending fixes psi = -1 with half of c compressed; a class-4 wall then gets
                ' k_sigma = 23.88 from Classe4_gosub.
                ksi = -1
                alpha = 1 / 2
                bc = c / 2 : bt = c / 2
                If Classe = 4 Then Call Classe4_gosub(t, c, ksi, kSIGMA, LAMBDAp, wKSIGMA, wTest, wRO, RO, epsilon, Beff, BeffSUP, BeffINF, bt, wLAMBDAp)
            Case e_ParoiStatut.Comprimée
' Reached through Case Comprimée or by the GoTo from an elastic diagram with both edges
' compressed; the limits are 33, 38 and 42 times epsilon.
Comprimee:
                'Classe 1 à 4
                Dim c9t_COMP, c3t_COMP, c2t_COMP As Single
                Dim c9tAl_COMP, c3tAl_COMP, c2tAl_COMP As String
                c9t_COMP = 33 * epsilon
                c9tAl_COMP = "33\symbol e=" & Math.Round(c9t_COMP, 2)
                c3t_COMP = 38 * epsilon
                c3tAl_COMP = "38\symbol e=" & Math.Round(c3t_COMP, 2)
                c2t_COMP = 42 * epsilon
                c2tAl_COMP = "42\symbol e=" & Math.Round(c2t_COMP, 2)
                Dim c_t_COMP As Single = c / t
                If c_t_COMP <= c9t_COMP Then Classe = 1 : wClasse = c_t & " < " & c9tAl_COMP _
                Else If c_t_COMP <= c3t_COMP Then Classe = 2 : wClasse = c_t & " < " & c3tAl_COMP _
                Else If c_t_COMP <= c2t_COMP Then Classe = 3 : wClasse = c_t & " < " & c2tAl_COMP _
                Else Classe = 4 : wClasse = c_t & " > " & c2tAl_COMP
                ' ksi is reset to 1 even after the GoTo, so Classe4_gosub uses the
                ' uniform-compression k_sigma of 8.2/2.05 = 4.
                ksi = 1
                bc = c
                If Classe = 4 Then Call Classe4_gosub(t, c, ksi, kSIGMA, LAMBDAp, wKSIGMA, wTest, wRO, RO, epsilon, Beff, BeffSUP, BeffINF, bt, wLAMBDAp)
        End Select
    End Sub
    ''' <summary>
    ''' Class-4 reduction shared by the branches of EC3_ParoiIntérieure: it picks k_sigma from ksi,
    ''' computes lambda_p and rho (capped at 1) and distributes the effective width, writing the RTF
    ''' formula texts alongside. w receives the lambda_p symbol text.
    ''' </summary>
    Private Sub Classe4_gosub(ByRef t As Single, ByRef c As Single, _
                            ByRef ksi As Single, ByRef kSIGMA As Single, _
                            ByRef LAMBDAp As Single, ByRef wKSIGMA As String, _
                            ByRef w As String, ByRef wRO As String, _
                            ByRef RO As Single, ByRef epsi As Single, _
                            ByRef Beff As Single, _
                            ByRef BeffSUP As Single, ByRef BeffINF As Single, _
                            ByRef bt As Single, ByRef wLAMBDAp As String)

        Dim bsup As Single
        Dim binf As Single

        ' Three ranges of ksi; ksi = -1 falls in Case Else and gives 7.81 + 6.29 + 9.78 = 23.88.
        Select Case ksi
            Case Is >= 0
                kSIGMA = 8.2 / (1.05 + ksi)
                wKSIGMA = "8.2/(1.05+\symbol Y)"
            Case Is < -1
                kSIGMA = 5.98 * (1 - ksi) ^ 2
                wKSIGMA = "5.98 (1-\symbol Y²)"
            Case Else
                kSIGMA = 7.81 - 6.29 * ksi + 9.78 * ksi * ksi
                wKSIGMA = "7.81-6.29\symbol Y+9.78\symbol Y²)"
        End Select
        LAMBDAp = c / t / 28.4 / epsi / Math.Sqrt(kSIGMA)
        wLAMBDAp = "c/t /(28.4\symbol e \symbol Ök\sub \symbol s\nosupersub )"
        ' Example in compression: c/t = 50, epsilon 1 and k_sigma 4 give lambda_p = 50/56.8 =
        ' 0.880 and rho = (0.880 - 0.22)/0.775 = 0.852.
        RO = (LAMBDAp - 0.055 * (3 + ksi)) / LAMBDAp / LAMBDAp
        w = "\symbol l" & RTFindice("p")
        wRO = "(" & w & " -0.055(3+\symbol Y))/" & w & "²"
        If RO > 1 Then RO = 1 : wRO = "max(" & wRO & ";1)"
        ' With both edges compressed, Beff = rho * c and 2/(5 - ksi) of it goes to the upper edge.
        ' Otherwise Beff = rho * c / (1 - ksi) is the effective part of the compressed zone, split
        ' 0.4/0.6, with the tension width bt added on the lower side; for bending this gives
        ' BeffINF = c/2 + 0.3 * rho * c.
        If ksi >= 0 Then
            Beff = RO * c
            BeffSUP = Beff * 2 / (5 - ksi)
            BeffINF = Beff - BeffSUP
        Else
            Beff = RO * c / (1 - ksi)
            bsup = 0.4 * Beff : binf = 0.6 * Beff
            BeffSUP = bsup : BeffINF = bt + binf
        End If

    End Sub
    ''' <summary>
    ''' Outstand counterpart of EC3_ParoiIntérieure. sigENC and sigLIB are the stresses at the fixed
    ''' and free edges, and BeffENC is the effective width measured from the fixed edge.
    ''' </summary>
    Sub EC3_ParoiConsole(ByRef c As Single, ByRef t As Single,
                                ByRef fy As Single,
                                ByRef statut_ini As e_ParoiStatut,
                                Optional ByRef LongComp As Single = 0,
                                Optional ByRef sigENC As Single = 0,
                                Optional ByRef sigLIB As Single = 0,
                                Optional ByRef Classe As Short = 0,
                                Optional ByRef statut As e_ParoiStatut = e_ParoiStatut.Tendue,
                                Optional ByRef BeffENC As Single = 0,
                                Optional ByRef BeffLIB As Single = 0,
                                Optional ByRef alpha As Single = 0,
                                Optional ByRef ksi As Single = 0,
                                Optional ByRef kSIGMA As Single = 0,
                                Optional ByRef LAMBDAp As Single = 0,
                                Optional ByRef RO As Single = 0,
                                Optional ByRef bc As Single = 0,
                                Optional ByRef bt As Single = 0,
                                Optional ByRef wClasse As String = "",
                                Optional ByRef wksi As String = "",
                                Optional ByRef wKSIGMA As String = "",
                                Optional ByRef wLAMBDAp As String = "",
                                Optional ByRef wRO As String = "")
        Dim Swapped As Boolean
        ' Defaults: the whole width is effective from the fixed edge and nothing at the free edge.
        BeffLIB = 0 : BeffENC = c
        bc = 0 : bt = 0 : Classe = 1 : kSIGMA = 0 : wKSIGMA = ""
        ksi = 1 : wksi = "" : statut = statut_ini
        Select Case statut_ini
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                ' The same sign rules as for internal walls re-derive the status, with the fixed
                ' edge as edge 1.
                If sigENC >= 0 And sigLIB >= 0 Then
                    bt = c : statut = e_ParoiStatut.Tendue : Exit Sub
                ElseIf sigENC < 0 And sigLIB < 0 Then
                    statut = e_ParoiStatut.Comprimée
                ElseIf sigENC < 0 And sigLIB > 0 Then
                    statut = e_ParoiStatut.DiagEL_Bord1_Comp
                ElseIf sigENC > 0 And sigLIB < 0 Then
                    statut = e_ParoiStatut.DiagEL_Bord2_Comp
                End If
            Case e_ParoiStatut.Tendue
                bt = c : Exit Sub
        End Select
        'calcul de Z
        Dim epsilon As Single = EC3_Epsilon(fy)
        Dim beff_z As Single
        ' Without a valid epsilon and thickness the class stays 1 and no report text is written.
        If epsilon <= 0 Or t = 0 Then Exit Sub
        Dim c_t As String = "c/t=" & Math.Round(c / t, 2)
        Select Case statut
            Case e_ParoiStatut.Comprimée
' Uniform compression, also reached by the GoTo when both edges are compressed; the limits are 9,
' 10 and 14 times epsilon.
Comprimee:
                'Classe 1 à 4
                Dim c9t, c3t, c2t As Single
                Dim c9tAl, c3tAl, c2tAl As String
                Dim dieses As String
                c9t = 9 * epsilon
                c9tAl = "9\symbol e=" & Math.Round(c9t, 2)
                c3t = 10 * epsilon
                c3tAl = "10\symbol e=" & Math.Round(c3t, 2)
                c2t = 14 * epsilon
                c2tAl = "14\symbol e=" & Math.Round(c2t, 2)
                Dim c_t_dep As Single = c / t
                If c_t_dep <= c9t Then Classe = 1 : wClasse = c_t & " < " & c9tAl _
                Else If c_t_dep <= c3t Then Classe = 2 : wClasse = c_t & " < " & c3tAl _
                Else If c_t_dep <= c2t Then Classe = 3 : wClasse = c_t & " < " & c2tAl _
                Else Classe = 4 : wClasse = c_t & " > " & c2tAl
                ' Classes 1 to 3 need no reduction.
                If Classe <> 4 Then Exit Select
                ksi = 1
                ' With ksi = 1, k_sigma = 0.57 - 0.21 + 0.07 = 0.43.
                kSIGMA = 0.57 - 0.21 * ksi + 0.07 * ksi * ksi
                wKSIGMA = "0.57-0.21\symbol Y+0.07\symbol Y²"
                bc = c
                LAMBDAp = c / t / 28.4 / epsilon / Math.Sqrt(kSIGMA)
                wLAMBDAp = "c/t /(28.4\symbol e \symbol Ök\sub \symbol s\nosupersub )"
                ' Example: c/t = 15 and epsilon 1 give lambda_p = 15/(28.4 * 0.656) = 0.805 and
                ' rho = (0.805 - 0.188)/0.649 = 0.952, so BeffENC = 0.952c.
                RO = (LAMBDAp - 0.188) / LAMBDAp / LAMBDAp
                dieses = "\symbol l" & RTFindice("p")
                wRO = "(" & dieses & " -0.188)/" & dieses & "²"
                If RO > 1 Then RO = 1 : wRO = "max(" & wRO & ";1)"
                beff_z = RO * c
                BeffENC = beff_z
            ' Plastic diagram with the fixed edge compressed: the limits are divided by alpha *
            ' sqrt(alpha), so alpha = 0.5 gives 9/0.354 = 25.5 epsilon for class 1.
            Case e_ParoiStatut.DiagPL_Bord1_Comp
                '"Alpha*fy*c*t
                Call LongComp_gosub(LongComp, alpha, bc, c, bt)
                Dim EPSIONALPHA As Single = epsilon / alpha / Math.Sqrt(alpha)
                Dim dieses As String = "\symbol e /\symbol a /\symbol Ö\symbol a"
                Dim c9t, c3t As Single
                Dim c9tAl, c3tAl As String
                c9t = 9 * EPSIONALPHA : c9tAl = "9" & dieses
                c3t = 10 * EPSIONALPHA : c3tAl = "10" & dieses
                If c / t <= c9t Then Classe = 1 : wClasse = c_t & " < " & c9tAl & "=" & Math.Round(c9t, 2) : Exit Select
                If c / t <= c3t Then Classe = 2 : wClasse = c_t & " < " & c3tAl & "=" & Math.Round(c3t, 2) : Exit Select
                wClasse = c_t & " > " & c3tAl
                ' 34 marks a wall past the class-2 limit without choosing between classes 3 and 4.
                Classe = 34
            ' Plastic diagram with the free edge compressed: the limits are divided by alpha
            ' alone, so alpha = 0.5 gives 18 and 20 epsilon.
            Case e_ParoiStatut.DiagPL_Bord2_Comp
                'Classe 1 à 4
                '"Alpha*fy*c*t 
                Call LongComp_gosub(LongComp, alpha, bc, c, bt)
                Dim EPSIONALPHA As Single = epsilon / alpha
                Dim dieses As String = "\symbol e /\symbol a"
                Dim c9t, c3t As Single
                Dim c9tAl, c3tAl As String
                c9t = 9 * EPSIONALPHA : c9tAl = "9" & dieses
                c3t = 10 * EPSIONALPHA : c3tAl = "10" & dieses
                If c / t <= c9t Then Classe = 1 : wClasse = c_t & " < " & c9tAl _
                Else If c / t <= c3t Then Classe = 2 : wClasse = c_t & " < " & c3tAl _
                Else Classe = 34 : wClasse = c_t & " > " & c3tAl
            ' Elastic diagram and any other status: stresses are negated so compression is
            ' positive and ordered so SSup is the larger; Swapped is true when the free edge is
            ' the more compressed.
            Case Else
                'Classe 3 ou 4
                'SIGSUP/SIGINF = (1-alpha)/(alpha-1)
                Dim SSup As Single = -sigENC
                Dim wSsup As String = "\symbol s" & RTFindice("enc")
                Dim SInf As Single = -sigLIB
                Dim wSinf As String = "\symbol s" & RTFindice("ext")
                If SInf > SSup Then
                    Swap(SSup, SInf) : Swap(wSsup, wSinf) : Swapped = True
                End If
                alpha = SSup / (SSup - SInf)
                ksi = SInf / SSup
                wksi = wSinf & "/" & wSsup
                'calcul de Psi et Z selon les cas (comp, tendu ou flexion)
                If ksi > 0 Then GoTo Comprimee

                '0>psi>=-1 Comprimé à la lib
                If Swapped Then
                    kSIGMA = 0.57 - 0.21 * ksi + 0.07 * ksi * ksi
                    wKSIGMA = "0.57-0.21\symbol Y+0.07\symbol Y²"
                ElseIf 0 < ksi Then
                    'comprimé côté tendu 
                    kSIGMA = 0.578 / (ksi + 0.34)
                    wKSIGMA = "0.578/(\symbol Y+0.34)"
                Else
                    'psi=-1
                    kSIGMA = 1.7 - 5 * ksi + 17.1 * ksi * ksi
                    wKSIGMA = "1.7-5\symbol Y+17.1\symbol Y²"
                End If
                bc = c * alpha : bt = c * (1 - alpha)
                Dim c9t_dep As Single
                ' Class-3 limit 21 epsilon sqrt(k_sigma): with k_sigma 23.8 it is 21 * 4.88 =
                ' 102.4 epsilon, and only class 3 or 4 comes out of this branch.
                c9t_dep = 21 * epsilon * Math.Sqrt(kSIGMA)
                wClasse = "21\symbol e\symbol Ök\sub \symbol s\nosupersub "
                If c / t <= c9t_dep Then Classe = 3 : wClasse = " < " & wClasse _
                Else Classe = 4 : wClasse = " > " & wClasse
                wClasse = c_t & wClasse & "=" & Math.Round(c9t_dep, 2)
                If Classe = 4 Then
                    LAMBDAp = c / t / 28.4 / epsilon / Math.Sqrt(kSIGMA)
                    wLAMBDAp = "c/t /(28.4\symbol e \symbol Ök\sub \symbol s\nosupersub )"
                    RO = (LAMBDAp - 0.188) / LAMBDAp / LAMBDAp
                    Dim dieses As String = "\symbol l" & RTFindice("p")
                    wRO = "(" & dieses & " -0.188)/" & dieses & "²"
                    If RO > 1 Then RO = 1 : wRO = "max(" & wRO & ";1)"
                    bt = c * (1 - alpha)
                    ' The effective part of the compressed zone is rho * c / (1 - ksi). When the
                    ' free edge is the more compressed, BeffENC adds the tension width bt to it;
                    ' otherwise BeffENC is that part alone and BeffLIB is bt.
                    beff_z = RO * c / (1 - ksi)
                    If Swapped Then BeffENC = bt + beff_z Else BeffENC = beff_z : BeffLIB = bt
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Same alpha rule as the plastic branch of EC3_ParoiIntérieure, also setting bc and bt.
    ''' Example: LongComp = -0.4 gives 0.4, and LongComp = 0.2 with c = 0.12 gives 1.67, clamped to
    ''' 1.
    ''' </summary>
    Private Sub LongComp_gosub(ByRef LongComp As Single, ByRef alpha As Single, ByRef bc As Single, ByRef c As Single, ByRef bt As Single)
        Select Case LongComp
            Case 0
                alpha = 1
            Case Is < 0
                alpha = -LongComp
            Case Else
                alpha = LongComp / c
        End Select
        Select Case alpha
            Case Is < 0
                alpha = 0
            Case Is > 1
                alpha = 1
        End Select

        bc = c * alpha : bt = c * (1 - alpha)
    End Sub

    ''' <summary>
    ''' Effective width of an outstand from its fixed-edge and free-edge stresses, negative meaning
    ''' compression.
    ''' </summary>
    Sub EC3_4_Console_Beff(ByRef c As Single, _
                            ByRef t As Single, _
                            ByRef fy As Single, _
                            ByRef sigmaENC As Single, ByRef sigmaLIB As Single, _
                            ByRef BeffENC As Single, _
                            Optional ByRef BeffLIB As Single = 0)

        BeffLIB = 0
        BeffENC = c
        ' With no compressed edge the whole width stays effective from the fixed edge.
        If Math.Sign(sigmaENC) >= 0 And Math.Sign(sigmaLIB) >= 0 Then
            Exit Sub
        End If
        Dim NEDENC, NEDLIB As Single
        Dim Beff As Single
        Dim psi As Single
        Dim epsilon As Single
        Dim NoSWAP As Boolean
        Dim kSIGMA As Single
        Dim LAMBDAp As Single
        Dim RO As Single

        NEDENC = -sigmaENC : NEDLIB = -sigmaLIB
        ' NoSWAP is true when the fixed edge is at least as compressed as the free edge.
        If NEDLIB > NEDENC Then
            Swap(NEDENC, NEDLIB)
        Else
            NoSWAP = True
        End If


        If NEDENC <= 0 Then Exit Sub
        psi = NEDLIB / NEDENC
        If psi < -3 Then Exit Sub
        'calcul de Z
        epsilon = EC3_Epsilon(fy)
        ' k_sigma and rho are computed when both edges are compressed or the fixed edge is the
        ' more compressed, but BeffENC shrinks to rho * c only when both edges are compressed. A
        ' free edge more compressed than a non-compressed fixed edge sets both widths to 0.
        If sigmaENC < 0 And sigmaLIB < 0 Or NoSWAP Then

            kSIGMA = 0.57 - 0.21 * psi + 0.07 * psi * psi
            LAMBDAp = c / t / 28.4 / epsilon / Math.Sqrt(kSIGMA)
            RO = mini((LAMBDAp - 0.188) / LAMBDAp / LAMBDAp, 1)
            If sigmaENC < 0 And sigmaLIB < 0 Then
                Beff = RO * c
                BeffENC = Beff
            End If

        Else '-1<psi<0 Tendu côté lib 
            BeffLIB = 0
            BeffENC = 0

        End If
    End Sub

    ''' <summary>
    ''' contraintes pour les tolérances epaisseur/dimension y compris tolérances
    ''' donne la contrainte d'ecoulement ou de 0.2%
    ''' </summary>
    ''' <param name="numat"></param>
    ''' <param name="t"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EC3_FyT(ByRef numat As Short, _
                            Optional ByRef t As Single = 0) As Single
        ' A material number outside 1..NBMATER returns 23955, the value the loader makes from 235.
        ' Otherwise the nominal fy is the start, each step with tmin below t replaces it, and the
        ' first step with t <= tmin stops the scan. With steps (0.016, 23955) and (0.040, 22936),
        ' t = 0.010 keeps the nominal value, t = 0.020 gives 23955 and t = 0.050 gives 22936.
        If numat < 1 Or numat > NBMATER Then EC3_FyT = 23955 : Exit Function
        EC3_FyT = Materiau(numat).fy
        Dim i As Short

        For i = 1 To NbAcierEC3(numat)
            With AciersEC3(numat, i)
                If t <= .tmin Then Exit For
                EC3_FyT = .fy
            End With
        Next
    End Function
    '-----------------------------------------------------------------------------------------------
    Public Sub EC3_Load_EN10025()
        Dim fic As String
        Dim nf As String
        ' Reads the thickness-dependent yield table from the file that FichierDossiers locates.
        ' Mat_raz is applied to the step counts before the existence check; a missing file is
        ' reported through affmsg and nothing is read.
        nf = "EC3_EN10025.MLX"
        fic = FichierDossiers(nf, True, True, True)
        Call Mat_raz(NbAcierEC3)
        If Not FichierExiste(fic) Then
            Call affmsg(-1, nf)
            Exit Sub
        End If
        Dim acier(50) As String
        Dim Aciers(10) As t_acierEC3
        Dim myfic As Short
        Dim w As String
        Dim NbAcier As Short
        Dim nuAcier As Short
        Dim numat As Short
        Dim Index As String
        Dim Pos As Short
        Dim vmax As Short

        ' FreeFile supplies an unused file number; the Finally block closes it even when parsing
        ' throws.
        myfic = FreeFile()

        FileOpen(myfic, fic, OpenMode.Input)
        Try
        While Not EOF(myfic)
            w = LineInput(myfic)
            ' Each line is uppercased, passed through NoBlanc and trimmed before it is parsed.
            w = Trim(NoBlanc(UCase(w)))
            '
            'commentaire libre
            Index = "'"
            ' Lines that StrLeft matches with the quote mark are comments and are skipped, as are
            ' empty lines.
            If StrLeft(w, Index, False) Then GoTo pr_suivant
            '
            'blanc ou commentaire
            If w = "" Then GoTo pr_suivant
            Index = " "
            ' Tokens are split on spaces into acier, with vmax counting them: acier(1) is a
            ' material name or pattern, and (vmax - 1)/2 thickness-strength pairs follow. Example:
            ' "S235 16 235 40 225" gives two steps, (0.016, 23955) and (0.040, 22936).
            Call DecompString(w, Index, 50, acier, vmax, False)
            Index = acier(1)
            '
            If vmax > 1 Then
                NbAcier = (vmax - 1) / 2
                Pos = 2
                For nuAcier = 1 To NbAcier
                    With Aciers(nuAcier)
                        ' Thickness is divided by 1000 and strength in N/mm2 taken to the internal
                        ' unit. A row with the values 16 and 235 gives tmin 0.016 and fy 23955.
                        .tmin = Val(acier(Pos)) / 1000
                        .fy = Val(acier(Pos + 1)) / 9.81 * 1000
                    End With
                    Pos = Pos + 2
                Next
            End If
            '
            If InStr(Index, "*") Or InStr(Index, "?") Or InStr(Index, "#") Then
                'joker
                For numat = 1 To NBMATER
                    ' A name containing *, ? or # is a pattern that CompJoker matches against
                    ' every material, so one line can fill many materials; any other name must
                    ' equal NomMateriau exactly.
                    If CompJoker(Index, NomMateriau(numat)) Then _
                                Call sav_gosub(numat, NbAcier, nuAcier, Aciers)
                Next numat
            Else
                'nonjoker
                For numat = 1 To NBMATER
                    If Index = NomMateriau(numat) Then _
                                Call sav_gosub(numat, NbAcier, nuAcier, Aciers)
                Next numat
            End If
pr_suivant:
        End While
        Finally
        FileClose(myfic)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the parsed steps into the shared arrays for one material and sets its count. Steps
    ''' beyond the new count that were left by an earlier line stay in the array but fall outside
    ''' EC3_FyT's loop.
    ''' </summary>
    Private Sub sav_gosub(ByRef numat As Short, ByRef NbAcier As Short, _
                    ByRef nuAcier As Short, _
                    ByRef Aciers As t_acierEC3())
        NbAcierEC3(numat) = NbAcier
        For nuAcier = 1 To NbAcier
            With AciersEC3(numat, nuAcier)
                .tmin = Aciers(nuAcier).tmin
                .fy = Aciers(nuAcier).fy
            End With
        Next
    End Sub

    ''' <summary>
    ''' Opens the table file through consultfic and reloads the table only if the file's
    ''' modification time changed meanwhile, so edits made there apply at once.
    ''' </summary>
    Public Sub EC3_ConsulterFichierEN10025()
        Dim t As Date
        Dim fic As String
        Dim nf As String
        nf = "EC3_EN10025.MLX"
        fic = FichierDossiers(nf, True, True, True)
        t = FileDateTime(fic)
        Call consultfic(fic)
        If t <> FileDateTime(fic) Then Call EC3_Load_EN10025()
    End Sub

    ''' <summary>
    ''' Answers a named EC3 property of a profile, putting numbers in v and text in t; it returns
    ''' True for a known key and False otherwise. The value -2147484.0F, also set by cw_gosub and
    ''' cf_gosub, is used as the no-value marker.
    ''' </summary>
    Public Function ValPropPrfEC3(ByRef k As String, ByRef pro As Tprof, ByRef car As Tcar, ByVal numat As Short, _
            ByRef v As Single, ByRef t As String) As Boolean

        Dim epsilon As Single
        Dim fy As Single
        Dim i As Short
        Dim s1 As String
        Dim ok As Boolean

        Dim VarNxClass, Var1Nx_ClassF, Var2Nx_ClassW As Short
        Dim VarMyClass, Var1My_ClassF, Var2My_ClassW As Short
        Dim VarMzClass, Var1Mz_ClassF, Var2Nz_ClassW As Short
        Dim Var3Mz_ClassF As Short
        Dim c As Single
        Dim ep As Single
        Dim i1 As Short, i2 As Short
        Dim WyNom As String = ""

        Dim Nrd As Single, MrdY As Single, WyRd As Single
        Dim Nrd0 As Single, MrdY0 As Single, WyRd0 As Single
        Dim d As Single

        ' i2 carries the section type to the gosubs, which compare it with the e_SectionForm
        ' values.
        ValPropPrfEC3 = True : i2 = pro.typ

        Select Case k
            Case "VZ.RD"
                Call fyw_gosub(pro, numat, ep, v)
                ' Shear resistance Av * fyw / sqrt(3) / gamma_M0, with fyw taken from the
                ' thickness rule in fyw_gosub.
                c = v : v = (GetAvz(pro, car) * c / Math.Sqrt(3)) / gamma_M0

            Case "VY.RD"
                Call fyw_gosub(pro, numat, ep, v)
                c = v : v = (GetAvy(pro, car) * c / Math.Sqrt(3)) / gamma_M0

            Case "AVZ"
                v = GetAvz(pro, car)
            Case "AVY"
                v = GetAvy(pro, car)

            Case "FYW"
                Call fyw_gosub(pro, numat, ep, v)
                ' Divided by 1000, so 23955 becomes 23.955.
                v = v / 1000

            Case "FYF"
                Call fyf_gosub(pro, numat, ep, v)
                v = v / 1000

            Case "EPSW"
                Call fyw_gosub(pro, numat, ep, v)
                v = EC3_Epsilon(v)

            Case "EPSF"
                Call fyf_gosub(pro, numat, ep, v)
                v = EC3_Epsilon(v)
            Case "TF"
                v = pro.tf
            Case "TW"
                v = pro.tw
            Case "CF"
                Call cf_gosub(pro, numat, ep, v)
            Case "CW"
                Call cw_gosub(pro, numat, ep, v)
            Case "CTF"
                ' The marker from cf_gosub, for a type without a flange rule, is returned as is; a
                ' zero flange thickness also returns the marker.
                Call cf_gosub(pro, numat, ep, v) : If v = -2147484.0F Then Exit Function
                If pro.tf > 0 Then v = v / pro.tf Else v = -2147484.0F : Exit Function
            Case "CTW"
                Call cw_gosub(pro, numat, ep, v) : If v = -2147484.0F Then Exit Function
                If pro.tw > 0 Then v = v / pro.tw Else v = -2147484.0F : Exit Function
                '
            Case "NX_CLASS.PAROI"
                'Classe Nx la plus défavorable 
                '      et défavorable entre aile et âme
                Call Nx_Class_gosub(c, pro, numat, VarNxClass, Var1Nx_ClassF, Var2Nx_ClassW, i2)
                Call Nx_ClassW_gosub(c, pro, numat, Var2Nx_ClassW, i2)
                ' Names the governing part: "aile" when the web class does not exceed the flange
                ' class, "ame" otherwise, so a tie goes to "aile".
                If Var2Nx_ClassW <= Var1Nx_ClassF Then t = "aile" Else t = "ame"
                '
            Case "NX_CLASS"
                Call Nx_Class_gosub(c, pro, numat, VarNxClass, Var1Nx_ClassF, Var2Nx_ClassW, i2)
                v = VarNxClass

            Case "NX_CLASS.W"
                Call Nx_ClassW_gosub(c, pro, numat, Var2Nx_ClassW, i2)
                v = Var2Nx_ClassW

            Case "NX_CLASS.F"
                Call Nx_ClassF_gosub(c, pro, numat, Var1Nx_ClassF, i2)
                v = Var1Nx_ClassF
                '------------------------------------------------------------------------------------------------
            Case "NX_A.EFF"
                Select Case pro.typ
                    Case e_SectionForm.I
                        Call EC3_Nx_CarEff(pro, car, numat, Aeff:=v)
                End Select

            Case "NX_N.RD"
                Select Case pro.typ
                    Case e_SectionForm.I : Call EC3_Nx_CarEff(pro, car, numat, Nrd:=v)
                End Select

            Case "PERTE_NX", "DIFF_NX"
                Select Case pro.typ
                    Case e_SectionForm.I
                        If numat <= 0 Then Exit Function
                        Nrd0 = car.a * Materiau(numat).fy
                        Call EC3_Nx_CarEff(pro, car, numat, Nrd:=Nrd)
                        ' Compared with the gross a * fy, which has no gamma_M0. Example: Nrd0 =
                        ' 1000 and Nrd = 950 give DIFF_NX = -50 and PERTE_NX = 5 percent; a zero
                        ' result becomes the marker.
                        v = Nrd - Nrd0
                        If k = "PERTE_NX" Then v = v / -Nrd0 : v = v * 100
                        If v = 0 Then v = -2147484.0F : Exit Function
                End Select
            Case "GAIN_MY", "DIFF_MY"
                Select Case pro.typ
                    Case e_SectionForm.I
                        If numat <= 0 Then Exit Function
                        ' The reference is the smaller elastic modulus times fy; GAIN_MY gives the
                        ' percent change, so 100 against 114 gives 14.
                        MrdY0 = mini(car.WelYs, car.WelYi) * Materiau(numat).fy
                        Call EC3_My_CarEff(pro, car, numat, Mrd:=MrdY)
                        v = MrdY - MrdY0
                        If k = "GAIN_MY" Then v = v / MrdY0 : v = v * 100
                        If v = 0 Then v = -2147484.0F : Exit Function
                End Select
            Case "NX_HF.EFF"
                Select Case pro.typ
                    Case e_SectionForm.I
                        Call EC3_Nx_CarEff(pro, car, numat, CFeff:=v)
                        ' Rebuilds the full effective flange width from one outstand: without
                        ' reduction CFeff = (b - tw)/2 - |r|, so the result is b.
                        v = 2 * (v + Math.Abs(pro.r)) + pro.tw
                End Select
            Case "NX_HW.EFF"
                Select Case pro.typ
                    Case e_SectionForm.I
                        Call EC3_Nx_CarEff(pro, car, numat, CWeff:=v)
                        ' CWeff is half the effective web width; without reduction this gives the
                        ' web flat width h - 2(tf + |r|).
                        v = v * 2
                End Select
            Case "MY_CLASS"
                ' Var1Nx_ClassF also receives the flange compression class.
                Call My_Class_gosub(c, pro, numat, VarMyClass, Var1Nx_ClassF, Var2My_ClassW, i2)
                v = VarMyClass
            Case "MY_CLASS.W"
                Call My_ClassW_gosub(c, pro, numat, Var2My_ClassW, i2)
                v = Var2My_ClassW
            Case "AME.MY_B.EFFSUP"

            Case "MY_CLASS.PAROI"
                Call Nx_Class_gosub(c, pro, numat, VarNxClass, Var1Nx_ClassF, Var2Nx_ClassW, i2)
                Call My_ClassW_gosub(c, pro, numat, Var2My_ClassW, i2)
                ' Compares the web bending class with the flange compression class, with ties
                ' going to "aile".
                If Var2My_ClassW <= Var1Nx_ClassF Then t = "aile" Else t = "ame"

            Case "MY.RD"
                Call EC3_My_CarEff(pro, car, numat, Mrd:=MrdY)
                v = MrdY

            Case "WY"
                Call EC3_My_CarEff(pro, car, numat, wy:=WyRd)
                v = WyRd

            Case "WY.NOM"
                Call EC3_My_CarEff(pro, car, numat, WyName:=WyNom)
                t = WyNom

            Case "MZ_CLASS"
                ' Mz_Class_gosub returns the overall z class in its fourth argument, here
                ' Var1Mz_ClassF.
                Call Mz_Class_gosub(c, pro, numat, Var1Mz_ClassF, Var3Mz_ClassF, Var2Nx_ClassW, i2)
                v = Var1Mz_ClassF

            Case "MZ_CLASS.F"
                Call Mz_ClassF_gosub(c, pro, numat, Var3Mz_ClassF, i2)
                v = Var3Mz_ClassF

            Case "MY_CLASS.PAROI"
                t = "aile"

            Case Else : ValPropPrfEC3 = False : Exit Function
        End Select

    End Function

    ''' <summary>
    ''' Web class in bending about y by section type: tubes use h as diameter and tw as wall, angles
    ''' use the angle rule, and I, K and C use the internal bending rule on h - 2(tf + |r|). Other
    ''' types return 0, and c receives the width used.
    ''' </summary>
    Private Sub My_ClassW_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                                ByRef My_ClassW As Short, ByRef typ As Short)
        My_ClassW = 0
        Select Case typ
            Case e_SectionForm.O
                My_ClassW = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                My_ClassW = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.C
                c = pro.h - 2 * (pro.tf + Math.Abs(pro.r))
                My_ClassW = EC3_Classe_ParoiInt_Fléchie(c, pro.tw, numat)
        End Select
    End Sub

    ''' <summary>
    ''' Same type dispatch as the bending version, but the I, K and C webs are classed in uniform
    ''' compression.
    ''' </summary>
    Private Sub Nx_ClassW_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                                ByRef Nx_ClassW As Short, ByRef typ As Short)
        Nx_ClassW = 0
        Select Case typ
            Case e_SectionForm.O
                Nx_ClassW = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                Nx_ClassW = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.C
                c = pro.h - 2 * (pro.tf + Math.Abs(pro.r))
                Nx_ClassW = EC3_Classe_ParoiInt_COMP(c, pro.tw, numat)
        End Select
    End Sub

    Private Sub Nx_ClassF_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                                ByRef Nx_ClassF As Short, ByRef typ As Short)
        Nx_ClassF = 0
        Select Case typ
            Case e_SectionForm.O
                Nx_ClassF = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                Nx_ClassF = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.T
                c = (pro.b - pro.tw) / 2 - Math.Abs(pro.r)
                Nx_ClassF = EC3_Classe_Console_COMP(c, pro.tf, numat)
            Case e_SectionForm.C
                c = pro.b - pro.tw - Math.Abs(pro.r)
                Nx_ClassF = EC3_Classe_Console_COMP(c, pro.tf, numat)
            Case e_SectionForm.K
                c = pro.b - 2 * (pro.tw + Math.Abs(pro.r))
                Nx_ClassF = EC3_Classe_ParoiInt_COMP(c, pro.tf, numat)
        End Select
    End Sub

    ''' <summary>
    ''' For I, K and C the class is the worse of flange compression and web bending, and both part
    ''' classes are returned as well.
    ''' </summary>
    Private Sub My_Class_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                              ByRef My_Class As Short, _
                              ByRef Nx_ClassF As Short, _
                              ByRef My_ClassW As Short, ByRef typ As Short)
        My_Class = 0
        Select Case typ
            Case e_SectionForm.O
                My_Class = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                My_Class = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.C
                Call Nx_ClassF_gosub(c, pro, numat, Nx_ClassF, typ)
                Call My_ClassW_gosub(c, pro, numat, My_ClassW, typ)
                My_Class = maxi(Nx_ClassF, My_ClassW)
        End Select
    End Sub


    Private Sub Mz_Class_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                                ByRef Mz_Class As Short, _
                                ByRef Mz_ClassF As Short, _
                                ByRef Nx_ClassW As Short, ByRef typ As Short)
        Mz_Class = 0
        Select Case typ
            Case e_SectionForm.O
                Mz_Class = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                Mz_Class = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.C
                Call Mz_ClassF_gosub(c, pro, numat, Mz_ClassF, typ)
                Mz_Class = Mz_ClassF
            Case e_SectionForm.K
                Call Mz_ClassF_gosub(c, pro, numat, Mz_ClassF, typ)
                Call Nx_ClassW_gosub(c, pro, numat, Nx_ClassW, typ)
                Mz_Class = maxi(Mz_ClassF, Nx_ClassW)
        End Select
    End Sub

    ''' <summary>
    ''' For I, K and C the class is the worse of flange and web in compression, and both part
    ''' classes are returned.
    ''' </summary>
    Private Sub Nx_Class_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                              ByRef Nx_Class As Short, _
                              ByRef Nx_ClassF As Short, _
                              ByRef Nx_ClassW As Short, ByRef typ As Short)
        Nx_Class = 0
        Select Case typ
            Case e_SectionForm.O
                Nx_Class = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                Nx_Class = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.C
                Call Nx_ClassF_gosub(c, pro, numat, Nx_ClassF, typ)
                Call Nx_ClassW_gosub(c, pro, numat, Nx_ClassW, typ)
                Nx_Class = maxi(Nx_ClassF, Nx_ClassW)
        End Select
    End Sub

    Private Sub Mz_ClassF_gosub(ByRef c As Single, ByRef pro As Tprof, ByRef numat As Short, _
                                ByRef Mz_ClassF As Short, ByRef typ As Short)
        Mz_ClassF = 0
        Select Case typ
            Case e_SectionForm.O
                Mz_ClassF = EC3_Classe_TubeCirc(pro.h, pro.tw, numat)
            Case e_SectionForm.L
                Mz_ClassF = EC3_Classe_CornièreSimple(pro, numat)
            Case e_SectionForm.I
                c = (pro.b - pro.tw) / 2 - Math.Abs(pro.r)
                Mz_ClassF = EC3_Classe_Console_COMP(c, pro.tf, numat)
            Case e_SectionForm.K
                c = pro.b - 2 * (pro.tw + Math.Abs(pro.r))
                Mz_ClassF = EC3_Classe_ParoiInt_Fléchie(c, pro.tf, numat)
            Case e_SectionForm.C

        End Select
    End Sub


    ''' <summary>
    ''' Web flat width: two flanges and radii are removed for I, K, U and C, one for T and L, and
    ''' other types keep the marker.
    ''' </summary>
    Private Sub cw_gosub(ByRef pro As Tprof, ByRef numat As Short, _
                    ByRef ep As Single, ByRef v As Single)
        v = -2147484.0F
        Select Case pro.typ
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.U, e_SectionForm.C
                v = pro.h - 2 * (pro.tf + Math.Abs(pro.r))
            Case e_SectionForm.T, e_SectionForm.L
                v = pro.h - (pro.tf + Math.Abs(pro.r))
        End Select
    End Sub


    ''' <summary>
    ''' Flange flat width; for K a negative r uses b - 2(tw + |r|), and any other r uses b - 2
    ''' max(tw, r).
    ''' </summary>
    Private Sub cf_gosub(ByRef pro As Tprof, ByRef numat As Short, _
                    ByRef ep As Single, ByRef v As Single)
        v = -2147484.0F
        Select Case pro.typ
            Case e_SectionForm.I, e_SectionForm.T, e_SectionForm.U
                v = (pro.b - pro.tw) / 2 - Math.Abs(pro.r)
            Case e_SectionForm.C
                v = pro.b - pro.tw - Math.Abs(pro.r)
            Case e_SectionForm.K
                If pro.r < 0 Then
                    v = pro.b - 2 * (pro.tw + Math.Abs(pro.r))
                Else
                    v = pro.b - 2 * maxi(pro.tw, pro.r)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' A positive r takes the nominal fy. Otherwise EC3_FyT is read at tf for I, K and T and at
    ''' min(tw, b) for R, and other types pass ep as it came, which is 0 from ValPropPrfEC3.
    ''' </summary>
    Private Sub fyf_gosub(ByRef pro As Tprof, ByRef numat As Short, _
                    ByRef ep As Single, ByRef v As Single)
        If pro.r > 0 Then
            v = Materiau(numat).fy
        Else
            Select Case pro.typ
                Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.T
                    ep = pro.tf
                Case e_SectionForm.R
                    ep = mini(pro.tw, pro.b)
            End Select
            v = EC3_FyT(numat, ep)
        End If
    End Sub


    ''' <summary>
    ''' Same rule as fyf_gosub but at tw for I, K and T.
    ''' </summary>
    Private Sub fyw_gosub(ByRef pro As Tprof, ByRef numat As Short, _
                    ByRef ep As Single, ByRef v As Single)
        If pro.r > 0 Then
            v = Materiau(numat).fy
        Else
            Select Case pro.typ
                Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.T
                    ep = pro.tw
                Case e_SectionForm.R
                    ep = mini(pro.tw, pro.b)
            End Select
            v = EC3_FyT(numat, ep)
        End If
    End Sub

    ''' <summary>
    ''' Settings of the EC3 tools, a material number and a flag, written by EC3outils_Wcfg and read
    ''' back by EC3_LoadCfg.
    ''' </summary>
    Public EC3outils_numat As Short
    Public EC3outils_EN10025 As Boolean

    Public Sub EC3outils_Wcfg()

        wcfgInt(Prog, "EC3.OUTILS_MAT", EC3outils_numat)
        wcfgInt(Prog, "EC3.OUTILS_EN10025", EC3outils_EN10025)

    End Sub

    Sub EC3_LoadCfg()
        ' The partial factors are set to these constants on every load and are not read from the
        ' configuration.
        gamma_M0 = 1
        gamma_M1 = 1
        gamma_M2 = 1.25
        gamma_M5 = 1
        '
        EC3outils_numat = GCfgInt(Prog, "EC3.OUTILS_MAT", nuMatAcier)
        EC3outils_EN10025 = GCfgInt(Prog, "EC3.OUTILS_EN10025", False)
    End Sub

    ''' <summary>
    ''' Block-shear check record: net areas Ant and Anv with their formula texts, resistance Veff
    ''' with three text lines (symbolic, numeric and term values), applied force VMax, ratio txtrv,
    ''' material and eccentricity flag.
    ''' </summary>
    Public Structure tEC3_VerifBloc
        Public nom As String
        Public Ant As Single
        Public AntF1 As String
        Public AntF2 As String
        Public Anv As Single
        Public AnvF1 As String
        Public AnvF2 As String
        Public Veff As Single
        Public VefF1 As String
        Public VefF2 As String
        Public VefF3 As String
        Public VMax As Single
        Public txtrv As Single
        Public numat As Short
        Public Excentré As Boolean
    End Structure

    ''' <summary>
    ''' Veff = WCoef * fu * Ant / gamma_M2 + fy / sqrt(3) * Anv / gamma_M0. Example: fu = 36000, Ant
    ''' = 0.0005, fy = 23955 and Anv = 0.001 give 14.4 + 13.83 = 28.23, so VMax = 20 gives txtrv =
    ''' 0.71.
    ''' </summary>
    Sub EC3_BlocCis_Vérifier(ByRef bloc As tEC3_VerifBloc)
        With bloc
            Dim fy As Single
            Dim fu As Single
            With Materiau(.numat)
                fy = .fy
                fu = .fu
            End With
            Dim WCoef As Single
            Dim Vef_Anv, Vef_Ant As Single
            ' An eccentric block halves only the tension term, and both text lines get a "0.5*"
            ' prefix.
            If .Excentré Then
                .VefF1 = "0.5*" : .VefF2 = .VefF1
                WCoef = 0.5
            Else
                .VefF1 = "" : .VefF2 = "" : WCoef = 1
            End If
            .VefF1 = .VefF1 & "fu*Ant/\symbol g\sub M2 \nosupersub +(fy/\symbol Ö3)*Anv/\symbol g\sub M0 \nosupersub "
            .VefF2 = .VefF2 & valPRS(fu) & "*" & valSEC(.Ant) & "/" & ChgComma(gamma_M2) & "+" _
                    & "(" & valPRS(fy) & "/\symbol Ö3)*" & valSEC(.Anv) & "/" & ChgComma(gamma_M0)

            Vef_Ant = WCoef * fu * .Ant / gamma_M2
            Vef_Anv = fy / Math.Sqrt(3) * .Anv / gamma_M0
            ' VefF3 lists the nonzero terms joined by "+".
            .VefF3 = ""
            If Vef_Ant > 0 Then .VefF3 = valEFP(Vef_Ant, False)
            If Vef_Ant > 0 And Vef_Anv > 0 Then .VefF3 = .VefF3 & "+"
            If Vef_Anv > 0 Then .VefF3 = .VefF3 & valEFP(Vef_Anv, False)
            .Veff = Vef_Ant + Vef_Anv
            .txtrv = 0
            ' The ratio stays 0 when Veff is not positive, and EC3_BlocCis_Editer then skips the
            ' block.
            If .Veff > 0 Then .txtrv = .VMax / .Veff
        End With
    End Sub

    ''' <summary>
    ''' Writes the check as RTF table rows and skips a block whose ratio is not positive. Formula
    ''' rows join their text lines with "\par =" so each appears on its own line.
    ''' </summary>
    Sub EC3_BlocCis_Editer(ByRef bloc As tEC3_VerifBloc, _
                            Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, _
                            Optional ByRef e As Single = 0)
        With bloc
            If .txtrv <= 0 Then Exit Sub
            Call RTFTab_LineTX(rtf, .nom, .txtrv)
            ' The e row appears only for a positive e.
            If e > 0 Then Call RTFTab_LineDIM(rtf, "#-669#", e)
            Call RTFTab_Line(rtf, "#-513#", NomMateriau(.numat))
            Dim w As String
            w = ""
            If .AntF1 > "" Then w = "=" & .AntF1
            If .AntF2 > "" Then w = w & "\par =" & .AntF2
            Call RTFTab_LineSEC(rtf, "#-788# (Ant)", .Ant, w)
            '
            w = ""
            If .AnvF1 > "" Then w = "=" & .AnvF1
            If .AnvF2 > "" Then w = w & "\par =" & .AnvF2
            Call RTFTab_LineSEC(rtf, "#-789# (Anv)", .Anv, w)
            '
            Call RTFTab_LineEFP(rtf, "#-792#", .VMax)
            '
            w = ""
            If .VefF1 > "" Then w = "=" & .VefF1
            If .VefF2 > "" Then w = w & "\par =" & .VefF2
            If .VefF3 > "" Then w = w & "\par =" & .VefF3


            Call RTFTab_LineEFP(rtf, "#-790# (V" & RTFindice("eff,Rd") & ")", .Veff, w)
        End With
    End Sub


End Module
