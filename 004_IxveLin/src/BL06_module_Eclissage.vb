' Draws a bolted splice in a 3D perspective view from the shared `Eclisse` record, with helpers
' for axis marks and labels in the other views. `Persp` calls `persp_bou_ame` and then
' `persp_bou_ail` to draw the web and flange bolt holes. It then draws the beam pieces, the
' optional beam axes, the plates on each side and the outer and inner plates. All of these
' routines receive the same working variables by reference (`i`, `X`, `Y`, `r`, `BouCon`…), so
' each one overwrites values the next one sees. `ini_OA` fills `OA`, and it has to run before
' `Persp` because `Persp` reads `OA.Pers_PouAxe`.
Partial Module BL06_module_Eclissage


    ''' <summary>
    ''' Index into `OptAffAtt` used both by `ini_OA` and by the label routines, so changing it
    ''' changes which option set is read and updated.
    ''' </summary>
    Private Const attTYP As Short = 6
    Private Const nprg As String = "ML_ATT06"
    ''' <summary>
    ''' Filled by `ini_OA` from `OptAffAtt(attTYP)`, after which its two bar lengths are resolved
    ''' into absolute values.
    ''' </summary>
    Private OA As CMN_PTQ_ATT.t_OptAffAtt


    ''' <summary>
    ''' View numbers 0 to 3: perspective, elevation, section and top view.
    ''' </summary>
    Public Const BL06_nuPersp As Short = 0
    Public Const BL06_nuElev As Short = 1
    Public Const BL06_nuCoupe As Short = 2
    Public Const BL06_nuDessus As Short = 3

    Public ED06_tabbou_AME As Boolean
    Public ED06_tabbou_AIL As Boolean
    Public ED06_tabbou_pb As Boolean
    Public ED06_tabbou_xy As Boolean
    Public ED06_tabbou_grp As Boolean
    Public ED06_tabbou_dCDG As Boolean
    Public ED06_tabbou_Tmax As Boolean
    Public ED06_tabbou_NuMax As Boolean

    Public ED06_TabBou_VxMz As Boolean
    Public ED06_TabBou_VxNx As Boolean
    Public ED06_TabBou_Vx As Boolean

    Public ED06_TabBou_VyMz As Boolean
    Public ED06_TabBou_VyTy As Boolean
    Public ED06_TabBou_Vy As Boolean

    Public ED06_TabBou_TxTrv As Boolean
    Public ED06_DétailSigMax_PLe As Boolean
    Public ED06_DétailSigMax_PLA As Boolean
    Public ED06_DétailSigMax_PLi As Boolean

    Public Const BL06_MAXGRPBOU As Short = 2
    Public Const BL06_MAXBOU As Short = 50

    Private pousec As METAL.t_section
    Private plasec As METAL.t_section
    Private PLiSec As METAL.t_section
    Private PLeSec As METAL.t_section

    ''' <summary>
    ''' Plain assignment of the four sections from `Eclisse` with no scaling applied, so it must run
    ''' after `Eclisse` holds its sections.
    ''' </summary>
    Private Sub BL06_sections_mmTOm()

        pousec = Eclisse.POU_sec
        plasec = Eclisse.PLa_sec
        PLeSec = Eclisse.PLe_sec
        PLiSec = Eclisse.PLi_sec

    End Sub

    Public A06_OptAff_Persp As t6_OptAff_Vue

    Public BL06_VueCoupe_DessinCongés As Boolean
    Public BL06_VuePersp_DessinCongés As Boolean

    Public BL06_OptAff_Elev As t6_OptAff_Vue
    Public BL06_OptAff_Dessus As t6_OptAff_Vue
    Public BL06_OptAff_Coupe As t6_OptAff_Vue

    Public BL06_Vue_PosDessus As Short
    Public BL06_Vue_PosCoupe As Short
    Public BL06_Vue_DxElevCoupe_ini As Single
    Private BL06_Vue_DxElevCoupe As Single
    Public BL06_Vue_DyElevDessus_ini As Single
    Private BL06_Vue_DyElevDessus As Single

    Public BL06_OptAff_Max_nu As Short
    Public BL06_OptAff_Max_BouAME_vec As Short
    Public BL06_OptAff_Max_BouAME_val As Boolean

    Public Eclisse As t_eclisse

    ''' <summary>
    ''' Draws a horizontal bolt axis at height `Y` that extends `r` past each end. For example,
    ''' x0=0.3, x1=0.1 and r=0.01 give a line from 0.09 to 0.31. `Non` draws nothing. `Plus` and
    ''' `Croix` add one vertical tick at the left end, with half-length 2r for `Plus` and 1.414r for
    ''' `Croix`.
    ''' </summary>
    Private Sub BL06_graph_BouAxe_ElevH(
    ByRef Y As Single,
    ByVal x0 As Single, ByVal x1 As Single, ByRef r As Single,
    ByRef typAXEbou As e6_typAXEbou)

        Dim a As Single
        If typAXEbou = e6_typAXEbou.Non Then Exit Sub

        ' Ordering the ends puts the extension by `r` outward on both sides; `x0` and `x1` are
        ' `ByVal`, so the caller's values stay unchanged.
        If x0 > x1 Then Swap(x0, x1)
        PEN_set(penAXE)
        ' The dashed axis style is set only for plain axes, and it is reset to solid right after
        ' the line so the tick and later drawing are solid.
        If typAXEbou = e6_typAXEbou.axe Then GDrawStyle_Axe()
        GLine(x0 - r, Y, x1 + r, Y)
        GDrawStyle(e_drawstyle.plein)
        Select Case typAXEbou
            Case e6_typAXEbou.axe
            Case e6_typAXEbou.Plus
                a = r * 2
                GLine(x0 - r, Y - a, x0 - r, Y + a)
            Case e6_typAXEbou.Croix
                a = r * 1.414
                GLine(x0 - r, Y - a, x0 - r, Y + a)
        End Select
    End Sub

    ''' <summary>
    ''' Vertical counterpart of the horizontal axis routine: the line runs from y0−r to y1+r, and
    ''' the tick is horizontal at the upper end y1+r.
    ''' </summary>
    Private Sub BL06_graph_BouAxe_ElevV(
    ByRef X As Single,
    ByVal y0 As Single, ByVal y1 As Single, ByRef r As Single,
    ByRef typAXEbou As e6_typAXEbou)

        Dim a As Single
        If typAXEbou = e6_typAXEbou.Non Then Exit Sub

        If y0 > y1 Then Swap(y0, y1)
        PEN_set(penAXE)
        If typAXEbou = e6_typAXEbou.axe Then GDrawStyle_Axe()
        GLine(X, y0 - r, X, y1 + r)
        GDrawStyle(e_drawstyle.plein)
        Select Case typAXEbou
            Case e6_typAXEbou.axe
            Case e6_typAXEbou.Plus
                a = r * 2
                GLine(X - a, y1 + r, X + a, y1 + r)
            Case e6_typAXEbou.Croix
                a = r * 1.414
                GLine(X - a, y1 + r, X + a, y1 + r)
        End Select
    End Sub

    ''' <summary>
    ''' Marks a bolt centre in a section view with the caller's current pen. `axe` draws a point,
    ''' and `Plus` draws a cross with arms of 2r. `Croix` draws diagonals from (−1.414r, −1.414r) to
    ''' (+1.414r, +1.414r). Any other value draws nothing.
    ''' </summary>
    Private Sub BL06_graph_BouAxe_Section(
    ByRef X As Single, ByRef Y As Single, ByRef r As Single,
    ByRef typAXEbou As e6_typAXEbou)

        Dim a As Single
        Select Case typAXEbou
            Case e6_typAXEbou.axe
                Gpoint(X, Y)
            Case e6_typAXEbou.Plus
                a = r * 2
                GLine(X, Y - a, X, Y + a)
                GLine(X - a, Y, X + a, Y)
            Case e6_typAXEbou.Croix
                a = r * 1.414
                GLine(X - a, Y - a, X + a, Y + a)
                GLine(X - a, Y + a, X + a, Y - a)
        End Select
    End Sub

    ''' <summary>
    ''' Builds a label from the bolt number and its rate `.tx` and draws it at the current pen
    ''' position, so callers move the pen first. A rate of 0 or below is never shown. With ibou=3,
    ''' aff_Num true and aff_Tx=2, tx=112 gives "3 112" and tx=95 gives "3". With aff_Num false, "
    ''' 112" is trimmed to "112".
    ''' </summary>
    Private Sub BL06_graph_BouAME_label(
    ByRef ibou As Short, ByRef lorg As Short,
    ByRef aff_Num As Boolean, ByVal aff_Tx As Short
    )
        Dim txt As String = ""

        If aff_Num Then txt = CStr(ibou)

        With Eclisse.BouAme_Lst(ibou)
            If .tx > 0 Then
                Select Case aff_Tx
                    Case 0 ' pas d'affichage du taux de travail
                    Case 1 ' affichage de tous les taux de travail
                        txt = txt & " " & .tx
                    Case 2 ' affichage des taux de travail > 100%
                        If .tx > 100 Then txt = txt & " " & .tx
                End Select
            End If
        End With

        ' Nothing is drawn when neither the number nor the rate produced text.
        If txt > "" Then
            With OptAffAtt(attTYP) 'Maintien au cas où j'utiliserais un 'WITH' pour la fenetre graphique
                ' A size of 0 or below is replaced by 0.5 in the option set itself, giving a
                ' character size of 10·0.5 = 5.
                If .Pers_CSize <= 0 Then .Pers_CSize = 0.5
                Gtrait(TxtTrait)
                Gcsize(10 * .Pers_CSize, 0.6)
                glorg(lorg)
                glabel(Trim(txt))
            End With
        End If ' num

    End Sub
    ''' <summary>
    ''' Same label logic as for web bolts, but it reads the flange bolt list `BouAil_Lst`.
    ''' </summary>
    Private Sub BL06_graph_BouAIL_label(
    ByRef ibou As Short, ByRef lorg As Short,
    ByRef aff_Num As Boolean, ByVal aff_Tx As Short)

        Dim txt As String = ""

        If aff_Num Then txt = CStr(ibou)

        With Eclisse.BouAil_Lst(ibou)
            If .tx > 0 Then
                Select Case aff_Tx
                    Case 0 ' pas d'affichage du taux de travail
                    Case 1 ' affichage de tous les taux de travail
                        txt = txt & " " & .tx
                    Case 2 ' affichage des taux de travail > 100%
                        If .tx > 100 Then txt = txt & " " & .tx
                End Select
            End If
        End With ' Eclisse.BouAil_Lst(i)

        If txt > "" Then
            With OptAffAtt(attTYP)   'Maintien au cas où j'utiliserais un 'WITH' pour la fenetre graphique
                If .Pers_CSize <= 0 Then .Pers_CSize = 0.5
                Gtrait(TxtTrait)
                Gcsize(10 * .Pers_CSize, 0.6)
                glorg(lorg)
                glabel(Trim(txt))
            End With
        End If

    End Sub

    ''' <summary>
    ''' Resolves the axis mark to draw. Explicit `axe`/`Plus`/`Croix` pass through unchanged, and
    ''' the `nugrp` mode maps group 1 to `Plus` and group 2 to `Croix`. Any other group or mode
    ''' leaves the result at the enum's zero value.
    ''' </summary>
    Private Function Q_typAXEbou(ByRef aff_axe As e6_typAXEbou, ByRef nugrp As Byte) As e6_typAXEbou
        Select Case aff_axe
            Case e6_typAXEbou.axe, e6_typAXEbou.Plus, e6_typAXEbou.Croix
                Q_typAXEbou = aff_axe
            Case e6_typAXEbou.nugrp
                Select Case nugrp
                    Case 1 : Q_typAXEbou = e6_typAXEbou.Plus
                    Case 2 : Q_typAXEbou = e6_typAXEbou.Croix
                End Select
        End Select

    End Function

    ' --------------------- LES TROIS VUES
    Private Sub ini_OA()
        ' `BL_ini_OA` runs first so that `OptAffAtt(attTYP)` is prepared before it is read. Each
        ' bar length starts from its stored initial value: 0 becomes 0.5, a negative value becomes
        ' a multiple of the beam depth `h`, and a positive value is kept. For example, -2 with
        ' h=0.4 gives 0.8.
        Dim h As Single
        BL_ini_OA(e_JType.Splice1)
        OA = OptAffAtt(attTYP)
        h = Eclisse.POU_sec.pro.h
        With OA
            .BarP_amorce = .BarP_amorceINI
            Select Case .BarP_amorce
                Case 0 : .BarP_amorce = 0.5
                Case Is < 0 : .BarP_amorce = -.BarP_amorce * h
            End Select
            .BarS_amorce = .BarS_amorceINI
            Select Case .BarS_amorce
                Case 0 : .BarS_amorce = 0.5
                Case Is < 0 : .BarS_amorce = -.BarS_amorce * h
            End Select
        End With
    End Sub


    ' ----------------------------------------------------------------
    Private Sub Persp(
    ByRef PLe_DC As t_DétailContour, ByVal PenPLe As t_trait,
    ByRef PenPLi As t_trait, ByRef AxePLi As t_line2d, ByRef Ple_Con() As t_contour, ByRef Pli_Con() As t_contour, ByRef nPLE As Short,
    ByRef AxePle As t_line2d,
    ByRef PLa_DC As t_DétailContour, ByRef PLi_DC As t_DétailContour, ByRef PenPLa As t_trait, ByRef PLaD As t_contour, ByRef PlaG As t_contour, ByRef AxePla As t_line2d,
    ByRef Pou_DC As t_DétailContour, ByRef PenPou As t_trait, ByRef Pou_Con As t_contour, ByRef AxePouG As t_line2d, ByRef AxePouD As t_line2d,
    ByRef h02 As Single, ByRef tf0 As Single, ByRef yBs0 As Single, ByRef nPLI As Short, ByRef sensy As Short, ByRef yBs1 As Single,
    ByRef r2 As Single, ByRef typAXEbou As e6_typAXEbou,
    ByRef Vue As t6_OptAff_Vue,
    ByRef fPLaG As Boolean, ByRef fPlaD As Boolean,
    ByRef DCnul As t_DétailContour, ByRef PenNul As t_trait,
    ByRef tw02 As Single, ByRef r As Single, ByRef tmpSEC As METAL.t_section, ByRef BouCon0 As t_contour, ByRef BouCon As t_contour,
    ByRef z1 As Single, ByRef i As Short, ByRef zBaD As Single, ByRef zBaG As Single,
    ByRef Y As Single, ByRef sensx As Short, ByRef X As Single, ByRef xv As Single
    )

        ' Both bolt routines reuse `i`, `X`, `Y`, `r` and `BouCon`, so none of those hold the
        ' caller's values afterwards.
        persp_bou_ame(r2, typAXEbou, Vue, fPLaG, fPlaD, DCnul, PenNul, tw02, r, tmpSEC, BouCon0, BouCon, z1, i, zBaD, zBaG, Y, sensx, X, xv)
        persp_bou_ail(h02, tf0, yBs0, yBs1, nPLI, r2, typAXEbou, Vue, fPlaD, DCnul, PenNul, r, tmpSEC, BouCon0, BouCon, z1, i, zBaD, Y, sensx, sensy, X)

        ' The beam is drawn as two pieces, each bounded by the x extents of its own axis.
        Gcontour3D_x0x1(Pou_Con, AxePouG.Deb.X, AxePouG.fin.X, PenPou, Pou_DC, False, True, 2)
        Gcontour3D_x0x1(Pou_Con, AxePouD.Deb.X, AxePouD.fin.X, PenPou, Pou_DC, False, True, 2)
        If OA.Pers_PouAxe Then
            PEN_set(penAXE)
            ' The 2D axis x becomes the third 3D coordinate and the 2D y becomes the second, with
            ' the first fixed at 0.
            Gmove3D(0, AxePouG.Deb.Y, AxePouG.Deb.X)
            Gdraw3D(0, AxePouG.fin.Y, AxePouG.fin.X)
            Gmove3D(0, AxePouD.Deb.Y, AxePouD.Deb.X)
            Gdraw3D(0, AxePouD.fin.Y, AxePouD.fin.X)
            GDrawStyle(e_drawstyle.plein)
        End If

        If fPlaD Then
            Gcontour3D_x0x1(PLaD, AxePla.Deb.X, AxePla.fin.X, PenPLa, PLa_DC, False, False, 2)
        End If

        If fPLaG Then
            Gcontour3D_x0x1(PlaG, AxePla.Deb.X, AxePla.fin.X, PenPLa, PLa_DC, False, False, 2)
        End If


        ' The plate arrays are read from index 1 to the count; a count of 0 draws nothing.
        For i = 1 To nPLE
            Gcontour3D_x0x1(Ple_Con(i), AxePle.Deb.X, AxePle.fin.X, PenPLe, PLe_DC, False, False, 2)
        Next i

        For i = 1 To nPLI
            Gcontour3D_x0x1(Pli_Con(i), AxePLi.Deb.X, AxePLi.fin.X, PenPLi, PLi_DC, False, False, 2)
        Next i

    End Sub


    Private Sub persp_bou_ail(
     ByRef h02 As Single, ByRef tf0 As Single, ByRef yBs0 As Single, ByRef yBs1 As Single, ByRef nPLI As Short,
     ByRef r2 As Single, ByRef typAXEbou As e6_typAXEbou,
     ByRef Vue As t6_OptAff_Vue,
     ByRef fPlaD As Boolean, ByRef DCnul As t_DétailContour, ByRef PenNul As t_trait,
     ByRef r As Single, ByRef tmpSEC As METAL.t_section, ByRef BouCon0 As t_contour, ByRef BouCon As t_contour,
     ByRef z1 As Single, ByRef i As Short, ByRef zBaD As Single,
     ByRef Y As Single, ByRef sensx As Short, ByRef sensy As Short, ByRef X As Single)


        ' Hole radius is half the diameter divided by 1000; for example, DiaTrou=22 gives r=0.011.
        r = Eclisse.RESBOU_BouAil.DiaTrou / 1000 / 2

        tmpSEC.pro.h = 2 * r
        tmpSEC.pro.typ = e_SectionForm.O
        ' One circular outline of diameter 2r is built once, then copied with `setFrom` and moved
        ' for each hole, so `BouCon0` stays centred.
        BouCon0 = ContourO(tmpSEC.pro, False, 12)

        z1 = zBaD + r
        For i = 1 To Eclisse.BouAil_Nb
            Trait_BouAil_i_gosub(i)

            With Eclisse.BouAil_Lst(i)
                ' The bolt's `.Y` becomes the first 3D coordinate, and each listed bolt is
                ' mirrored to ±`.X`, giving two holes.
                X = .Y
                For sensx = -1 To 1 Step 2
                    Y = .X * sensx
                    BouCon.setFrom(BouCon0)
                    Contour_ChangeRepere(BouCon, X, Y, 0)

                    ' For both flanges (sensy ±1) the hole is drawn through up to three layers.
                    ' The inner plate runs from `yBs0` to h02−tf0 and is drawn only when `nPLI` is
                    ' nonzero. The flange runs from h02−tf0 to `h02`, and the outer plate runs to
                    ' `yBs1` only when `fPlaD` is set. With h02=0.2 and tf0=0.015, the flange
                    ' slice is 0.185→0.2 and its mirror is −0.185→−0.2.
                    For sensy = -1 To 1 Step 2
                        If nPLI Then Gcontour3D_y0y1(BouCon, yBs0 * sensy, (h02 - tf0) * sensy, PenNul, DCnul, False, False, 2)
                        Gcontour3D_y0y1(BouCon, (h02 - tf0) * sensy, h02 * sensy, PenNul, DCnul, False, False, 2)
                        If fPlaD Then Gcontour3D_y0y1(BouCon, h02 * sensy, yBs1 * sensy, PenNul, DCnul, False, False, 2)
                    Next 'Next sensy
                Next 'Next sensx

                If Vue.BouAIL_Axe > 0 Then
                    GDrawWidth(1)
                    typAXEbou = Q_typAXEbou(Vue.BouAIL_Axe, .nugrp)
                    For sensx = -1 To 1 Step 2
                        Y = .X * sensx
                        For sensy = -1 To 1 Step 2
                            ' The axis runs from yBs0−r to yBs1+r on each side, overshooting the
                            ' layer stack by r, and the group mark sits at that outer end `z1`.
                            z1 = (yBs1 + r) * sensy
                            PEN_set(penAXE)
                            Gline3D(X, (yBs0 - r) * sensy, Y, X, z1, Y)
                            GDrawStyle(e_drawstyle.plein)
                            Select Case typAXEbou
                                Case e6_typAXEbou.Plus
                                    r2 = r * 2
                                    Gline3D(X - r2, z1, Y, X + r2, z1, Y)
                                    Gline3D(X, z1, Y - r2, X, z1, Y + r2)
                                Case e6_typAXEbou.Croix
                                    r2 = r * 1.414
                                    Gline3D(X - r2, z1, Y - r2, X + r2, z1, Y + r2)
                                    Gline3D(X - r2, z1, Y + r2, X + r2, z1, Y - r2)
                            End Select
                        Next 'Next sensy
                    Next 'Next sensx
                End If

                ' The label is anchored above the bolt's positive-`X` copy at yBs1+r, because
                ' `glabel` draws at the current pen position.
                Gmove3D(X, yBs1 + r, .X)
                BL06_graph_BouAIL_label(i, 5, Vue.BouAIL_Num, Vue.BouAIL_Tx)
            End With 'Eclisse.BouAil_Lst(i)
        Next 'i

        ' --------------------------Affichage du cdg -----------------------------------------------
        If Vue.BouAIL_cdg Then
            PEN_set(penEFP)
            ' The flange bolt group's centre of gravity is drawn on the outer face `yBs1`.
            Gpoint3D(Eclisse.BouAil_cal.cdg_y, yBs1, Eclisse.BouAil_cal.cdg_x)
        End If


    End Sub

    ' ------------------------------------------------------------------------------------------
    Private Sub persp_bou_ame(
    ByRef r2 As Single, ByRef typAXEbou As e6_typAXEbou,
    ByRef Vue As t6_OptAff_Vue,
    ByRef fPLaG As Boolean, ByRef fPlaD As Boolean, ByRef DCnul As t_DétailContour, ByRef PenNul As t_trait,
    ByRef tw02 As Single,
    ByRef r As Single,
    ByRef tmpSEC As METAL.t_section,
    ByRef BouCon0 As t_contour, ByRef BouCon As t_contour,
    ByRef z1 As Single, ByRef i As Short, ByRef zBaD As Single, ByRef zBaG As Single,
    ByRef Y As Single, ByRef sensx As Short, ByRef X As Single, ByRef xv As Single
    )

        ' Same radius rule as the flange bolts, but it uses the web bolt hole diameter.
        r = Eclisse.RESBOU_BouAme.DiaTrou / 1000 / 2
        tmpSEC.pro.h = 2 * r
        tmpSEC.pro.typ = e_SectionForm.O
        BouCon0 = ContourO(tmpSEC.pro, False, 12)
        ' `z1` is the outer end of the web axis beyond the right plate face, where the group mark
        ' is drawn.
        z1 = zBaD + r
        ' Set once before the loop, so every web bolt label uses the same setting.
        gldir(0)
        For i = 1 To Eclisse.BouAme_Nb
            Trait_BouAme_i_gosub(i)

            With Eclisse.BouAme_Lst(i)
                Y = .Y
                ' Each web bolt is mirrored to ±`.X` along the length. Each hole is drawn through
                ' the left plate (`zBaG` to −tw02) if `fPLaG` is set, then the web (−tw02 to
                ' tw02), then the right plate (tw02 to `zBaD`) if `fPlaD` is set.
                For sensx = -1 To 1 Step 2
                    X = .X * sensx
                    BouCon.setFrom(BouCon0)
                    Contour_ChangeRepere(BouCon, X, Y, 0)
                    If fPLaG Then Gcontour3D_z0z1(BouCon, zBaG, -tw02, PenNul, DCnul, False, False, 2)
                    Gcontour3D_z0z1(BouCon, -tw02, tw02, PenNul, DCnul, False, False, 2)
                    If fPlaD Then Gcontour3D_z0z1(BouCon, tw02, zBaD, PenNul, DCnul, False, False, 2)
                Next



                If Vue.BouAME_Axe > 0 Then
                    PEN_set(penAXE)
                    typAXEbou = Q_typAXEbou(Vue.BouAME_Axe, Eclisse.BouAme_Lst(i).nugrp)
                    For sensx = -1 To 1 Step 2
                        ' Axis positions are shifted by `xv` from the hole positions; with xv=0
                        ' they coincide. Each axis runs from `z1` across to zBaG−r.
                        X = xv + .X * sensx
                        GDrawStyle_Axe()
                        Gline3D(z1, Y, X, zBaG - r, Y, X)
                        GDrawStyle(e_drawstyle.plein)

                        Select Case typAXEbou
                            Case e6_typAXEbou.Plus
                                r2 = r * 2
                                Gline3D(z1, Y - r2, X, z1, Y + r2, X)
                                Gline3D(z1, Y, X - r2, z1, Y, X + r2)
                            Case e6_typAXEbou.Croix
                                r2 = r * 1.414
                                Gline3D(z1, Y - r2, X - r2, z1, Y + r2, X + r2)
                                Gline3D(z1, Y + r2, X - r2, z1, Y - r2, X + r2)
                        End Select
                    Next
                End If
                ' After the loops, `X` holds the last +1 side position (xv+`.X` when axes were
                ' drawn, otherwise `.X`), so the label sits at the positive copy.
                Gmove3D(z1, Y, X)
                BL06_graph_BouAME_label(i, 5, Vue.BouAME_Num, Vue.BouAME_Tx)

            End With


        Next 'i
        ' --------------------------Affichage du cdg -----------------------------------------------
        If Vue.BouAME_cdg Then
            PEN_set(penEFP)
            Gpoint3D(0, Eclisse.BouAme_Cal.cdg_y, Eclisse.BouAme_Cal.cdg_x)
        End If

    End Sub

End Module
