' Builds the report lines for a base-plate check and draws the related parts in side, top and
' elevation views. The text routine appends entries to Lin at the advancing index nlin under the
' headings POTEAU, PLATINE, PRESCELLEMENT, TIGES and BECHE, and finishes by passing every entry
' through COMMUN.MsgNum. The drawing routines read shared module state: pied, don2.R_Art, Epla,
' epcal, DxPlatine, ixG/ixD and the File1/file2/file3 counts. They emit geometry through GRAPH
' primitives, mirroring shapes with a side loop over -1 and +1. DessinTigesElev calls dessinTige,
' which repeats each outline for every active row; DessinTigesCote zeroes DxPlatine around its
' DessinTigeAmorce calls and restores it afterwards.
Imports Microsoft.VisualBasic.Compatibility

Partial Module BL02_module_PIEDS


    '**********************************************************************
    '''''''''''''''''''''''''''  D E S S I N    ''''''''''''''''''''''''''' 
    '**********************************************************************

    Private Sub BL02_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)
        '***********************************************************************************************
        Dim A_Pla As Single
        Dim nb As Short
        Dim sInc As String
        Dim D_Bec, B_Pla As Single
        Dim tigeF, tigeG, tigeH As TTige
        Dim txv As Single
        Dim txt As String
        Dim w1 As String = ""
        Dim w2 As String = ""
        tigeF = New TTige(0)
        tigeG = New TTige(0)
        tigeH = New TTige(0)
        ' The three rod groups are filled here; their counts and diameters drive the TIGES section
        ' further down.
        Init_TigesFiles(tigeG, tigeH, tigeF, 0, 0)
        ' qval(2,k) values are scaled by 10 here, and A_Pla and B_Pla are divided by 1000 again
        ' when passed to valDIM for display.
        A_Pla = qval(2, 1) * 10
        B_Pla = qval(2, 2) * 10
        D_Bec = qval(2, 34) * 10
        sInc = "  "
        ' The whole POTEAU/PLATINE block is written only when at least one plate dimension is
        ' positive; Epla is shared module state, not read from qval.
        If A_Pla > 0 Or B_Pla > 0 Or Epla > 0 Then
            If pied.PotoArt_ame_Ntmax > 0 Then
                nlin = nlin + 1
                Lin(nlin) = "POTEAU"
                ' The ratio of actual to maximum traction goes to w1w2, which returns the strings
                ' w1 and w2. w1 is placed between the actual value and the limit, and w2 after the
                ' unit.
                txv = pied.PotoArt_Nt / pied.PotoArt_ame_Ntmax
                w1w2(txv, nlin, w1, w2)
                nlin = nlin + 1
                Lin(nlin) = sInc & "Ame traction =" & RTF_module.valEFP(pied.PotoArt_Nt, False) & w1 & RTF_module.valEFP(pied.PotoArt_ame_Ntmax, False) & RTF_module.Unit_EFP() & w2
            End If
            ' The material number falls back to BL01_module.poto_numat when Pied_numat is zero.
            nb = Pied_numat
            If nb = 0 Then
                nb = BL01_module.poto_numat
            End If
            txt = ""
            ' The material name is appended to the dimensions only when the material is not
            ' COMMUN.nuMatAcier.
            If nb <> COMMUN.nuMatAcier Then
                txt = " " & COMMUN.NomMateriau(nb)
            End If
            ' The double increment skips one slot, which this routine leaves unassigned, so a gap
            ' separates the previous section from the PLATINE heading.
            nlin = nlin + 1
            nlin = nlin + 1
            Lin(nlin) = "PLATINE"
            nlin = nlin + 1
            Lin(nlin) = sInc & "Dimensions : " & RTF_module.valDIM(A_Pla / 1000, False, False) & "x" & RTF_module.valDIM(B_Pla / 1000, False, False) & "x" & RTF_module.valDIM(Epla / 1000, False, False) & txt
            ' When BL2_EpPla_Out is set, the minimum thickness is reported through message 283,
            ' followed by the plate stress compared with sigmae times psiac.
            If BL2_EpPla_Out Then
                nlin = nlin + 1
                Lin(nlin) = Lin(nlin) & " " & COMMUN.imagev(283, CStr(BL2_EpPla_min), "", "")
                Lin(nlin) = Lin(nlin) & " Sigma=" & VB6.Format(BL2_Pla_Sigma4, "0.00") & ">" & CStr(BOLERO1.sigmae * psiac) & "kg/mm2 !!!!!"
            ElseIf BL2_EpPlaMode > 0 And BL2_Pla_Sigma4 > 0 Then
                ' Stress ratio against the allowed value; for example, Sigma4=12,
                ' Plats_sigmaAdm=16 and psiac=1 give txv=0.75.
                txv = BL2_Pla_Sigma4 / (Plats_sigmaAdm * psiac)
                w1w2(txv, nlin, w1, w2)
                nlin = nlin + 1
                Lin(nlin) = sInc & "Contrainte Acier : " & RTF_module.valPRS(BL2_Pla_Sigma4 * 1000) & w1 & RTF_module.valPRS(Plats_sigmaAdm * psiac * 1000) & RTF_module.Unit_PRS() & w2
            End If
            ' The empty Then branch means the rotation line is written only when BL2_encas is
            ' false and rotmax is nonzero.
            If BL2_encas Or rotmax = 0 Then
            Else
                nlin = nlin + 1
                Lin(nlin) = sInc & "Rotation maxi ELS=" & RTF_module.Format_ROT(rotmax, False)
            End If
            If pied.PRE_e > 0 And pied.TIG.PRE_NoShear Then
                nlin = nlin + 1
                Lin(nlin) = sInc & "Platine soudée sur plaque préscellée"
            End If
            If BETON_Platine_SigmaAdm > 0 Then
                ' The concrete ratio compares qval(2,4)*10 with the admissible stress scaled by
                ' 1000, which is the same scaling used for the displayed limit.
                txv = qval(2, 4) * 10 / (BETON_Platine_SigmaAdm * 1000)
                w1w2(txv, nlin, w1, w2)
                nlin = nlin + 1
                Lin(nlin) = sInc & "Contrainte Béton : " & RTF_module.valPRSba(qval(2, 4) * 10) & w1 & RTF_module.Format_PRSba(BETON_Platine_SigmaAdm * 1000, False) & w2
            End If
        End If
        ' The pre-embedment section is independent of the plate block and appears whenever PRE_e
        ' is positive; PRE_e is divided by 100 for display.
        If pied.PRE_e > 0 Then
            nlin = nlin + 1
            nlin = nlin + 1
            Lin(nlin) = "PRESCELLEMENT"
            txt = sInc & "Epaisseur " & RTF_module.Format_DIM(pied.PRE_e / 100, False, RTF_module.e_ZeroMode.formated)
            If pied.PRE_Pdia_tx > 0 Then
                txt = txt & " (" & RTF_module.Format_TX(pied.PRE_Pdia_tx, False) & ")"
            End If
            nlin = nlin + 1
            Lin(nlin) = txt
            If pied.Calage_Ep > 0 Then
                nlin = nlin + 1
                ' The "#112#" token is left in the text here; the final MsgNum pass receives it
                ' along with every other line.
                Lin(nlin) = sInc & "#112# : " & RTF_module.Format_DIM(pied.Calage_Ep, False, RTF_module.e_ZeroMode.formated)
            End If
        End If
        ' Rod total: each G and H rod counts twice, plus the F rods. For example, G=2, H=1 and F=1
        ' give (2+1)*2+1=7.
        nb = (tigeG.n + tigeH.n) * 2 + tigeF.n
        If nb > 0 And tigeG.d > 0 Then
            nlin = nlin + 1
            nlin = nlin + 1
            Lin(nlin) = CStr(nb) & "TIGES"
            ' The heading line's decorations come from pied.Tige_TxMax, the overall rod ratio,
            ' rather than from a ratio computed here.
            w1w2(pied.Tige_TxMax, nlin, w1, w2)
            nlin = nlin + 1
            ' Diameter and hole size are taken from tigeG only; dtr is divided by 1000 for
            ' Format_DIM.
            Lin(nlin) = sInc & "Diametre " & CStr(tigeG.d) & " Classe " & COMMUN.ChgComma(CStr(qval(2, 6)), "", "", "", "", "", "") & " trou=" & RTF_module.Format_DIM(tigeG.dtr / 1000, False, RTF_module.e_ZeroMode.formated) & w2
        End If
        ' The BECHE section needs a positive D_Bec and a shear value qval(2,36) greater than 0.01
        ' in absolute value.
        If D_Bec > 0 And Math.Abs(qval(2, 36)) > 0.01 Then
            nlin = nlin + 1
            nlin = nlin + 1
            Lin(nlin) = "BECHE"
            ' A nonzero BL2_NoEffHoriz replaces the shear and concrete checks with two explanatory
            ' lines.
            If BL2_NoEffHoriz <> 0 Then
                nlin = nlin + 1
                Lin(nlin) = sInc & "Les efforts horizontaux sont directement repris"
                nlin = nlin + 1
                Lin(nlin) = sInc & "par une dalle ou un autre dispositif"
            Else
                txv = beche_txtrv
                w1w2(txv, nlin, w1, w2)
                nlin = nlin + 1
                Lin(nlin) = sInc & "Cisaillement     :" & RTF_module.valEFP(qval(2, 36) / 1000, False) & w1 & RTF_module.Format_EFP(beche_Vadm_mini / 1000, False, RTF_module.e_ZeroMode.formated) & w2
                ' The concrete check reuses txv and w1/w2, so the shear line's decorations are
                ' computed before they are overwritten.
                txv = BECHE_SigmaB / BETON_SigmaAdm
                w1w2(txv, nlin, w1, w2)
                nlin = nlin + 1
                Lin(nlin) = sInc & "Contrainte Béton :" & RTF_module.valPRSba(BECHE_SigmaB * 1000) & w1 & RTF_module.Format_PRSba(BETON_SigmaAdm * 1000, False) & w2
            End If
        End If
        ' The loop starts at 1, not at the incoming nlin, so lines written before this call are
        ' passed through MsgNum again along with the new ones; nb is reused as the counter.
        For nb = 1 To nlin
            Lin(nb) = COMMUN.MsgNum(Lin(nb), False)
        Next
    End Sub

    ''' <summary>
    ''' Draws a dashed five-point outline on each side of the web, only when hidden lines are
    ''' enabled, the angle is 90, d_ext_raid lies strictly between 0 and poto.h, and BL2_encas is
    ''' false.
    ''' </summary>
    Private Sub BL2_CoteRaidArt(ByRef xv As Single, ByRef yv As Single)
        Dim coin As Single
        Dim side As Short
        Dim xx(10) As Single
        Dim yy(10) As Single
        If Not BL2_Côté_AffLignesCachées Then Exit Sub
        If don2.R_Art.ang = 90 And 0 < don2.R_Art.d_ext_raid And don2.R_Art.d_ext_raid < BL01_module.poto.h And Not BL2_encas Then
            GRAPH.GDrawStyle(COMMUN.e_drawstyle.Tiret)
            GRAPH.GDrawWidth1()
            ' The chamfer is a quarter of the smaller of width and height; for example, 80 and 120
            ' give coin=20.
            coin = Math2d.mini(don2.R_Art.larg_cal, don2.R_Art.haut_cal) / 4
            If don2.R_Art.txtrv > 1 Then
                GRAPH.Gtrait(GRAPH.TraitRuin)
            End If
            ' side -1 and +1 mirror the outline about xv, starting from the web face at tw/2.
            For side = -1 To 1 Step 2
                xx(1) = xv + BL01_module.poto.tw / 2 * side
                yy(1) = yv
                xx(2) = xx(1) + don2.R_Art.larg_cal * side
                yy(2) = yy(1)
                xx(3) = xx(2)
                ' The outer edge stops coin short of the full height so that point 4 forms a
                ' 45-degree chamfer back towards the web.
                yy(3) = yy(2) + don2.R_Art.haut_cal - coin
                xx(4) = xx(3) - coin * side
                yy(4) = yy(2) + don2.R_Art.haut_cal
                xx(5) = xx(1)
                yy(5) = yy(4)
                GRAPH.Gpolyline(5, xx, yy, True)
            Next
            ' The solid style is restored, because the dashed style set above would otherwise
            ' carry over to later drawing.
            GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If
    End Sub

    ''' <summary>
    ''' In the top view, two rectangles are drawn for each active side sx (one that equals ixG or
    ''' ixD). Each sits d_ext_raid_cal/2 from centre plus DxPlatine; its width -ep_obliq*sx points
    ''' inward and its length larg_cal*sy runs outward from the web face.
    ''' </summary>
    Private Sub BL2_DessusRaidArt(ByRef xv As Single, ByRef yv As Single)
        If don2.R_Art.ang = 90 And 0 < don2.R_Art.d_ext_raid_cal And don2.R_Art.d_ext_raid_cal < BL01_module.poto.h And Not BL2_encas Then
            If don2.R_Art.txtrv > 1 Then
                GRAPH.Gtrait(GRAPH.TraitRuin)
            End If
            Dim sx As Short
            For sx = -1 To 1 Step 2
                If sx = ixG Or sx = ixD Then
                    Dim sy As Short
                    For sy = -1 To 1 Step 2
                        GRAPH.GIrectangle(don2.R_Art.d_ext_raid_cal / 2 * sx + xv + DxPlatine, yv + BL01_module.poto.tw / 2 * sy, -don2.R_Art.ep_obliq * sx, don2.R_Art.larg_cal * sy)
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub BL2_ElevRaidArt(ByRef xv As Single, ByRef yv As Single, ByRef hpla As Single)
        Dim rad, dy, dext, lg As Single
        Dim side, ip As Short
        Dim ytop, dx As Single
        Dim xp(4) As Single
        Dim xcot As Single
        Dim yp(4) As Single
        dext = don2.R_Art.d_ext_raid_cal
        ' Angles outside the range 0 to 90 (exclusive of 0, inclusive of 90) draw nothing.
        If don2.R_Art.ang <= 0 Or don2.R_Art.ang > 90 Then Exit Sub
        rad = Math2d.D2R(don2.R_Art.ang)
        ' Vertical dimensions are placed to the right of the larger of hpla and poto.h, offset by
        ' dg.
        xcot = xv + Math2d.maxi(hpla, BL01_module.poto.h) / 2 + dg
        ' With one side absent, the length spans the whole gap; with both sides it is half. For
        ' example, h=300, dext=100 and tf=10 give 190 or 90.
        If ixG = 0 Or ixD = 0 Then
            lg = BL01_module.poto.h - dext - BL01_module.poto.tf
        Else
            lg = (BL01_module.poto.h - dext) / 2 - BL01_module.poto.tf
        End If
        Dim ycot As Single
        GRAPH.TraitTx(don2.R_Art.txtrv, BL_GRAPH.PlaTrait, False)
        ' Inclined case: dx and dy offset the outline by ep_obliq perpendicular to the slope,
        ' giving a parallelogram.
        If don2.R_Art.ang < 90 Then
            dy = Math.Cos(rad) * don2.R_Art.ep_obliq
            dx = Math.Sin(rad) * don2.R_Art.ep_obliq
            For side = -1 To 1 Step 2
                If side = ixG Or side = ixD Then
                    xp(1) = dext / 2
                    yp(1) = pied.PRE_e
                    xp(2) = xp(1) + lg
                    yp(2) = lg * Math.Tan(rad)
                    xp(3) = xp(2) - dx
                    yp(3) = yp(2) + dy
                    xp(4) = xp(1) - dx
                    yp(4) = yp(1) + dy
                    ' The local points are mirrored by side, then shifted by xv+DxPlatine
                    ' horizontally and by yv vertically.
                    For ip = 1 To 4
                        xp(ip) = xv + xp(ip) * side + DxPlatine
                        yp(ip) = yp(ip) + yv
                    Next
                    GRAPH.Gpolyline(4, xp, yp, True)
                End If
            Next
            ' yp(3) is computed the same way for both sides, so the last drawn side gives the
            ' common top height.
            ytop = yp(3)
            ' The horizontal plate spans between the inner flange faces at ±(h/2-tf), and its
            ' stroke is scaled by the ratio sig_Rhoriz/sigmae.
            If don2.R_Art.ep_horiz > 0 Then
                xp(1) = BL01_module.poto.h / 2 - BL01_module.poto.tf
                yp(1) = ytop
                xp(2) = xp(1)
                yp(2) = yp(1) + don2.R_Art.ep_horiz
                xp(3) = -xp(1)
                yp(3) = yp(2)
                xp(4) = xp(3)
                yp(4) = yp(1)
                GRAPH.TraitTx(don2.R_Art.sig_Rhoriz / BOLERO1.sigmae, BL_GRAPH.PlaTrait, False)
                GRAPH.Gpolyline(4, xp, yp, True)
            End If
            ' Dimensions are a vertical one from PRE_e to ytop and a horizontal one across dext,
            ' placed dg/2 above PRE_e.
            If OA.AffCota Then
                yp(1) = pied.PRE_e
                yp(2) = ytop
                BL_GRAPH.GcotV(1, yp, xcot, 4, 0.5, 0.5, 0, 90, 1)
                GRAPH.glorg(CONSTANT.e_lorg.inf_gauche)
                ycot = pied.PRE_e + dg / 2
                xp(1) = -dext / 2
                xp(2) = -xp(1)
                BL_GRAPH.GcotH(1, ycot, xp, 0, 1)
            End If
        Else
            ' At exactly 90 degrees, each active side gets a vertical rectangle of height haut_cal
            ' starting at PRE_e, with its thickness pointing inward.
            For side = -1 To 1 Step 2
                If side = ixG Or side = ixD Then
                    GRAPH.GIrectangle(xv + dext / 2 * side + DxPlatine, yv + pied.PRE_e, -don2.R_Art.ep_obliq * side, don2.R_Art.haut_cal)
                End If
            Next
            If OA.AffCota Then
                yp(1) = pied.PRE_e + Epla
                yp(2) = yp(1) + don2.R_Art.haut_cal
                BL_GRAPH.GcotV(1, yp, xcot, 4, 0.5, 0.5, 0, 90, 1)
                GRAPH.glorg(CONSTANT.e_lorg.inf_gauche)
                ycot = pied.PRE_e + don2.R_Art.haut_cal + dg / 2
                ' Each end of the horizontal dimension moves inward by tf where that side is
                ' absent (ixG or ixD equal to 0), or by ep_obliq where a plate is present.
                xp(1) = -dext / 2 + IIf(ixG = 0, BL01_module.poto.tf, don2.R_Art.ep_obliq) + DxPlatine
                xp(2) = dext / 2 - IIf(ixD = 0, BL01_module.poto.tf, don2.R_Art.ep_obliq) + DxPlatine
                BL_GRAPH.GcotH(1, ycot, xp, 0, 1)
            End If
        End If
    End Sub

    Private Sub DessinTigeAmorce(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        ' No drawing happens when qval(2,23) is zero; the same guard appears in every rod routine.
        If qval(2, 23) = 0 Then Exit Sub
        GRAPH.PEN_set(COMMUN.penHIDENLINES, (pied.Tige_TxMax > 1), False)
        Dim side As Short
        Dim rayon As Single = tige.dtr / 2
        Dim xt, ysup As Single
        For side = -1 To 1 Step 2
            ' Hole edges at ±RTrouPLA run through the plate thickness from yv+epcal; pre-embedment
            ' edges at ±dtr/2 go down from y=0 by PRE_e*10.
            xt = xv + side * RTrouPLA
            GRAPH.gmove(xt + DxPlatine, yv + epcal)
            GRAPH.gidraw(0, Epla)
            If pied.PRE_e > 0 Then
                xt = xv + side * rayon
                GRAPH.gmove(xt + DxPlatine, 0)
                GRAPH.gidraw(0, -pied.PRE_e * 10)
            End If
        Next
        ' With BL2_AffTige at zero, only the hole lines above are drawn.
        If BL2_AffTige = 0 Then Exit Sub
        ysup = yv + tige.Lsup
        If OA.Axe Then
            GRAPH.PEN_set(COMMUN.penAXE, False, False)
            If pied.Tige_TxMax > 1 Then
                GRAPH.Gcolor(GRAPH.TraitRuin.DrawColor)
            End If
            GRAPH.GLine(xv, ysup, xv, yv + yCoupeTige)
            GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If
        rayon = tige.d / 2
        GRAPH.PEN_set(COMMUN.penBOU, False, False)
        If pied.Tige_TxMax > 1 Then
            GRAPH.Gtrait(GRAPH.TraitRuin)
        End If
        xt = xv
        ' Three lines draw the rod outline, left side, top and right side, leaving it open at
        ' yCoupeTige.
        GRAPH.GLine(xt - rayon, yv + yCoupeTige, xt - rayon, ysup)
        GRAPH.GLine(xt - rayon, ysup, xt + rayon, ysup)
        GRAPH.GLine(xt + rayon, ysup, xt + rayon, yv + yCoupeTige)
    End Sub

    Private Sub DessinTigesCote(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        If qval(2, 23) = 0 Then Exit Sub
        ' DxPlatine is saved and zeroed so that DessinTigeAmorce applies no plate offset in this
        ' view, then restored after the loop.
        Dim dxSave As Single = DxPlatine
        DxPlatine = 0
        Dim it As Short
        For it = 1 To tige.n
            DessinTigeAmorce(xv + tige.zg(it), yv, tige)
        Next
        DxPlatine = dxSave
    End Sub

    Private Sub DessinPlaquettesCote(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        Dim it As Short
        For it = 1 To tige.n
            ' One washer is drawn per rod, at the zg offset of each rod.
            DessinPlaquette(xv + tige.zg(it), yv)
        Next
    End Sub

    Private Sub DessinPlaquette(ByRef X As Single, ByRef Y As Single)
        ' Dimensions in metres are scaled by 1000; for example, 0.05 gives a 50-unit square side.
        Dim cote As Single = pied.Plaquette_Dim_ValCal * 1000
        Dim demi As Single
        Dim ep As Single = pied.Plaquette_Ep * 1000
        demi = cote / 2
        ' The washer rectangle sits on top of the plate, starting at Y+Epla+epcal, and is ep high.
        GRAPH.gmove(X - demi, Y + Epla + epcal)
        GRAPH.gidraw(0, ep)
        GRAPH.gidraw(cote, 0)
        GRAPH.gidraw(0, -ep)
        GRAPH.gidraw(-cote, 0)
    End Sub

    Private Sub DessinPlaquetteDessus(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        Dim cote As Single = pied.Plaquette_Dim_ValCal * 1000
        Dim demi As Single = cote / 2
        Dim it, side As Short
        Dim xc, yc As Single
        ' An xg of zero means a single centre column at xv; otherwise mirrored columns are drawn
        ' at ±xg.
        If tige.xg = 0 Then
            For it = 1 To tige.n
                xc = xv
                yc = yv + tige.zg(it)
                carré(xc, cote, demi, yc)
            Next
        Else
            For side = -1 To 1 Step 2
                For it = 1 To tige.n
                    xc = xv + side * tige.xg
                    yc = yv + tige.zg(it)
                    carré(xc, cote, demi, yc)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' The square starts at X-c2, Y-c2 and is drawn counter-clockwise with side c; it is centred
    ''' only when c2 is half of c.
    ''' </summary>
    Private Sub carré(ByRef X As Single, ByRef c As Single, ByRef c2 As Single, ByRef Y As Single)
        GRAPH.gmove(X - c2, Y - c2)
        GRAPH.gidraw(c, 0)
        GRAPH.gidraw(0, c)
        GRAPH.gidraw(-c, 0)
        GRAPH.gidraw(0, -c)
    End Sub

    Private Sub DessinTigesDessus(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige, Optional ByVal RAYON As Single = 0)
        If qval(2, 23) = 0 Then Exit Sub
        ' The order matters: -1 first becomes dtr/2, and if that result is 0 the next test
        ' replaces it with d/2; any other value is used unchanged.
        If RAYON = -1 Then
            RAYON = tige.dtr / 2
        End If
        If RAYON = 0 Then
            RAYON = tige.d / 2
        End If
        Dim it, side As Short
        If tige.xg = 0 Then
            For it = 1 To tige.n
                GRAPH.Gcercle(xv, yv + tige.zg(it), RAYON)
            Next
        Else
            For side = -1 To 1 Step 2
                For it = 1 To tige.n
                    GRAPH.Gcercle(xv + side * tige.xg, yv + tige.zg(it), RAYON)
                Next
            Next
        End If
    End Sub

    Private Sub DessinPlaquettesElev(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        ' Washers are drawn either once at xv or mirrored at ±xg, following the same column rule
        ' as the top view.
        If tige.xg = 0 Then
            DessinPlaquette(xv, yv)
        Else
            Dim side As Short
            For side = -1 To 1 Step 2
                DessinPlaquette(xv + side * tige.xg, yv)
            Next
        End If
    End Sub

    Private Sub DessinTigesElev(ByRef xv As Single, ByRef yv As Single, ByRef tige As TTige)
        Dim nseg As Short
        Dim diam As Single
        Dim sideAxe, side As Short
        Dim lanc, rc, yaxe As Single
        Dim npt As Short
        Dim rcr, lplq, eplq, ra, rax As Single
        Dim trou As Boolean
        Dim xbar As Single
        Dim cq() As Single
        Dim xw(30) As Single
        Dim XX() As Single
        Dim yw(30) As Single
        ReDim XX(30)
        ReDim cq(2)
        If qval(2, 23) = 0 Then Exit Sub
        ra = tige.d / 2
        ' rax is one unit wider than the rod radius and is handed to dessin2 alongside ra.
        rax = tige.d / 2 + 1
        GRAPH.PEN_set(COMMUN.penHIDENLINES, (pied.Tige_TxMax > 1), False)
        trou = True
        ' This first pass runs with trou True under the hidden-lines pen, before any outline
        ' points, npt or rcr are set.
        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
        trou = False
        GRAPH.PEN_set(COMMUN.penBOU, (pied.Tige_TxMax > 1), False)
        Select Case BL2_AffTige
            Case 2
                ' Full-rod mode: the rod is embedded to a depth lanc=qval(2,23)*10 below y=0, and
                ' yaxe reaches the same depth downward.
                yaxe = -qval(2, 23) * 10
                lanc = qval(2, 23) * 10
                diam = ra * 2
                nseg = 8
                Select Case pied.TIG.typ
                    Case mdl_pieds.e_TypeTige.droite
                        ' Straight rod: a rectangle of width diam from Lsup down to -lanc-PRE_e.
                        rc = 0
                        rcr = 0
                        npt = 4
                        xw(1) = -diam / 2
                        yw(1) = tige.Lsup
                        xw(2) = xw(1)
                        yw(2) = -lanc - pied.PRE_e
                        xw(3) = -xw(1)
                        yw(3) = yw(2)
                        xw(4) = xw(3)
                        yw(4) = yw(1)
                        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
                    Case mdl_pieds.e_TypeTige.crosse2D
                        ' For diam 20, the crosse2D radii are rc about 33.3 and rcr 40.
                        rc = 5 * diam / 3
                        rcr = 2 * diam
                        Crosse(tige, lanc, diam, nseg, rc, rcr, xw, yw, npt)
                        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
                        CotaBarAncr(xbar, rcr, cq)
                    Case mdl_pieds.e_TypeTige.crosse3D
                        ' For diam 20, the crosse3D radii are rc 40 and rcr 60.
                        rc = 2 * diam
                        rcr = 3 * diam
                        Crosse(tige, lanc, diam, nseg, rc, rcr, xw, yw, npt)
                        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
                    Case mdl_pieds.e_TypeTige.plaque
                        ' lplq is twice diam and eplq is 30 percent of that; for diam 20 they are
                        ' 40 and 12. The rod is drawn eplq+diam past the plate top.
                        lplq = 4 * ra
                        eplq = 0.3 * lplq
                        npt = 4
                        xw(1) = -diam / 2
                        yw(1) = tige.Lsup
                        xw(2) = xw(1)
                        yw(2) = -lanc - eplq - diam - pied.PRE_e
                        xw(3) = -xw(1)
                        yw(3) = yw(2)
                        xw(4) = xw(3)
                        yw(4) = yw(1)
                        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
                        xw(1) = lplq
                        yw(1) = -lanc - pied.PRE_e
                        ' YbarAncr records the top of the end plate at -lanc-PRE_e, and the plate
                        ' spans ±lplq over a depth of eplq.
                        YbarAncr = yw(1)
                        xw(2) = xw(1)
                        yw(2) = yw(1) - eplq
                        xw(3) = -xw(1)
                        yw(3) = yw(2)
                        xw(4) = -xw(1)
                        yw(4) = yw(1)
                        dessinTige(tige, yv, trou, rcr, npt, ra, rax, xw, yw, XX, xbar)
                End Select
            Case 1
                ' Stub mode delegates to DessinTigeAmorce, either once at xv or mirrored at ±xg.
                If tige.xg = 0 Then
                    DessinTigeAmorce(xv, yv, tige)
                Else
                    For side = -1 To 1 Step 2
                        DessinTigeAmorce(xv + side * tige.xg, yv, tige)
                    Next
                End If
        End Select
        If OA.Axe Then
            GRAPH.PEN_set(COMMUN.penAXE, False, False)
            If pied.Tige_TxMax > 1 Then
                GRAPH.Gcolor(GRAPH.TraitRuin.DrawColor)
            End If
            ' Axis lines start at (±xg,0) or (0,0), without the xv offset. Outside case 2, yaxe
            ' keeps its default of 0.
            If File1 > 0 Or file2 > 0 Then
                For sideAxe = -1 To 1 Step 2
                    GRAPH.gmove(sideAxe * tige.xg, 0)
                    GRAPH.gidraw(0, yaxe)
                Next
            End If
            If file3 > 0 Then
                GRAPH.gmove(0, 0)
                GRAPH.gidraw(0, yaxe)
            End If
            GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If
    End Sub

    Private Sub dessinTige(ByRef tige As TTige, ByRef yv As Single, ByRef trou As Boolean, ByRef r As Single, ByRef n As Short, ByRef ra As Single, ByRef rax As Single, ByRef xw() As Single, ByRef yw() As Single, ByRef XX() As Single, ByRef xbarAncr As Single)
        Dim side As Short
        Dim xt As Single
        ' Paired rows at ±xg are drawn when File1 or file2 is positive, and a centre row at x=0
        ' when file3 is positive; both can apply in one call.
        If File1 > 0 Or file2 > 0 Then
            For side = -1 To 1 Step 2
                xt = side * tige.xg
                dessin2(yv, trou, r, n, side, xt, ra, rax, xw, yw, XX, xbarAncr)
            Next
        End If
        If file3 > 0 Then
            xt = 0
            side = 1
            dessin2(yv, trou, r, n, side, xt, ra, rax, xw, yw, XX, xbarAncr)
        End If
    End Sub

End Module
