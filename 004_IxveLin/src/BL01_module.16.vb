' Draws a bolted end-plate joint, with its elevation and its plate views, between a column and one
' or two beams (right side D, left side G), or between two beams. MLgraph_BL runs the calculation
' first: beam geometry, haunches, bolt-row levels and the extents of the column web plate. It then
' sets up the graphic device and calls Elev, which calls ElevTrav for each beam, then ElevPoto for
' the column and its top, and then adds the labels. The module-level arrays hold the points that
' the calculation routines fill and the drawing routines read, so the calculation must run before
' any drawing.
Imports System.Math
Imports IxveLin.Math2d
Imports ML_Rdmc.COMMUN, ML_Rdmc.GRAPH, ML_Rdmc.METAL, ML_Rdmc.RdmExpr, ML_Rdmc.CONSTANT
Imports ML_Rdmc

Partial Module BL01_module


    Public ydebpot As Single 'ordonnée du 1er LogPhy du poto
    Public xgpot As Single
    Public xdpot As Single
    Public YfinPot As Single

    Public YFinTrD As Single   'LogPhy de Y corresp à H
    Public XfinTrD As Single
    Public XdebTrD As Single
    Public YdebTrD As Single
    Public h2TrD As Single     'long. logphy H2TrD=| LogPhy(ytd(2)-LogPhy(ytd(3)) | 
    Public YfinTrG As Single   'LogPhy de Y corresp à H
    Public XfinTrG As Single
    Public XdebTrG As Single
    Public YdebTrG As Single
    Public h2TrG As Single

    ''' <summary>
    ''' Top and bottom of the column web plate, and the slope of its top edge. MLgraph_BL computes
    ''' them from both beams; ElevCoiffePoto and the ACR branch of ElevPoto later overwrite the top
    ''' value.
    ''' </summary>
    Public ENC_PlaqAmePot_Ysup As Single
    Public ENC_PlaqAmePot_Yinf As Single
    Public ENC_PlaqAmePot_PenteSup As Single
    ''' <summary>
    ''' Set to 1 before the right beam is drawn and to -1 before the left one, so the haunch-section
    ''' drawing knows which side it is on.
    ''' </summary>
    Public CoupeRenf_sens As Short
    ' The points BL_CalculRen, BL_CalculYb and the column drawing fill: cap plate 4, bolt rows,
    ' haunch 3, its flange 4, its plate 4 and angle, its stiffener 4, web stiffener 4.
    Private x2(4) As Single
    Private y2(4) As Single
    ''' <summary>
    ''' Bolt-row levels for each side, filled by BL_CalculYb from the haunch and the plate.
    ''' </summary>
    Private ybd(BL1_NBMAX) As Single
    Private ybg(BL1_NBMAX) As Single
    Private xARd(3) As Single
    Private yARd(3) As Single
    Private xSRd(4) As Single
    Private ySRd(4) As Single
    Private xRRd(5) As Single
    Private yRRd(5) As Single
    Private xRTd(4) As Single
    Private yRTd(4) As Single
    Private xARg(3) As Single
    Private yARg(3) As Single
    Private xSRg(4) As Single
    Private ySRg(4) As Single
    Private xRRg(5) As Single
    Private yRRg(5) As Single
    Private xRTg(4) As Single
    Private yRTg(4) As Single
    ''' <summary>
    ''' The four corners of the diagonal web stiffener that calRaidAme fills; they are drawn as a
    ''' closed polyline.
    ''' </summary>
    Private xra(4) As Single
    Private yra(4) As Single


    ''' <summary>
    ''' Draws the top of a non-continuous column and, when erpts &gt; 0, its cap plate. Y(2) and
    ''' Y(3) are the right and left top corners, set from yp2 and sloped by angp. M = 1 anchors the
    ''' right corner and M = -1 the left one. Yrdsup receives the cap plate's lower level for the
    ''' stiffener drawn later.
    ''' </summary>
    Private Sub ElevCoiffePoto(ByRef dyr As Single, ByRef erpts As Short, ByRef angp As Single, ByRef Yrdsup As Single, ByRef yp2 As Single, ByRef M As Short)
        If (Pcontinu <> e_ColumnContinuity.CONTINU) Then
            ' A plate of thickness erpts laid at slope angp takes up erpts/cos(angp) vertically.
            ' For example, erpts = 20 and angp = 0.1 rad give dyr ≈ 20.1.
            dyr = erpts / Cos(angp)
            If M = 1 Then
                Y(2) = yp2 - dyr
                ' The left corner drops by h·tan(angp). With h = 300 and angp = 0.1 it sits about
                ' 30.1 below Y(2).
                Y(3) = Y(2) - poto.h * Tan(angp)
            Else
                Y(3) = yp2 - dyr
                Y(2) = Y(3) + poto.h * Tan(angp)
            End If

            ' The web plate's upper limit sits 10 below the mid-height of the sloped top.
            ENC_PlaqAmePot_Ysup = (Y(2) + Y(3)) / 2 - 10
            YfinPot = Gylogphy(yp2)
            Gtrait(BarTrait)
            Dim n As Short = 4
            Gcourbe(n, X, Y)
            Gtrait(PlaTrait)
            If erpts > 0 Then
                ' The cap plate is built in a local frame: length (h − tf)/cos(angp) along the
                ' slope towards the left, thickness erpts upward.
                x2(1) = 0 : y2(1) = 0
                x2(2) = -(poto.h - poto.tf) / Cos(angp) : y2(2) = y2(1)
                x2(3) = x2(2) : y2(3) = y2(1) + erpts
                x2(4) = x2(1) : y2(4) = y2(3)
                n = 4
                ' Moves the local rectangle so that it starts at mid-thickness of the right
                ' flange, on the sloped line, and rotates it by angp.
                ChgRep(n, x2, y2, X(1) - poto.tf / 2, Y(2) - poto.tf / 2 * Tan(angp), angp)
                n = 4
                Gpolyline(n, x2, y2, True)
                ' After ChgRep, y2(1) is the plate's first corner in drawing coordinates. It is
                ' kept as the level the top stiffener and the web stiffener reach.
                Yrdsup = y2(1)
                If OA.notas Then
                    FNT_set(fntNOTA)
                    gmove((x2(1) + x2(2)) / 2, (y2(1) + y2(2)) / 2)
                    ' angp is in radians and the label direction in degrees.
                    gldir(angp / 3.14159265358979 * 180)
                    glorg(e_lorg.sup_milieu)
                    glabel(" e" & erpts & " ")

                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Draws the column in elevation. X/Y(1..4) are its outer outline: bottom right, top right, top
    ''' left, bottom left. The column top is chosen by Pcontinu: cap (COIFFE), running through
    ''' (CONTINU) or with an upstand (ACR). After that come the lower stiffener, the inner flange
    ''' lines, the web stiffener or web plate, and the axis.
    ''' </summary>
    Private Sub ElevPoto(ByRef M As Short, ByRef angp As Single, ByRef angdr As Single, ByRef anggr As Single, ByRef YpotSup As Single, ByRef yass2 As Single, ByRef dyr As Single, ByRef erpts As Short, ByRef trpts As Short, ByRef Yrdsup As Single, ByRef yp2 As Single, ByRef y1 As Single, ByRef y3 As Single, ByRef Coiffe As Short, ByRef ybasacr As Single, ByRef YhautAcr As Single, ByRef YhautAcr2 As Single, ByRef XX As Single, ByRef coteACR As Short, ByRef erpti As Short, ByRef trpti As Short, ByRef yrdinf As Single, ByRef y2s As Single, ByRef hapot As Single, ByRef xgraid As Single, ByRef xdraid As Single, ByRef l As Short)

        X(1) = poto.h / 2 : Y(1) = y1
        X(2) = X(1)
        X(3) = -X(1) : X(4) = -X(1)
        ' y1 is the lowest point of all connected parts, worked out in MLgraph_BL.
        Y(4) = y1

        xgpot = Gxlogphy(X(4)) : xdpot = Gxlogphy(X(1))
        ydebpot = Gylogphy(Y(1))

        ' Defaults to anchoring the right top corner; only the COIFFE branch can change it to -1.
        M = 1
        Gtrait(BarTrait)
        Dim i As Short
        Gltype(-1)
        Select Case Pcontinu
            Case e_ColumnContinuity.COIFFE
                angp = 0
                ' With two beams, the cap follows their slope only when both slopes match within
                ' 1e-6 and their top-flange levels match within 0.3. Otherwise the cap stays flat.
                If (trag.h > 0 And trad.h > 0) Then
                    If (Abs(angdr - anggr) < 0.000001 And Abs(trdb.h / 2 + dyd - trgb.h / 2 - dyG) < 0.3) Then
                        angp = angdr
                        If angdr < 0 Then M = -1
                    End If
                Else
                    ' With a single beam, the cap takes that beam's slope. A left-only beam also
                    ' anchors the left corner (M = -1). If neither beam has depth, the left values
                    ' win.
                    If trag.h = 0 Then angp = angdr
                    If trad.h = 0 Then
                        angp = anggr : M = -1
                    End If
                End If
                ' A type 1 web stiffener needs a flat top.
                If fRaidAme() And ENC_RaidAme_Type = 1 Then angp = 0

                ' A bolt row extended above a plate forces a flat stop drawn with the external
                ' bolts instead of a cap.
                If plg.srxs.n > 0 Or Pld.srxs.n > 0 Then
                    angp = 0
                    ElevArretPotoAvecBlsExt(YpotSup, yass2)
                Else
                    ElevCoiffePoto(dyr, erpts, angp, Yrdsup, yp2, M)
                End If
            Case e_ColumnContinuity.CONTINU
                ' The column runs flat up to y3, the top of the joint, and only the two outer
                ' flange lines are drawn.
                Y(2) = y3 : Y(3) = Y(2)
                YfinPot = Gylogphy(y3)
                GLine(X(1), y1, X(2), Y(2))
                GLine(X(3), Y(3), X(4), y1)
                ElevRaidSupPoto(Yrdsup, erpts, trpts)

            Case e_ColumnContinuity.ACR
                angp = 0
                If plg.srxs.n > 0 Or Pld.srxs.n > 0 Then
                    ElevRaidSupPoto(Yrdsup, erpts, trpts)
                    ' No cap here (0). The other branch sets -1, which Not turns into False when
                    ' the extra lines are checked.
                    Coiffe = 0

                    ElevArretPotoAvecBlsExt(YpotSup, yass2)
                    ybasacr = YpotSup
                    ENC_PlaqAmePot_Ysup = YpotSup - 10
                Else
                    ElevCoiffePoto(dyr, erpts, angp, Yrdsup, yp2, M)
                    Coiffe = -1
                    ybasacr = yp2
                End If

                ' The upstand is drawn only when its top (ysat from MLgraph_BL) lies above its
                ' base. coteACR (1 or -1) puts it on the right or left flange.
                If YhautAcr > ybasacr Then
                    Gtrait(BarTrait)
                    ' An upstand taller than the column depth can be shown cut off at 0.75·h,
                    ' drawn as its two outer edges only.
                    If BL1_Acro_AffDeb And (YhautAcr - ybasacr) > poto.h Then
                        YhautAcr2 = ybasacr + poto.h * 0.75
                        XX = poto.h / 2 * coteACR
                        For i = 1 To 2
                            GLine(XX, ybasacr, XX, YhautAcr2)
                            XX -= acro.h * coteACR
                        Next
                    Else
                        GIrectangle(poto.h / 2 * coteACR, ybasacr, -acro.h * coteACR, YhautAcr - ybasacr)
                        YhautAcr2 = YhautAcr
                    End If

                    If Not Coiffe Then
                        XX = (poto.h / 2 - acro.h) * coteACR
                        GLine(XX, ybasacr, XX, Yrdsup + erpts)
                        XX += 10 * coteACR
                        GLine(XX, ybasacr, XX, Yrdsup + erpts)
                    End If

                    ' The upstand's two inner flange faces, each tf inside its outer edges.
                    XX = (poto.h / 2 - acro.tf) * coteACR
                    For i = 1 To 2
                        GLine(XX, ybasacr, XX, YhautAcr2)
                        XX -= (acro.h - 2 * acro.tf) * coteACR
                    Next

                    If OA.Axe Then
                        PEN_set(penAXE, False, False)
                        XX = (poto.h / 2 - acro.h / 2) * coteACR
                        GLine(XX, ybasacr, XX, YhautAcr2)
                        GDrawStyle(e_drawstyle.plein)
                    End If

                End If
        End Select
        If erpti > 0 Then
            ' The lower stiffener is centred on the beam's lower flange: half the depth, less the
            ' flange thickness, below y2s.
            yrdinf = y2s - (trdb.h - trdb.tf) / 2
            BL1_ElevRaidPoto(yrdinf, erpti, trpti, 1)
        End If
        ' Raised by half its thickness even when no lower stiffener was drawn, so the web
        ' stiffener starts at its mid-plane.
        yrdinf += erpti / 2

        Gtrait(BarTrait)
        ' The inner flange faces; their tops follow the sloped cap through tf·tan(angp).
        GLine(X(1) - poto.tf, Y(1), X(2) - poto.tf, Y(2) - poto.tf * Tan(angp))
        GLine(X(3) + poto.tf, Y(3) + poto.tf * Tan(angp), X(4) + poto.tf, Y(4))

        'encastrement par raidisseur
        If EpRaidAme > 0 Then
            Select Case ENC_RaidAme_Type
                Case 1
                    If fRaidAme() Then

                        hapot = poto.h / 2 - poto.tf
                        ' The stiffener runs diagonally across the web, between the inner flange
                        ' faces hapot = h/2 − tf. With a left beam it is mirrored, and l (7 or 1)
                        ' sets the label origin to match.
                        If (trag.h > 0) Then
                            xgraid = hapot : xdraid = -hapot + DgRaidAme : l = 7
                        Else
                            xdraid = hapot - DgRaidAme : xgraid = -hapot : l = 1
                        End If
                        ' With no lower plate stiffener, the diagonal starts at the plate's lower
                        ' edge instead.
                        If plx.rdinf.ep = 0 Then
                            yrdinf = plx.Y - plx.h
                        End If

                        calRaidAme(EpRaidAme, xdraid, yrdinf, xgraid, Yrdsup, xra, yra)

                        If OA.notas Then
                            ' The label is aligned with the stiffener's first edge; a vertical
                            ' edge leaves the direction unchanged.
                            If xra(2) - xra(1) <> 0 Then gldir(Atan((yra(2) - yra(1)) / (xra(2) - xra(1))) * 180 / 3.14159265358979)
                            FNT_set(fntNOTA)
                            glorg(l)
                            gmove((xra(1) + xra(2)) / 2, (yra(1) + yra(2)) / 2)
                            glabel(" e" & EpRaidAme & " ")
                        End If

                        Gtrait(PlaTrait)
                        Gpolyline(4, xra, yra, True)
                    End If

                Case 2 'platine sur ame du poto
                    Elev_PlaqAmePot()


            End Select
        End If
        If OA.Axe Then
            PEN_set(penAXE, False, False)
            ' The axis goes from the column foot to mid-height of the top.
            GLine(0, y1, 0, (Y(2) + Y(3)) / 2)
            If Pcontinu = e_ColumnContinuity.CONTINU Then
                ' For a continuous column, a horizontal line at Y(2) runs between X(1)+tf and
                ' X(4)−tf.
                GLine(X(1) + poto.tf, Y(2), X(4) - poto.tf, Y(2))
            End If
            GDrawStyle(e_drawstyle.plein)

        End If
    End Sub
    ''' <summary>
    ''' Draws the whole elevation: the right beam, then the left beam, then the column
    ''' (column-to-beam case with column depth only), then the section name, upstand label and level
    ''' dimensions. The shared values arrive ByRef from MLgraph_BL, and ElevPoto may update them.
    ''' </summary>
    Private Sub Elev(ByRef M As Short, ByRef angp As Single, ByRef angdr As Single, ByRef anggr As Single, ByRef YpotSup As Single, ByRef yass2 As Single, ByRef dyr As Single, ByRef erpts As Short, ByRef trpts As Short, ByRef Yrdsup As Single, ByRef yp2 As Single, ByRef y1 As Single, ByRef y3 As Single, ByRef Coiffe As Short, ByRef ybasacr As Single, ByRef YhautAcr As Single, ByRef YhautAcr2 As Single, ByRef XX As Single, ByRef coteACR As Short, ByRef erpti As Short, ByRef trpti As Short, ByRef yrdinf As Single, ByRef y2s As Single, ByRef hapot As Single, ByRef xgraid As Single, ByRef xdraid As Single, ByRef l As Short, ByRef csd As Single, ByRef w As String)

        If trad.h > 0 Then
            ' The display start of the haunch is set per side before each ElevTrav call.
            xENC_Aff_DebRenf = xENC_Aff_DebRenfD
            CoupeRenf_sens = 1
            ElevTrav(ybd, trad, angdr, yass2 + dyd, Pld, Rend, 1, gtrad, tdgam, tdref, xARd, yARd, xSRd, ySRd, xRRd, yRRd, xtd, ytd, xRTd, yRTd, yrdinf, Yrdsup)

        End If


        If trag.h > 0 Then
            xENC_Aff_DebRenf = xENC_Aff_DebRenfG
            CoupeRenf_sens = -1
            ElevTrav(ybg, trag, anggr, yass2 + dyG, plg, Reng, -1, gtrag, tggam, tgref, xARg, yARg, xSRg, ySRg, xRRg, yRRg, xtg, ytg, xRTg, yRTg, yrdinf, Yrdsup)

        End If
        If typ_enc1 = e_typ_enc1.POUPOT And poto.h > 0 Then
            ElevPoto(M, angp, angdr, anggr, YpotSup, yass2, dyr, erpts, trpts, Yrdsup, yp2, y1, y3, Coiffe, ybasacr, YhautAcr, YhautAcr2, XX, coteACR, erpti, trpti, yrdinf, y2s, hapot, xgraid, xdraid, l)

        End If
        'Cotation Elevation
        If OA.notas Then

            ' Beam-to-beam joint: only a level dimension at the right beam's mid-depth is shown,
            ' with the depth divided by csd from BL_CalculTrav.
            If typ_enc1 = e_typ_enc1.POUPOU Then
                If BL1_AffNiv Then
                    Dim xc, yc, ycot As Single
                    xc = 0
                    yc = yass2 + dyd + trad.h / 2 / csd
                    ycot = Pld.e + 3 * dc
                    GCotAlt(xc, yc, ycot, yass2 + dyd + trad.h / 2 / csd)
                End If
            Else
                FNT_set(fntNOTA)
                w = ""
                If OA.Elev_NomSec_P Then
                    w = RepElt(gpoto, pgam, pref, poto, -1)
                End If
                ' The section name, plus any web plates, is written at the column foot, one flange
                ' thickness lower.
                If w > "" Then
                    If ENC_RaidAme_Type = 2 Then
                        w &= " + " & ENC_PlaqAmePot_Nbre & " Contre-plaque" & IIf(ENC_PlaqAmePot_Nbre > 1, "s", "") & " e=" & EpRaidAme
                    End If
                    gldir(0)
                    glorg(e_lorg.sup_gauche)
                    gmove(0, y1 - poto.tf)
                    glabel(w)
                End If
                gldir(90)
                glorg(e_lorg.inf_gauche)
                ' With no upstand side, the rest is skipped.
                If coteACR = 0 Then Exit Sub
                w = " " & RepElt(gacro, agam, aref, acro, -1)
                If BL1_Acro_AffLng Then
                    ' The length runs from the upstand top to yp2, rounded by CInt.
                    w &= " long" & CInt(YhautAcr - yp2)
                End If
                gmove(poto.h / 2 * coteACR, ybasacr)
                glabel(w)
                If BL1_AffNiv Then
                    GCotAlt(poto.h / 2 * coteACR, yp2, 4 * dc * coteACR, yp2)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Entry point for drawing the joint on the device qtyp (qfic as an optional file). It computes
    ''' both beams, the column web-plate limits, the vertical extents, bolt-row levels, haunches and
    ''' bolt positions. It then sets up the page, scale and zoom, draws the elevation if enabled and
    ''' then the plate views.
    ''' </summary>
    Public Sub MLgraph_BL(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        Dim csd As Single
        Dim angdr, anggr As Single
        Dim tgd, tgg, csg As Single

        Dim angp As Single
        Dim erpts, trpts As Short, Coiffe As Short         'tr.pts,er.pts
        Dim dyr As Single
        Dim erpti, trpti As Short
        Dim yp, yp2 As Single
        Dim YpotSup As Single, yass2 As Single
        Dim Yrdsup As Single
        Dim y1, y3 As Single
        Dim ybasacr, YhautAcr2, XX As Single

        Dim M As Short ':tr.poto,er.poto
        Dim coteACR As Short
        Dim l As Short
        Dim w As String = ""
        Dim hapot, xdraid, xgraid As Single

        Dim yrdinf, y2s As Single
        Dim errp As Boolean


        ini_OA()

        'Test BL
        BL1_test(errp)
        ' When neither the elevation nor the plate view is requested, both are turned on.
        If Not BL1_elev And OA.VPLA_Pos = 0 Then
            BL1_elev = -1
            OA.VPLA_Pos = 1
        End If

        'Calculs des sollicitations 
        BL1_Init_SigAdm()

        'Debut Trav

        Dim ysat As Single = yacro * 1000
        yass2 = ATT_info(1).noe_Y
        ' This particular sentinel value is read as level 0. The level is then scaled by 1000 to
        ' the drawing's units.
        If yass2 = -2147484.0F Then yass2 = 0
        yass2 = yass2 * 1000

        Dim ysatd As Single = yass2 + dyd
        ' Side sign 1 is the right beam and -1 the left. The call returns the slope angle, its
        ' tangent and cosine, and the beam corner points in xtd/ytd.
        BL_CalculTrav(ysatd, 1, angD, angdr, Rend, Pld, tgd, csd, trad, trdb, xtd, ytd)

        XdebTrD = Gxlogphy(xtd(2))
        YdebTrD = Gylogphy((ytd(2) + ytd(3)) / 2)
        XfinTrD = Gxlogphy(xtd(1))
        YFinTrD = Gylogphy((ytd(1) + ytd(4)) / 2)
        ' The height in device units of the beam end at corners 2 and 3.
        h2TrD = Math.Abs(Gylogphy(ytd(2)) - Gylogphy(ytd(3)))

        ysatd = yass2 + dyG
        BL_CalculTrav(ysatd, -1, angg, anggr, Reng, plg, tgg, csg, trag, trgb, xtg, ytg)

        XfinTrG = Gxlogphy(xtg(2))
        YfinTrG = Gylogphy((ytg(2) + ytg(3)) / 2)
        XdebTrG = Gxlogphy(xtg(1))
        YdebTrG = Gylogphy((ytg(1) + ytg(4)) / 2)
        h2TrG = Math.Abs(Gylogphy(ytg(2)) - Gylogphy(ytg(3)))



        ' Column-to-beam case: the web plate spans from above the higher beam top to below the
        ' lower haunch bottom, with a margin of plate thickness + 2.5·(tf + |r|). For example,
        ' yass2 = 5000, dyd = 0, h = 300, tgd = 0.1 and trdb.h = 400 give yTrav = 5000 + 15 + 200
        ' = 5215.
        If typ_enc1 = e_typ_enc1.POUPOT Then
            Dim yTrav, ysup, yinf, yTrav2 As Single
            yTrav = yass2
            ENC_PlaqAmePot_Ysup = yass2 : ENC_PlaqAmePot_Yinf = yass2
            ENC_PlaqAmePot_PenteSup = 0
            If trdb.h > 0 Then
                yTrav = yass2 + dyd + poto.h / 2 * tgd + trdb.h / 2
                ENC_PlaqAmePot_Ysup = yTrav + Pld.e + 2.5 * (poto.tf + Abs(poto.r))

                ENC_PlaqAmePot_Yinf = yTrav - trdb.h - Rend.sec.h - (Pld.e + 2.5 * (poto.tf + Abs(poto.r)))
                ENC_PlaqAmePot_PenteSup = tgd
            End If
            yTrav2 = yass2
            If trgb.h > 0 Then
                yTrav2 = yass2 + dyG - poto.h / 2 * tgg + trgb.h / 2
                ysup = yTrav2 + plg.e + 2.5 * (poto.tf + Abs(poto.r))
                ' The left beam replaces the top (and slope) only if its top goes higher. The
                ' bottom is then the lower of both sides, unless there is no right beam.
                If ENC_PlaqAmePot_Ysup < ysup Then
                    ENC_PlaqAmePot_Ysup = ysup
                    ENC_PlaqAmePot_PenteSup = tgg
                    yinf = yTrav2 - trgb.h - Reng.sec.h - (plg.e + 2.5 * (poto.tf + Abs(poto.r)))
                    If trdb.h > 0 Then
                        ENC_PlaqAmePot_Yinf = mini(yinf, ENC_PlaqAmePot_Yinf)
                    Else
                        ENC_PlaqAmePot_Yinf = yinf
                    End If
                End If
            End If
            ' yp2, the higher beam top, is where the cap or upstand base sits.
            If yTrav > yTrav2 Then
                yp2 = yTrav
            Else
                yp2 = yTrav2
            End If
            If Pcontinu = e_ColumnContinuity.ACR Then
                ' The upstand goes on the side without a beam. It is left out when agam is empty
                ' or the assembly lies above the upstand top.
                If trag.h = 0 Then coteACR = -1
                If trad.h = 0 Then coteACR = 1
                If agam = "" Or yass2 > ysat Then coteACR = 0
            End If
            If Pcontinu <> e_ColumnContinuity.CONTINU Then
                ' The cap stiffener thickness comes from the plates of the present beams; the
                ' right plate wins if both are set.
                If trag.h > 0 And plg.rdsup.ep > 0 Then erpts = plg.rdsup.ep
                If trad.h > 0 And Pld.rdsup.ep > 0 Then erpts = Pld.rdsup.ep
            End If
            ' The sloped web-plate top is kept only for a capped column with a single beam.
            If Pcontinu <> e_ColumnContinuity.COIFFE Or (trgb.h > 0 And trdb.h > 0) Then
                ENC_PlaqAmePot_PenteSup = 0
            End If
        End If
        'Calculs environnements Traverses

        yp = yass2 + dyd + (poto.h / 2 + Pld.e) * tgd
        y2s = yp
        Dim y1d, y1g, y2sg, y3g As Single
        ' Lowest right point: beam bottom, then haunch depth, then only a negative rxi.b offset
        ' (mini with 0), then the extended lower bolt distance.
        y1d = y2s - trdb.h - Rend.sec.h - mini(Pld.rxi.b, 0) - Pld.srxi.a


        y1 = y1d
        y2sg = yass2 + dyG - (poto.h / 2 + plg.e) * tgg
        ' y1 and y3 end up as the lowest and highest points of both sides. The left side is only
        ' counted when the left beam has depth.
        y3 = y2s + trdb.h + mini(Pld.rxs.b, 0) + Pld.srxs.a
        If trag.h > 0 Then

            y1g = y2sg - trgb.h - Reng.sec.h - mini(plg.rxi.b, 0) - plg.srxi.a
            If y1g < y1 Then y1 = y1g


            y3g = y2sg + trgb.h + mini(plg.rxs.b, 0) + plg.srxs.a

            If y3 < y3g Then y3 = y3g
        End If
        ' Bolt-row levels relative to the beam. An extended row is set to one row (n = 1) only
        ' when its distance a is positive.
        Pld.sr1.Y = y2s + (trad.h / 2 - trad.tf) / csd - Pld.sr1.a
        Pld.sr2.Y = y2s - trdb.h / 2 - Pld.sr2.a
        If Pld.srxi.a > 0 Then
            Pld.srxi.n = 1
            Pld.srxi.Y = y2s - trdb.h / 2 - Pld.srxi.a
        End If
        If Pld.srxs.a > 0 Then
            Pld.srxs.n = 1
            Pld.srxs.Y = y2s + trdb.h / 2 + Pld.srxs.a
        End If

        plg.sr1.Y = y2sg + (trag.h / 2 - trag.tf) / csg - plg.sr1.a
        plg.sr2.Y = y2sg - trgb.h / 2 - plg.sr2.a
        If plg.srxi.a > 0 Then
            plg.srxi.n = 1
            plg.srxi.Y = y2sg - trgb.h / 2 - plg.srxi.a
        End If
        If plg.srxs.a > 0 Then
            plg.srxs.n = 1
            plg.srxs.Y = y2sg + trgb.h / 2 + plg.srxs.a
        End If
        'Renfort Inf
        BL_CalculRen(Pld, trad, xtd(3), ytd(3), angdr, Rend, 1, xARd, yARd, xSRd, ySRd, xRRd, yRRd, xRTd, yRTd)

        If Rend.sec.h > 0 Then
            ' With a haunch, the row below the flange is placed from the haunch's lower flange;
            ' without one, from the beam's lower flange.
            If Pld.src.a > 0 Then Pld.src.Y = y2s - trdb.h / 2 - Rend.sec.h + Rend.sec.tf + Pld.src.a
        Else
            If Pld.src.a > 0 Then Pld.src.Y = yp - trdb.h / 2 + trdb.tf + Pld.src.a
        End If
        BL_CalculRen(plg, trag, xtg(3), ytg(3), anggr, Reng, -1, xARg, yARg, xSRg, ySRg, xRRg, yRRg, xRTg, yRTg)

        If Reng.sec.h > 0 Then
            If plg.src.a > 0 Then plg.src.Y = y2sg - trgb.h / 2 - Reng.sec.h + Reng.sec.tf + plg.src.a
        Else
            If plg.src.a > 0 Then plg.src.Y = y2sg - trgb.h / 2 + trgb.tf + plg.src.a
        End If

        ' Fills ybd and ybg, the bolt-row levels used by ElevTrav and BL1_platine.
        BL_CalculYb(ybd, Rend, Pld)
        BL_CalculYb(ybg, Reng, plg)

        Select Case tra
            Case "G"
                ' plx takes the plate for the side given by tra; any other value leaves it
                ' unchanged.
                plx = plg
            Case "D"
                plx = Pld
        End Select


        Ginit(qtyp, qfic)
        If qtyp = e_Periph_graph.ecran Then Gclear()

        LicenseEDU_GraphicMSG()
        Gdegre()
        If Math.Abs(qtyp) <> e_Periph_graph.microfiche Then

            'SigmaAdm_MSG
            If sys(20) = 1 Then BL_GRAPH.MsgAssOK(0, okass, BL1_MsgDétailIncorrect())

            Select Case Aff_Tpl(nutpl)
                Case 2
                    TPL_draw(qtyp)
                Case 1
                    MLcartouche(qtyp)
                Case 0
                    Aff_Titre_Graphique(qtyp)
            End Select
        End If

        ' A scale below 0.1 falls back to 1.
        If taille < 0.1 Then taille = 1
        CMN_PTQ_ATT.GCsizeTXT(0)
        ' dc is the character height and dg three times it; both are used to space dimensions.
        dc = Ghcar2()
        dg = 3 * dc
        If Not NoZoomAuto Then LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

        Gangle(30)


        If BL1_elev Then
            ' ysat, the upstand top, is passed as YhautAcr.
            Elev(M, angp, angdr, anggr, YpotSup, yass2, dyr, erpts, trpts, Yrdsup, yp2, y1, y3, Coiffe, ybasacr, ysat, YhautAcr2, XX, coteACR, erpti, trpti, yrdinf, y2s, hapot, xgraid, xdraid, l, csd, w)
        End If

        If OA.VPLA_Pos Then
            ' The left plate view is drawn only in the column-to-beam case.
            If trag.h > 0 And typ_enc1 = e_typ_enc1.POUPOT Then BL1_platine(-1, xg, y2sg, ybg, trgb, Reng, plg, anggr)

            If trad.h > 0 Then BL1_platine(1, xd, y2s, ybd, trdb, Rend, Pld, angdr)
        End If

        If qtyp <> e_Periph_graph.ecran Then galpha()
    End Sub

    ''' <summary>
    ''' Sets the extents of the elevation and top views. The margins come from column and beam
    ''' sizes, and the top view is placed on the side the right beam slopes toward. cs and tg are
    ''' the cosine and tangent of the beam slope.
    ''' </summary>
    Private Sub A13_InitGraph(ByVal fVueElev As Boolean, ByVal fVuePlatine As Boolean, ByVal cs As Single, ByVal tg As Single)
        With VueElev
            .X = 0
            .Y = 0
            VueDessus.dxg = 2 * trdb.h
            VueDessus.DxD = 2 * trdb.h
            VueDessus.DyInf = 2 * trdb.b

            VueDessus.DySup = 2 * trdb.b
            If angD >= 0 Then
                .dxg = poto.h
                .DxD = poto.h * 1.5
                VueDessus.X = .X + trdb.h * 1.5 + 150
            Else
                .dxg = poto.h * 1.5
                .DxD = poto.h
                VueDessus.X = .X - trdb.h * 1.5 - 150
            End If
            ' The upper margin covers the rise over the wider horizontal margin plus twice the
            ' column depth measured along the slope.
            .DySup = maxi(.DxD, .dxg) * Math.Abs(tg) + poto.h / cs * 2
            .DyInf = trad.h

            VueDessus.Y = .Y - .DyInf + trdb.b / 2 - 200
            If fVueElev Then MaxiVue(VueElev)
            If fVuePlatine Then MaxiVue(VueDessus)
        End With
    End Sub

End Module
