' Prepares and reads display data for a two-beam assembly drawing. It completes the left and right
' beam sections and plates, computes the drawing's bounding box for the elevation or the projected
' 3D view, loads graphic options from a text file, and turns template codes into formatted beam,
' pivot and reinforcement values. BL07_sections_mmTOm makes the left beam mirror the right one
' unless it is defined separately, then resolves flange reinforcements and plate widths.
' BL07_limstr relies on MaxElev, which passes the assembly point, both beam ends and each flange
' axis through max to grow one shared box. The option loader and BL07_OPTGRA_Load_AffPA read the
' token arrays xac and xai that DecompLineInput fills for each line.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Module BL07_Module_EncPouPou

    ''' <summary>
    ''' Set from a NOTA.D_BOU option line, read in the order MzSup, Mzinf, nx, which is not the
    ''' declaration order.
    ''' </summary>
    Public BL07_NotasBOU_D_Mzinf As Boolean, BL07_NotasBOU_D_MzSup As Boolean _
    , BL07_NotasBOU_D_nx As Boolean
    ''' <summary>
    ''' Same three flags for the left side, read from a NOTA.G_BOU line in the order MzSup, Mzinf,
    ''' nx.
    ''' </summary>
    Public BL07_NotasBOU_G_Mzinf As Boolean, BL07_NotasBOU_G_MzSup As Boolean _
    , BL07_NotasBOU_G_nx As Boolean
    ''' <summary>
    ''' Set from an ELEV BOU option line, read in the order axes, trous, Cotations.
    ''' </summary>
    Public A07_ElevBou_trous As Short, A07_ElevBou_axes As Short _
    , A07_ElevBou_Cotations As Short

    ''' <summary>
    ''' Completes the beam and plate data before drawing: left-beam defaults, flange reinforcements
    ''' for both beams, then the final thickness and width of each plate.
    ''' </summary>
    Private Sub BL07_sections_mmTOm()
        With a07_BAR
            ' Unless ModePouG is 2, the left beam takes the right beam's section and material.
            If .ModePouG <> 2 Then
                'si poutre gauche non definie on prend la droite
                .PouG.sec = .PouD.sec
                .PouG.numat = .PouD.numat
            End If

            ' The right beam is resolved first. When the left beam mirrors it, only the _ini
            ' inputs are copied across, and the left beam's own BL07_RenfortAile calls then derive
            ' its values from those inputs.
            Call BL07_RenfortAile(.PouD, .PouD.RenAileInf, "D", "INF")
            Call BL07_RenfortAile(.PouD, .PouD.RenAileSup, "D", "SUP")
            If .ModePouG <> 2 Then
                .PouG.RenAileInf.typ = .PouD.RenAileInf.typ
                .PouG.RenAileInf.b_ini = .PouD.RenAileInf.b_ini
                .PouG.RenAileInf.e_ini = .PouD.RenAileInf.e_ini
                .PouG.RenAileInf.L_ini = .PouD.RenAileInf.L_ini
                .PouG.RenAileInf.numat_ini = .PouD.RenAileInf.numat_ini

                .PouG.RenAileSup.typ = .PouD.RenAileSup.typ
                .PouG.RenAileSup.b_ini = .PouD.RenAileSup.b_ini
                .PouG.RenAileSup.e_ini = .PouD.RenAileSup.e_ini
                .PouG.RenAileSup.L_ini = .PouD.RenAileSup.L_ini
                .PouG.RenAileSup.numat_ini = .PouD.RenAileSup.numat_ini
            End If


            Call BL07_RenfortAile(.PouG, .PouG.RenAileInf, "G", "INF")
            Call BL07_RenfortAile(.PouG, .PouG.RenAileSup, "G", "SUP")
            ' Right plate width: 0 and -2147484 both fall back on the right profile width. Any
            ' other negative value widens the profile on both sides. For example, profile b 200
            ' and b_ini -10 give b = 200 + 20 = 220. A positive value is used as given.
            With a07_VAL.PLaD
                .e = .e_ini
                Select Case .b_ini
                    Case 0, -2147484
                        .b = a07_BAR.PouD.sec.pro.b
                    Case Is < 0
                        .b = a07_BAR.PouD.sec.pro.b - 2 * .b_ini
                    Case Else
                        .b = .b_ini
                End Select
            End With
            ' Left plate width: any non-positive b_ini uses the left profile width, so a negative
            ' value does not widen this plate as it does on the right.
            With a07_VAL.PLaG
                .e = .e_ini
                Select Case .b_ini
                    Case Is <= 0, -2147484
                        .b = a07_BAR.PouG.sec.pro.b
                    Case Else
                        .b = .b_ini
                End Select
            End With
        End With
    End Sub

    ''' <summary>
    ''' Returns the drawing extents in the four ByRef bounds according to OA.ModeDessin. Only modes
    ''' 0 and 1 have a branch.
    ''' </summary>
    Public Sub BL07_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        'autrefois (vb6) limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef mindim2 As Single, ByRef minDim3 As Single, ByRef minDim4 As Single)
        Call pATT()

        Select Case OA.ModeDessin
            Case Is = 0

                Dim p2 As point2D, ini As Boolean, nuAILE As Short
                Dim X2max As Single, X2min As Single, Y2max As Single, Y2min As Single
                'call_order:=1
                Call MaxElev(p2, ini, Xmax, Xmin, Ymax, Ymin, nuAILE, X2max, X2min, Y2max, Y2min)

                ' s0 is half the plate width and h0 is half the plate length. Both are used to
                ' make room for the separate plate view.
                Dim s0 As Single
                s0 = a07_VAL.PLaD.b / 2
                Dim h0 As Single
                h0 = a07_VAL.PLaD.lng / 2
                Dim x0 As Single, p0 As point2D
                Dim x1 As Single, p1 As point2D
                ' The attachment-point positions are read only when both indices are set;
                ' otherwise x0, x1, p0 and p1 keep their default values. The swap keeps x0 <= x1
                ' with p0 still paired to x0.
                If a07_VAL.PLaD.iPA0 > 0 And a07_VAL.PLaD.iPA1 > 0 Then
                    'Lng01 sur P0
                    With a07_PA(a07_VAL.PLaD.iPA0)
                        x0 = .X : p0 = .p
                        'Lng01 sur P1
                        With a07_PA(a07_VAL.PLaD.iPA1)
                            x1 = .X : p1 = .p

                            If x0 > x1 Then Call SWAP(x0, x1) : Call SWAP_P2D(p0, p1)
                        End With
                    End With
                End If
                ' Positions ±2 place the plate view along the beam axis and push Ymax up or Ymin
                ' down by the full plate length. Positions ±1 place it to the right or left and
                ' push Xmax or Xmin.
                Select Case OA.VPLA_Pos
                    Case 2
                        '1 décalage amont
                        Dim p As point2D = Point_axelocal_2pt(p1, p0, -(OA.VPLA_Dis - x0), 0)
                        Ymax = p.y + h0 * 2
                        A07_YVuePlat = p.y : A07_XVuePlat = p.x
                    Case -2
                        'décalage aval
                        Dim p As point2D = Point_axelocal_2pt(p0, p1, -OA.VPLA_Dis - x1, 0)
                        A07_YVuePlat = p.y : A07_XVuePlat = p.x
                        Ymin = p.y - h0 * 2
                    ' Example: Xmax 500, VPLA_Dis 100 and plate width 200 give s0 = 100. The plate
                    ' view centre goes at 700 and Xmax ends at 800, so the whole plate width fits.
                    Case 1
                        Xmax = Xmax + (OA.VPLA_Dis + s0)
                        A07_XVuePlat = Xmax
                        Xmax = Xmax + s0
                        Dim p As point2D = Point_axelocal_2pt(p1, p0, x1, 0)
                        A07_YVuePlat = p.y

                    Case -1
                        Xmin = Xmin - (OA.VPLA_Dis + s0)
                        A07_XVuePlat = Xmin
                        Xmin = Xmin - s0
                        Dim p As point2D = Point_axelocal_2pt(p1, p0, x1, 0)
                        A07_YVuePlat = p.y
                End Select
                ' Margins are added only in elevation mode; mode 1 returns the projected box
                ' without them.
                Xmax = Xmax + OA.MargeD
                Xmin -= OA.MargeG
                Ymax = Ymax + OA.MargeS
                Ymin -= OA.MargeI

            ' Mode 1 encloses the elevation in a 3D box and projects it to get the 2D extents.
            Case Is = 1
                Dim p2 As point2D, ini As Boolean, nuAILE As Short
                Dim X2max As Single, X2min As Single, Y2max As Single, Y2min As Single
                'call_order:=1
                Call MaxElev(p2, ini, Xmax, Xmin, Ymax, Ymin, nuAILE, X2max, X2min, Y2max, Y2min)

                ' The box is centred on the elevation extents and enlarged by 20%. For example,
                ' X2min 0 and X2max 1000 give xg 500 and xp 600, so x runs from -100 to 1100.
                Dim xg As Single = (X2max + X2min) / 2
                Dim xp As Single = (X2max - X2min) / 2 * 1.2
                Dim yg As Single = (Y2max + Y2min) / 2
                Dim yp As Single = (Y2max - Y2min) / 2 * 1.2
                Dim h0 As Single, x, y, z As Short
                ' The depth of the box is 1.2 times the wider of the two profile widths, on each
                ' side of the elevation plane.
                h0 = maxi(a07_BAR.PouD.sec.pro.b, a07_BAR.PouG.sec.pro.b) * 1.2
                ' Resetting ini discards the box from MaxElev. The result is rebuilt only from the
                ' eight projected corners, where x, y and z each take -1 or 1.
                ini = False
                For x = -1 To 1 Step 2
                    For y = -1 To 1 Step 2
                        For z = -1 To 1 Step 2
                            Dim p3 As New point3d
                            p3 = XYZ_Point3D(xg + xp * x, yg + yp * y, h0 * z)
                            p2 = G3D_Point3DtoPoint2D(p3)
                            max(p2, ini, Xmax, Xmin, Ymax, Ymin)
                        Next



                    Next

                Next

        End Select

    End Sub

    ''' <summary>
    ''' ini is reset here, so bounds passed in are overwritten. The X2/Y2 copies keep the elevation
    ''' box available while BL07_limstr goes on changing Xmax, Xmin, Ymax and Ymin.
    ''' </summary>
    Private Sub MaxElev(ByRef p2 As point2D, ByRef ini As Boolean, ByRef Xmax As Single, ByRef Xmin As Single, ByRef Ymax As Single, ByRef Ymin As Single, ByRef nuAILE As Short, ByRef X2max As Single, ByRef X2min As Single, ByRef Y2max As Single, ByRef Y2min As Single)
        'Cette procedure ajuste chacunes des coordonnees Xmax,Xmin,Ymax,Ymin
        'dans le sens qu'elles sont augmentees/diminuees de maniere à inclure au moins un point
        'du dessin caracterise par les coordonees (X,Y): le point d'encombrmeent maximal
        'conditionné à respecter le max de la precision du niveau (nbdec)associé à la vue.
        'En effet, le point maximal n'est pas necessairement a plus grande distance du point d'origine 
        'de la vue.

        'Les coordonnees maximale doivent inclure egalement le point d'origine de la vue

        '    call_order:=1

        Dim pou As New BL07_Module_EncPouPou.t07_Poutre(0)
        ini = False
        'Encombrement de l'elevation des deux poutres, pou et passée en variable
        'ici ce sont les parametres transmises
        p2 = xy2p(xass, yass)
        max(p2, ini, Xmax, Xmin, Ymax, Ymin)
        ' The same temporary pou is refilled with setFrom for the right beam, then the left beam.
        ' Each copy is passed to MaxElev_Pou.
        With pou
            Call .setFrom(a07_BAR.PouD)
            Call MaxElev_Pou(pou, p2, ini, Xmax, Xmin, Ymax, Ymin, nuAILE)
            Call .setFrom(a07_BAR.PouG)
            Call MaxElev_Pou(pou, p2, ini, Xmax, Xmin, Ymax, Ymin, nuAILE)
        End With

        'Encombrement resultant
        X2min = Xmin
        Y2min = Ymin
        X2max = Xmax
        Y2max = Ymax
    End Sub

    ''' <summary>
    ''' Adds the beam end point and the start and end of each flange axis to the shared box. nuAILE
    ''' is the caller's variable and is left at NbAile + 1 on return.
    ''' </summary>
    Private Sub MaxElev_Pou(ByRef pou As t07_Poutre, ByRef p2 As point2D _
                            , ByRef ini As Boolean, ByRef Xmax As Single, ByRef Xmin As Single, ByRef Ymax As Single _
                            , ByRef Ymin As Single, ByRef nuAILE As Short)

        p2 = xy2p(pou.FinX, pou.FinY)
        max(p2, ini, Xmax, Xmin, Ymax, Ymin)

        For nuAILE = 1 To pou.NbAile
            p2 = pou.Aile(nuAILE).Laxe.Deb
            max(p2, ini, Xmax, Xmin, Ymax, Ymin)
            p2 = pou.Aile(nuAILE).Laxe.fin
            max(p2, ini, Xmax, Xmin, Ymax, Ymin)
        Next

    End Sub
    ''' <summary>
    ''' The first point sets all four bounds to its own coordinates and turns ini on. Later points
    ''' hand each coordinate to maxmin together with its pair of bounds.
    ''' </summary>
    Private Sub max(ByRef p2 As point2D, ByRef ini As Boolean, ByRef Xmax As Single _
                        , ByRef Xmin As Single, ByRef Ymax As Single, ByRef Ymin As Single)


        If Not ini Then
            Xmin = p2.x : Xmax = p2.x
            Ymin = p2.y : Ymax = p2.y
            ini = True
        Else
            Call maxmin(p2.x, Xmax, Xmin, True)
            Call maxmin(p2.y, Ymax, Ymin, True)
        End If
    End Sub

    ''' <summary>
    ''' Fills one attachment-point display record from the current line. The category is in xac(3)
    ''' and the values start at xai(4). An unknown category leaves the record unchanged. Slot 0
    ''' serves ELEV, 1 serves PLAT and 2 serves PERS.
    ''' </summary>
    Private Sub BL07_OPTGRA_Load_AffPA(ByRef affPA As t07_AffPA)
        Select Case xac(3)
            Case "PLANS"
                affPA.PlanJ = xai(4)
                affPA.PlanG = xai(5)
                affPA.PlanD = xai(6)
                affPA.Used = xai(7)
            Case "LIGNES"
                affPA.Aile = xai(4)
                affPA.AxeAile = xai(5)
                affPA.AxePou = xai(6)
                affPA.pla = xai(7)
                affPA.pou = xai(8)
                affPA.bou = xai(9)
                affPA.Epure = xai(10)

            Case "TXT"
                affPA.nu = xai(4)
                affPA.xg = xai(5)
                affPA.yg = xai(6)
                affPA.xl = xai(7)
                affPA.nuAILE = xai(8)
                affPA.dimAILE = xai(9)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Reads an option file line by line and sets module display settings. If a DIV line asks for
    ''' it, the drawing is redrawn afterwards.
    ''' </summary>
    Public Sub BL07_OPTGRA_Load(ByVal f As String)
        ' Only bare names with no colon or backslash that are not found as given are looked up
        ' elsewhere: first in dSTANDARD, otherwise under dprg even if absent there. The next check
        ' reports the result through affmsg -19.
        If Not FichierExiste(f, False) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD + f, False) Then f = dSTANDARD + f Else f = dprg + f
        End If
        If Not FichierExiste(f, False) Then Call affmsg(-19, f, "", "", "") : Exit Sub
        Dim ret As String, J As Short, redessin As Boolean

        J = FreeFile()
        FileOpen(J, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do While Not EOF(J)
            ' Commas become dots before parsing. Lines starting with ' and empty lines are
            ' skipped.
            ret = LineInput(J) : remplace(ret, ",", ".", -1) : ret = Trim(ret)
            If Not StrLeft(ret, "'", False) And ret > "" Then
                DecompLineInput(ret, " ")
                ' A keyword ending in * marks a second token whose * characters stand for spaces.
                ' For example, "XYZ* a*b" gives keyword XYZ and xac(2) "a b".
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If
                ' Only the keyword is uppercased; sub-keywords in xac(2) must match exactly as
                ' written.
                xac(1) = UCase(xac(1))
                Select Case xac(1)
                    Case Is = "NOERR_POUG"
                        A07_NoErrPouG = xai(2)
                    Case Is = "NOTA.D_BOU"
                        ' With Option Strict Off, a numeric token converts to Boolean: 0 gives
                        ' False and any other value gives True.
                        BL07_NotasBOU_D_MzSup = xai(2)
                        BL07_NotasBOU_D_Mzinf = xai(3)
                        BL07_NotasBOU_D_nx = xai(4)

                    Case Is = "NOTA.G_BOU"

                        BL07_NotasBOU_G_MzSup = xai(2)
                        BL07_NotasBOU_G_Mzinf = xai(3)
                        BL07_NotasBOU_G_nx = xai(4)


                    Case Is = "GEN"
                        Select Case xac(2)
                            Case "AFFPA" : A07_AffPointAccroch = xai(3)
                            Case "MISEPAGE"

                            Case Else
                        End Select
                    Case Is = "DIV"
                        ' redessin is passed by reference, so any DIV line can request the redraw
                        ' done after the loop.
                        Call OPTGRA_Load_LineDiv(redessin)
                    Case Is = "PEN" : Call OPTGRA_Load_LinePen()
                    Case Is = "PLAT"
                        Select Case xac(2)
                            Case "COT_DEBORDS"
                                A07_Pla_Debordsup_Cot = xai(3)
                                A07_Pla_Debordinf_Cot = xai(4)
                            Case "PA" : Call BL07_OPTGRA_Load_AffPA(A07_AffPA(1))
                            Case Else
                        End Select

                    Case Is = "ELEV"
                        Select Case xac(2)
                            Case "PA" : Call BL07_OPTGRA_Load_AffPA(A07_AffPA(0))
                            Case "BOU"
                                A07_ElevBou_axes = xai(3)
                                A07_ElevBou_trous = xai(4)
                                A07_ElevBou_Cotations = xai(5)
                            Case Else
                        End Select

                    Case Is = "PERS"

                        Select Case xac(2)

                            Case "PA" : Call BL07_OPTGRA_Load_AffPA(A07_AffPA(2))
                            Case Else
                        End Select

                    Case Else

                        ' Any keyword not handled here goes to the common loader with the
                        ' Enc_PouPou joint type.
                        Call OPTGRA_Load_Cmn(e_JType.Enc_PouPou)

                End Select

            End If
        Loop
        ' The file name is recorded only after every line has been read.
        OptAff_FileName = f
        If MnuDer_FicAFF Then Call saveder(f)

        If redessin Then
            Call redess()
            Call ZoomInit(False)
        End If
        FileClose(J)
    End Sub

    ''' <summary>
    ''' Maps a template code to the formatted value of an external reinforcement; an unknown code
    ''' gives "". L_INI is the only code that passes True as the second valDIM argument.
    ''' </summary>
    Private Function BL07_TplCodes_RenBouExt(ByRef c As String, ByRef ren As t07_RenBouExt) As String
        Dim ret As String = ""
        Select Case c
            Case "E_INI" : ret = valDIM(ren.e_ini, False, False)
            Case "E" : ret = valDIM(ren.e, False, False)
            Case "L" : ret = valDIM(ren.lng, False, False)
            Case "L_INI" : ret = valDIM(ren.lng_Ini, True, False)
            Case "MAT" : ret = NomMateriau(ren.numat)
            Case "MAT_INI" : ret = MatIni_nu2str(ren.numat_ini)
            Case "H" : ret = valDIM(ren.h, False, False)
            Case "B" : ret = valDIM(ren.b, False, False)
            Case "CHAN" : ret = valDIM(ren.chanfrein, False, False)
            Case "S" : ret = valSEC(ren.s)

            Case "LNGTOTAL" : ret = valDIM(ren.LngTout, False, False)
            Case Else
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Maps a template code to a formatted beam value. Codes with the SEC_, PIV_INF., PIV_SUP. or
    ''' PIV. prefix are delegated; an unmatched code gives "".
    ''' </summary>
    Private Function BL07_TplCodes_Pou(ByRef c As String, ByRef pou As t07_Poutre) As String
        Dim ret As String = ""
        Select Case c
            Case Is = "SEC_NOM"
                ret = Replace(LibelléSection(pou.sec, False, 1, 1000, False, -1), " ", "", 1, -1, CompareMethod.Binary)
            ' A slope beyond ±100000 prints as "0". Otherwise it is shown as a percentage to two
            ' decimals; for example, 0.0525 gives 5.25.
            Case Is = "PENTE"

                Dim pente As Single = pou.PENTE
                If (pente > 100000) Then
                    ret = "0"
                ElseIf (pente < -100000) Then
                    ret = "0"
                Else
                    ret = Math.Round(pou.PENTE * 100, 2)
                End If

            Case Else

                If wStrLeft(c, "SEC_") Then
                    Call wSECTION(c, ret, pou.sec.pro, 1)
                Else
                    Select Case c
                        Case Is = "MAT" : ret = NomMateriau(pou.numat)
                        ' A revision number of 0 gives an empty string.
                        Case Is = "REV" : ret = IIf(pou.nurev <> 0, rev(pou.nurev).nom, "")
                        Case Else
                            ' The lower and upper pivots share one formatter, which receives the
                            ' matching t07_pivot.
                            If wStrLeft(c, "PIV_INF.") Then
                                ret = BL07_TplCodes_Pou_Piv(c, pou, pou.PIVinf)
                            ElseIf wStrLeft(c, "PIV_SUP.") Then
                                ret = BL07_TplCodes_Pou_Piv(c, pou, pou.PIVsup)
                            ElseIf wStrLeft(c, "PIV.") Then
                                Select Case c
                                    Case Is = "H" : ret = valDIM(pou.PIV_hp, False, False)
                                End Select
                            Else
                                Select Case c
                                    Case Is = "A" : ret = valSEC(pou.a)
                                    Case Is = "NC" : ret = valEFP(pou.NcAdm, False)
                                    Case Is = "NC91" : ret = valEFP(pou.Nadm91, False)
                                    Case Is = "NMAX91" : ret = valEFP(pou.Nmax91, False)
                                    Case Else

                                End Select
                            End If
                    End Select
                End If
        End Select


        Return ret
    End Function

    ''' <summary>
    ''' Formats pivot values. AILE. codes read the pivot's flange, AME. codes read its web, and any
    ''' other code reads the pivot's own section, force and moment values.
    ''' </summary>
    Private Function BL07_TplCodes_Pou_Piv(ByRef c As String, ByRef pou As t07_Poutre, ByRef PIV As t07_pivot) As String
        Dim ret As String = "", r As Single

        If wStrLeft(c, "AILE.") Then
            Select Case c
                Case Is = "FY"
                    r = 0
                    ' A flange number of 0 gives a yield strength of 0 without reading AileCAL.
                    If PIV.nuAILE > 0 Then r = pou.AileCAL(PIV.nuAILE).fy
                    ret = valPRS(r)
                Case Is = "NU" : ret = PIV.nuAILE
                Case Is = "B" : ret = valDIM(PIV.b, False, False)
                Case Is = "TF" : ret = valDIM(PIV.es, False, False)
                Case Else
            End Select

        ElseIf wStrLeft(c, "AME.") Then
            Select Case c
                Case Is = "FY"
                    r = 0
                    If PIV.nuAME > 0 Then r = pou.Ame(PIV.nuAME).fy
                    ret = valPRS(r)
                Case Is = "NU" : ret = PIV.nuAME
                Case Is = "HC" : ret = valDIM(PIV.hc, False, False)
                Case Is = "TW" : ret = valDIM(PIV.ea, False, False)
                Case Else
            End Select
        Else
            Select Case c
                Case Is = "AC" : ret = valSEC(PIV.ac)
                Case Is = "NC" : ret = valEFP(PIV.NcAdm, False)
                Case Is = "NT" : ret = valEFP(PIV.somN1cal, False)
                Case Is = "NT_INI" : ret = valEFP(PIV.somN1ini, False)
                Case Is = "MZ_RES" : ret = valMOM(PIV.MzRES, False)
                Case Is = "MZ_CAL" : ret = valMOM(PIV.MzCAL, False)
                ' Usage ratio: MzCAL 80 and MzRES 100 give valTX(0.8). A zero resistance gives
                ' "???" rather than dividing.
                Case Is = "TXTRV" : If PIV.MzRES <> 0 Then ret = valTX(PIV.MzCAL / PIV.MzRES) Else ret = "???"
                Case Is = "LIM_GDHAUT.HREF" : ret = valDIM(PIV.LimGdHaut_Href, False, False)
                ' CInt(True) is -1 in VB, so Math.Abs turns the flag into 1 when active and 0
                ' otherwise.
                Case Is = "LIM_GDHAUT.ACTIF" : ret = Math.Abs(CInt(PIV.LimGdHaut_On))
                Case Else

            End Select

        End If

        Return ret
    End Function



End Module
