' Draws the column-base drawing. BL02_Graph turns the last results (qval, pied) into plate, grout,
' shear-key, stiffener and rod geometry, in mm. It lays out up to three views, sets up the device
' and the title block, then calls the elevation, side and plan routines. Those routines read
' module-level state that BL02_Graph sets first: Epla, epcal, yPLAinf, RTrouPLA, DxPlatine, the
' view origins and dg. A part is drawn with the TraitRuin pen whenever its ratio exceeds 1 or its
' ruin flag is set. The dimension helpers build X/Y point chains and pass GcotH/GcotV the number
' of spans, which is one less than the number of points.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports IxveLin.BOLERO1
Imports IxveLin.GRAPH
Imports IxveLin.CMN_PTQ_ATT
Imports IxveLin.CONSTANT
Imports IxveLin.COMMUN
Imports IxveLin.BL_GRAPH
Imports IxveLin.Math2d
Imports IxveLin.Calcul_Attaches_Planchers
Partial Module BL02_module_PIEDS

   ''' <summary>
   ''' Side view, centred on VueCote. Heights are offsets from VueCote.Y: grout up to epcal, plate
   ''' up to epcal+Epla, column from YPotoInf to ypotosup. The shear key hangs below yPLAinf, and
   ''' any PRE_e layer lies below VueCote.Y itself.
   ''' </summary>
   Private Sub BL2_VueCote_gosub(ByRef NRaidTra As Short, ByRef NRaidLong As Short, ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige, ByRef TigeFileCen As TTige,
                                 ByRef RaidTra() As TPlatContour, ByRef raidlong() As TPlatContour, ByRef Y() As Single,
                                 ByRef lpla As Single,
                                 ByRef POTO_ruine As Boolean, ByRef BECHE_ruine As Boolean, ByRef PLAT_ruine As Boolean,
                                 ByRef rlon As Single, ByRef rtra As Single, ByRef htra As Single,
                                 ByRef Lbeche As Single, ByRef YPotoInf As Single, ByRef ypotosup As Single)
      Dim i As Short
      Dim Eclip As Boolean
      Dim x1, y1, y2, dx As Single

      Dim x As Single = VueCote.X
      Dim yv As Single = VueCote.Y

      ' The column pen is chosen before DessinProfilCote and reset to PlaTrait afterwards, so the
      ' ruin colour never spills onto the parts drawn later.
      PouSec_draw = BarTrait
      If POTO_ruine Then PouSec_draw = TraitRuin

      ' The column is clipped only when both the elevation-axis option and the axis option are on.
      Eclip = OA.Elev_Axe_P And OA.Axe
      y1 = yv + YPotoInf
      y2 = yv + ypotosup
      DessinProfilCote(x, y1, x, y2, poto, 1, 0, Eclip, BL2_Côté_AffLignesCachées <> 0)
      PouSec_draw = PlaTrait

      If Lbeche > 0 Then
         If BECHE_ruine Then PouSec_draw = TraitRuin
         ' The key is drawn downward from the plate underside. For example, epcal=30 and
         ' Lbeche=100 give a span from yv+30 to yv-70.
         y2 = yv + yPLAinf
         y1 = yv + yPLAinf - Lbeche
         DessinProfilCote(x, y2, x, y1, pBECHE, 1, 1, False, BL2_Côté_AffLignesCachées <> 0)
         PouSec_draw = PlaTrait
      End If

      GRAPH.Gtrait(PlaTrait)

      y1 = yv + YPotoInf
      BL2_CoteRaidArt(x, y1)
      ' The pen is reset after BL2_CoteRaidArt, so the PRE_e rectangle below is drawn with
      ' PlaTrait whatever that routine left set.
      GRAPH.Gtrait(PlaTrait)

      If pied.PRE_e > 0 Then
         ' pied.PRE_e is scaled by 10 like the qval cm values. The layer is drawn below the base
         ' level yv, across the plate width lpla.
         GRAPH.Grectangle(x - (lpla / 2), x + (lpla / 2), yv, yv - (pied.PRE_e * 10), 0, 0)
      End If

      ' The ruin pen is set before the Epla test and stays active for the rods only until PEN_set
      ' replaces it.
      If PLAT_ruine Then GRAPH.Gtrait(TraitRuin)
      If Epla > 0 Then
         GRAPH.Grectangle(x - (lpla / 2), x + (lpla / 2), yv + epcal, yv + epcal + Epla, 0, 0)
      End If

      GRAPH.PEN_set(penBOU, False, False)
      ' Rods switch to the ruin pen when the highest rod ratio exceeds 100 %.
      If pied.Tige_TxMax > 1 Then GRAPH.Gtrait(TraitRuin)

      If TigeFileExt.n > 0 Then DessinTigesCote(x, yv, TigeFileExt)
      If TigeFileInt.n > 0 Then DessinTigesCote(x, yv, TigeFileInt)
      If TigeFileCen.n > 0 Then DessinTigesCote(x, yv, TigeFileCen)

      GRAPH.Gtrait(PlaTrait)
      ' Washers are drawn only if the option is on and their thickness is positive. They use the
      ' same three rod files as the rods.
      If (BL2_Coté_AffPlaquettes <> 0) And (pied.Plaquette_Ep > 0) Then
         If TigeFileExt.n > 0 Then DessinPlaquettesCote(x, yv, TigeFileExt)
         If TigeFileInt.n > 0 Then DessinPlaquettesCote(x, yv, TigeFileInt)
         If TigeFileCen.n > 0 Then DessinPlaquettesCote(x, yv, TigeFileCen)
      End If

      If rlon > 0 Then
         Gtrait(PlaTrait)
         ' The longitudinal stiffeners use the ruin pen when their ratio exceeds 1.
         If (pied.ENC_RAIDL_txtrv > 1) Then
            Gtrait(TraitRuin)
         End If
         Select Case NRaidLong
            Case 1
               ' A stiffener lies in each flange plane, so it is drawn twice, at x-b/2 with j=-1
               ' and at x+b/2 with j=+1.
               For i = -1 To 1 Step 2
                  x1 = x + (poto.b / 2) * i
                  raidlong(1).j = i
                  y1 = yv + YPotoInf
                  BL_GRAPH.DessinPlatCote(x1, y1, raidlong(1))
               Next i
            Case 2
               x1 = x
               raidlong(1).j = 0
               y1 = yv + YPotoInf
               BL_GRAPH.DessinPlatCote(x1, y1, raidlong(1))
         End Select
      End If

      ' Only RaidTra(1) and RaidTra(3) are drawn. They are the two stiffeners at the positive
      ' flange (odd i), one on each z side, and each is placed at x+zg.
      If NRaidTra > 0 Then
         Gtrait(PlaTrait)
         If (pied.ENC_RAIDT_txtrv > 1) Then
            Gtrait(TraitRuin)
         End If
         y1 = yv + YPotoInf + RaidTra(1).yg
         DessinPlatElev(x + RaidTra(1).zg, y1, RaidTra(1))
         y1 = yv + YPotoInf + RaidTra(3).yg
         DessinPlatElev(x + RaidTra(3).zg, y1, RaidTra(3))
      End If

      If (rtra > 0) And (OA.AffCota) Then
         Y(1) = yv + YPotoInf
         Y(2) = Y(1) + htra
         ' The stiffener height htra is dimensioned to the right of the wider of the plate and the
         ' column depth, one dg further out.
         dx = maxi(lpla, poto.h) / 2 + dg
         BL_GRAPH.GcotV(1, Y, x + dx, 4, 0.5, 0.5, 0, 90, 1)
      End If
   End Sub

   ''' <summary>
   ''' Plan view, centred on VueDessus. The plate spans hpla along x, shifted by DxPlatine, and lpla
   ''' along y. The drawing order is column section, shear key, stiffener art, plate, holes, washers
   ''' and rods, then longitudinal and transverse stiffeners, then the dimensions.
   ''' </summary>
   Private Sub BL2_VueDessus_gosub(ByRef TigeFileCen As TTige, ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige, ByRef POTO_ruine As Boolean,
                                   ByRef Lbeche As Single, ByRef BECHE_dx As Single, ByRef BECHE_ruine As Boolean, ByRef hpla As Single, ByRef lpla As Single, ByRef PLAT_ruine As Boolean, ByRef raidlong() As TPlatContour, ByRef NRaidLong As Short, ByRef rtra As Single, ByRef NRaidTra As Short, ByRef RaidTra() As TPlatContour, ByRef X() As Single, ByRef Y() As Single, ByRef ncot As Short, ByRef qtyp As e_Periph_graph)
      Dim i As Short
      Dim RayX, xc, y1, yc As Single
      Dim xv As Single = VueDessus.X
      Dim yv As Single = VueDessus.Y

      ' The column section is drawn with the direction set to 90 degrees. Gldir(0) later restores
      ' it for the plates and stiffeners.
      Glorg(e_lorg.mil_milieu) : Gmove(xv, yv) : Gldir(90)
      If BL2_Dessus_DessinPoteau <> 0 Then
         If POTO_ruine Then GRAPH.Gtrait(TraitRuin) Else GRAPH.Gtrait(BarTrait)
         GRAPH.Rforme(poto, True)
      End If

      ' The shear key is shown only when sys(20)=1 and the option is on. It is drawn dashed,
      ' offset by DxPlatine plus BECHE_dx, and the style goes back to solid afterwards.
      If ((Lbeche > 0) And (sys(20) = 1)) And (BL2_Dessus_Beche <> 0) Then
         GRAPH.Gtrait(PlaTrait) : GRAPH.GDrawWidth1() : GDrawStyle(e_drawstyle.Tiret)
         GRAPH.gmove(xv + DxPlatine + BECHE_dx, yv)
         If BECHE_ruine Then GRAPH.Gtrait(TraitRuin)
         GRAPH.Rforme(pBECHE, True)
         GRAPH.GDrawStyle(e_drawstyle.plein)
      End If

      GRAPH.gldir(0)
      GRAPH.Gtrait(PlaTrait)
      Call BL2_DessusRaidArt(xv, yv)

      GRAPH.Gtrait(PlaTrait)
      If PLAT_ruine Then GRAPH.Gtrait(TraitRuin)
      GRAPH.Grectangle(xv - (hpla / 2) + DxPlatine, xv + (hpla / 2) + DxPlatine, yv - lpla / 2, yv + lpla / 2, 0, 0)
      GRAPH.Gtrait(PlaTrait)

      If (BL2_Dessus_Plaquettes <> 0) And (pied.Plaquette_Ep > 0) Then
         GRAPH.Gtrait(PlaTrait)
         If pied.Tige_TxMax > 1 Then GRAPH.Gtrait(TraitRuin)

         ' With washers shown, the rod files are drawn first with RayX=-1, then the washers, then
         ' the holes (RayX=RTrouPLA) dotted on top.
         RayX = -1
         TigesDessus(TigeFileInt, TigeFileExt, TigeFileCen, RayX, xv, yv)

         GRAPH.Gtrait(PlaTrait)
         If TigeFileExt.n > 0 Then DessinPlaquetteDessus(xv, yv, TigeFileExt)
         If TigeFileInt.n > 0 Then DessinPlaquetteDessus(xv, yv, TigeFileInt)
         If TigeFileCen.n > 0 Then
               DessinPlaquetteDessus(xv + DxPlatine, yv, TigeFileCen)
         End If

         GDrawStyle(e_drawstyle.Point) : GDrawWidth(1)
         RayX = RTrouPLA
         TigesDessus(TigeFileInt, TigeFileExt, TigeFileCen, RayX, xv, yv)
         GRAPH.Gtrait(PlaTrait)
         GDrawStyle(e_drawstyle.plein)
      Else
         ' Without washers, the holes are drawn solid. The RayX=-1 pass is added only when a PRE_e
         ' layer exists.
         If pied.Tige_TxMax > 1 Then GRAPH.Gtrait(TraitRuin)
         RayX = RTrouPLA
         TigesDessus(TigeFileInt, TigeFileExt, TigeFileCen, RayX, xv, yv)

         If pied.PRE_e > 0 Then
                  RayX = -1
                  TigesDessus(TigeFileInt, TigeFileExt, TigeFileCen, RayX, xv, yv)
         End If
      End If

      If BL2_Dessus_Tiges <> 0 Then
         GRAPH.PEN_set(penBOU, False, False)
         If pied.Tige_TxMax > 1 Then GRAPH.Gtrait(TraitRuin)
         ' RayX=0 is the pass for the rods themselves, drawn with the rod pen.
         RayX = 0
         TigesDessus(TigeFileInt, TigeFileExt, TigeFileCen, RayX, xv, yv)
      End If

      GRAPH.Gtrait(PlaTrait)
      If pied.ENC_RAIDL_txtrv > 1 Then GRAPH.Gtrait(TraitRuin)

      Select Case NRaidLong
         Case 1
            For i = -1 To 1 Step 2
               ' As in the side view, NRaidLong=1 means one stiffener in each flange plane, at
               ' y=yv±b/2.
               raidlong(1).j = i : y1 = yv + (poto.b / 2) * i
               Call DessinPlatDessus(xv, y1, raidlong(1))
            Next i

         Case 2
            y1 = yv
            For i = 1 To NRaidLong
               raidlong(i).j = 0
               Call DessinPlatDessus(xv, y1, raidlong(i))
            Next i
      End Select

      If rtra > 0 Then
         Gtrait(PlaTrait)
         If pied.ENC_RAIDT_txtrv > 1 Then
            Gtrait(TraitRuin)
         End If
         For i = 1 To NRaidTra
            ' Transverse stiffeners are placed by their own xg and zg. BL02_Graph sets these to
            ' ±(h-tf)/2 and ±ldeb, so each flange gets one on each side.
            Call DessinPlatDessus(xv + RaidTra(i).xg, yv + RaidTra(i).zg, RaidTra(i))
         Next i
      End If

      If OA.AffCota Then
         ' The locals xc, yc and i are passed only as scratch variables for CotaVueDessus.
         Call CotaVueDessus(TigeFileInt, TigeFileExt, TigeFileCen, X, Y, hpla, lpla, xv, yv, xc, yc, ncot, i)
      End If

   End Sub

   ''' <summary>
   ''' Draws the three rod files with the same RayX. Only the centre file is shifted by DxPlatine;
   ''' the outer and inner files are drawn about xv.
   ''' </summary>
   Private Sub TigesDessus(ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige, ByRef TigeFileCen As TTige, ByRef RayX As Single, ByRef xv As Single, ByRef yv As Single)
      Dim x1 As Single

      If TigeFileExt.n > 0 Then DessinTigesDessus(xv, yv, TigeFileExt, RayX)
      If TigeFileInt.n > 0 Then DessinTigesDessus(xv, yv, TigeFileInt, RayX)
      If TigeFileCen.n > 0 Then
         x1 = xv + DxPlatine
         DessinTigesDessus(x1, yv, TigeFileCen, RayX)
      End If
   End Sub

   ''' <summary>
   ''' Places the plan dimensions: rod chains above and to the right of the plate, and
   ''' column-to-plate and overall plate chains below and to the left. Each chain sits dg to 2dg
   ''' beyond the larger of the plate and the column.
   ''' </summary>
   Private Sub CotaVueDessus(ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige, ByRef TigeFileCen As TTige, ByRef X() As Single, ByRef Y() As Single, ByRef hpla As Single, ByRef lpla As Single, ByRef xv As Single, ByRef yv As Single, ByRef xc As Single, ByRef yc As Single, ByRef ncot As Short, ByRef i As Short)

      If (lpla > 0) And (hpla > 0) Then
         yc = yv + maxi(lpla, poto.b) / 2 + dg

         ' The chain runs plate edge, rods, plate edge. For example, with xv=0, DxPlatine=0,
         ' hpla=400 and xg=150, X is -200, -150, 150, 200, which gives 3 spans of 50, 300 and 50.
         X(1) = xv - hpla / 2 + DxPlatine
         If TigeFileExt.n > 0 Then
            X(2) = xv - TigeFileExt.xg + DxPlatine
            X(3) = xv + TigeFileExt.xg + DxPlatine
            ncot = 2
         ElseIf TigeFileInt.n > 0 Then
            X(2) = xv - TigeFileInt.xg + DxPlatine
            X(3) = xv + TigeFileInt.xg + DxPlatine
            ncot = 2
         ElseIf TigeFileCen.n > 0 Then
            X(2) = xv + DxPlatine
            ncot = 1
         Else
            ncot = 0
         End If

         If ncot > 0 Then
            ' Spans = points-1: the two edge points plus 1 or 2 rod points.
            ncot = ncot + 1
            X(ncot + 1) = xv + hpla / 2 + DxPlatine
            GRAPH.Glorg(e_lorg.inf_milieu)
            BL_GRAPH.GcotH(ncot, yc, X, 0, 1)
         End If

         ' The column-versus-plate chain sits 2dg below the plate. The overall dimension at 265 is
         ' a further dg below it, so the two never overlap.
         yc = yv - maxi(lpla, poto.b) / 2 - (2 * dg)
         ' This chain is drawn only if the column is narrower than the plate; otherwise the inner
         ' points would coincide with the edges.
         If (BL2_CotPot <> 0) And (poto.h < hpla) Then
            X(1) = xv - hpla / 2 + DxPlatine
            X(2) = xv - poto.h / 2 + DxPlatine
            X(3) = xv + poto.h / 2 + DxPlatine
            X(4) = xv + hpla / 2 + DxPlatine
            GRAPH.Glorg(e_lorg.inf_milieu)
            BL_GRAPH.GcotH(3, yc, X, 0, 1)
         End If

         If BL2_Dessus_AffCot_DimPlatine <> 0 Then
            X(1) = xv - hpla / 2 + DxPlatine
            X(2) = xv + hpla / 2 + DxPlatine
            yc = yc - dg
            GRAPH.Glorg(e_lorg.inf_milieu)
            BL_GRAPH.GcotH(1, yc, X, 0, 1)
         End If

         ' Vertical chains on the left use xc-dg for the column chain and xc-2dg for the overall
         ' plate size, both starting dg/4 outside the widest part.
         xc = xv - maxi(hpla, poto.h) / 2 - dg / 4
         If (BL2_CotPot <> 0) And (poto.b < lpla) Then
            Y(1) = yv + lpla / 2
            Y(2) = yv + poto.b / 2
            Y(3) = yv - poto.b / 2
            Y(4) = yv - lpla / 2
            BL_GRAPH.GcotV(3, Y, xc - dg, 4, 0.5, 0.5, 0, 90, 1)
         End If

         If BL2_Dessus_AffCot_DimPlatine <> 0 Then
            Y(1) = yv + lpla / 2
            Y(2) = yv - lpla / 2
            xc = xc - (2 * dg)
            BL_GRAPH.GcotV(1, Y, xc, 4, 0.5, 0.5, 0, 90, 1)
         End If
      End If

      ' The rod z-chain is built even when the plate sizes are zero. It uses the first non-empty
      ' file in the order outer, inner, centre. For example, lpla=300 with zg=-100 and 100 gives Y
      ' = 150, 100, -100, -150, which is 3 spans.
      Y(1) = yv + lpla / 2

      If TigeFileExt.n > 0 Then
         For i = 1 To TigeFileExt.n
            Y(1 + i) = yv - TigeFileExt.zg(i)
         Next i
         ncot = TigeFileExt.n + 1
      ElseIf TigeFileInt.n > 0 Then
         For i = 1 To TigeFileInt.n
            Y(1 + i) = yv - TigeFileInt.zg(i)
         Next i
         ncot = TigeFileInt.n + 1
      ElseIf TigeFileCen.n > 0 Then
         For i = 1 To TigeFileCen.n
            Y(1 + i) = yv - TigeFileCen.zg(i)
         Next i
         ncot = TigeFileCen.n + 1
      Else
         ' Assigning False to the Short sets ncot to 0, so no chain is drawn.
         ncot = False
      End If

      If ncot > 0 Then
         Y(ncot + 1) = yv - lpla / 2
         xc = xv + maxi(hpla, poto.h) / 2 + (2 * dg)
         BL_GRAPH.GcotV(ncot, Y, xc, 4, 0.5, 0.5, 0, 90, 1)
      End If
   End Sub

   ''' <summary>
   ''' Builds the two text parts of a ratio line. w2 holds the percentage in brackets; for example,
   ''' tx=0.853 gives " (85.30%)" and w1=" &lt; ". Above 1, w1 becomes " &gt; " and w2 gets "
   ''' !!!!!". xai(n_lin_txt) records whether the line is exceeded.
   ''' </summary>
   Private Sub w1w2(ByRef tx As Single, ByRef n_lin_txt As Short, ByRef w1 As String, ByRef w2 As String)
      w2 = " (" + ChgComma(VB6.Format(tx, "0.00%"), "", "", "", "", "", "") + ")"
      If tx <= 1 Then
         w1 = " < "
      Else
         w1 = " > " : w2 = w2 + " !!!!!"
      End If
      xai(n_lin_txt) = (tx > 1)
   End Sub

   Private Sub tx_gosub(ByRef tx As Single, ByRef n_lin_txt As Short, ByRef w2 As String)
      ' Percentage without brackets. For example, tx=1.2 gives "120.00% !!!!!!". The same exceeded
      ' flag is stored in xai.
      w2 = ChgComma(VB6.Format(tx * 100, "0.00"), "", "", "", "", "", "") & "%" & IIf(tx > 1, " !!!!!!", "")
      xai(n_lin_txt) = (tx > 1)
   End Sub

   ''' <summary>
   ''' Elevation dimensions. The shear-key length and the longitudinal-stiffener height go on the
   ''' right at the same x; one lies below the plate and the other above, so they do not collide.
   ''' The anchorage depth goes on the left, and the level marker also sits on the left.
   ''' </summary>
   Private Sub CotaElev(ByRef hpla As Single, ByRef rlon As Single, ByRef hlon As Single, ByRef ibeche As Short, ByRef Lbeche As Single, ByRef xv As Single, ByRef yv As Single, ByRef ncot As Short, ByRef yPotoInf As Single)
      Dim dx As Single
      Dim Y(3) As Single

      dx = maxi(hpla, poto.h) / 2 + dg

      ncot = 0 '---- beche
      If (ibeche > 0) And (BL2_Elev_AffCot_LongBeche <> False) Then
         Y(1) = yv + yPLAinf - Lbeche
         Y(2) = yv + yPLAinf
         BL_GRAPH.GcotV(1, Y, xv + dx, 4, 0.5, 0.5, 0, 90, 1)
      End If

      If rlon > 0 Then
         Y(1) = yv + yPotoInf
         Y(2) = yv + yPotoInf + hlon
         BL_GRAPH.GcotV(1, Y, xv + dx, 4, 0.5, 0.5, 0, 90, 1)
      End If

      ' Anchorage depth is dimensioned only for bent (non-straight) rods, when qval(2,23) is
      ' positive and the rod display level is above 1.
      If (pied.TIG.typ <> e_TypeTige.droite) And (qval(2, 23) > 0) And (BL2_AffTige > 1) Then
         ncot = 1
         Y(1) = yv + yPLAinf : Y(2) = yv + YbarAncr
         BL_GRAPH.GcotV(ncot, Y, xv - dx, 4, 0.5, 0.5, 0, 90, 1)
      End If

      If (BL2_Elev_AffCot_Niveau <> 0) Then
         dx = maxi(hpla / 2, poto.h / 2) + (dg)
         ' The level marker is placed at the base level yv, with the node Y value scaled by 1000.
         GRAPH.GCotAlt(xv - dx, yv, -dg, ATT_info(1).noe_Y * 1000)
      End If
   End Sub
   ''' <summary>
   ''' Grows the RC_ drawing bounds by one view's extents. Half the gap between views is added on
   ''' each side horizontally, and half of OA.VPLA_Dis vertically.
   ''' </summary>
   Private Sub BL02_MaxiVue(ByRef Vue As TVue)
      Dim dy As Single

      dy = OA.VPLA_Dis / 2
      With Vue
         RC_Xmax = maxi(RC_Xmax, .X + .DxD + DxEntreVue / 2)
         RC_Xmin = mini(RC_Xmin, .X - .dxg - DxEntreVue / 2)
         RC_Ymax = maxi(RC_Ymax, .Y + .DySup + Math.Abs(dy))
         RC_Ymin = mini(RC_Ymin, .Y - .DyInf - dy)
      End With
   End Sub

   ''' <summary>
   ''' Draws the column base from the last calculation (qval, pied): elevation, side view and plan,
   ''' as the options show them, with the title block or title and the error list or notes. The
   ''' plate state the view routines share is set first: grout (calage) under the plate, plate
   ''' thickness, its shift from the column and its hole radius, all in mm as the views draw them.
   ''' </summary>
   Public Sub BL02_Graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
      Dim hpla, lpla, rlon, hlon, rtra, htra, Lbeche, BECHE_dx, yPotoInf, ypotosup, BAR_lng, ldeb, zt As Single
      Dim NRaidLong, NRaidTra, ibeche, ncot, i As Short
      Dim POTO_ruine, PLAT_ruine, BECHE_ruine As Boolean
      Dim X(10) As Single, Y(10) As Single
      Dim raidlong(2) As TPlatContour, RaidTra(4) As TPlatContour
      Dim TigeFileExt As New TTige(0), TigeFileInt As New TTige(0), TigeFileCen As New TTige(0)

      ' The plate values below are stored in module fields, because the view and dimension
      ' routines read them directly instead of taking them as parameters.
      ini_OA()
      '--------plate: qval in cm, Calage_Ep and the hole diameter in m
      hpla = qval(2, 1) * 10
      lpla = qval(2, 2) * 10
      Epla = qval(2, 3) * 10
      epcal = pied.Calage_Ep * 1000
      ' Vertical origin is the grout underside. For example, epcal=30 and Epla=25 put the plate
      ' between 30 and 55, and the column starts at 55.
      yPLAinf = epcal
      yPLAsup = epcal + Epla
      RTrouPLA = pied.Platine_DiaTrou_ValCal * 1000 / 2
      BL02_DxPlatine(DxPlatine, ixD, ixG)
      Init_TigesFiles(TigeFileExt, TigeFileInt, TigeFileCen, 0, BAR_lng)

      ' The column is flagged as failed only when a positive web limit exists and the column
      ' tension exceeds it.
      POTO_ruine = pied.PotoArt_ame_Ntmax > 0 And pied.PotoArt_Nt > pied.PotoArt_ame_Ntmax
      PLAT_ruine = BL2_EpPla_Out Or (BL2_EpPlaMode > 0 And BL2_Pla_Sigma4 > Plats_sigmaAdm * psiac)
      yPotoInf = yPLAsup
      ypotosup = yPLAsup + OA.BarP_amorce

      '--------shear key, placed on a fixed base as the 3D export places it
      Lbeche = qval(2, 34) * 10
      ibeche = IIf(Lbeche > 0, 1, 0)
      BECHE_ruine = beche_txtrv > 1
      ' With a fixed base, the key is offset by a fraction of the rod-file half spacing. The outer
      ' file is used if it has an even rod count, else the inner one; otherwise BECHE_dx stays 0.
      If BL2_encas Then
         If TigeFileExt.n Mod 2 = 0 And TigeFileExt.n > 0 Then
            BECHE_dx = TigeFileExt.xg * BL2_ENC_Beche_Pos
         ElseIf TigeFileInt.n Mod 2 = 0 And TigeFileInt.n > 0 Then
            BECHE_dx = TigeFileInt.xg * BL2_ENC_Beche_Pos
         End If
      End If

      '--------stiffeners: longitudinal ones in the flange planes over the plate length (qval 41-44),
      ' transverse ones prolonging the flanges out to the plate edge (qval 47-50)
      If qval(2, 41) <> 0 Then
         rlon = 1 : NRaidLong = 1 : hlon = qval(2, 43) * 10
         raidlong(1) = New TPlatContour(0)
         With raidlong(1)
            .n = 4 : .e = qval(2, 44) * 10 : .plan = e_plan_AnEl.Elev
            ' The contour is a rectangle centred on the column. For example, qval(2,42)=30 gives X
            ' from -150 to 150, with Y running from 0 to hlon.
            .X(1) = -qval(2, 42) * 10 / 2 : .X(2) = -.X(1) : .X(3) = .X(2) : .X(4) = .X(1)
            .Y(1) = 0 : .Y(2) = 0 : .Y(3) = hlon : .Y(4) = hlon
         End With
      End If
      If qval(2, 47) <> 0 Then
         rtra = 1 : NRaidTra = 4 : htra = qval(2, 49) * 10
         ' Transverse stiffeners start at the column edge, or past the longitudinal stiffener when
         ' one exists. For example, b=200 with a 15 mm stiffener gives ldeb=115.
         ldeb = poto.b / 2 + IIf(qval(2, 41) <> 0, qval(2, 44) * 10, 0)
         For i = 1 To 4
            RaidTra(i) = New TPlatContour(0)
            With RaidTra(i)
               ' 1 and 2 on the positive side, 1 and 3 at the positive flange
               zt = IIf(i <= 2, 1, -1)
               .n = 4 : .e = qval(2, 50) * 10 : .plan = e_plan_AnEl.An
               .xg = IIf(i Mod 2 = 1, 1, -1) * (poto.h - poto.tf) / 2
               .zg = zt * ldeb
               ' Each contour runs outward in the sign of zt, with length qval(2,48) in mm.
               .X(1) = 0 : .X(2) = zt * qval(2, 48) * 10 : .X(3) = .X(2) : .X(4) = 0
               .Y(1) = 0 : .Y(2) = 0 : .Y(3) = htra : .Y(4) = htra
            End With
         Next
      End If

      '--------views: elevation at the origin, side view on its right, plan under it
      With VueElev
         .X = 0 : .Y = 0
         .dxg = maxi(hpla, poto.h) / 2 + Math.Abs(DxPlatine)
         .DxD = .dxg
         .DySup = ypotosup
         ' Depth below the base is the largest of the PRE_e layer, the key's drop below the grout,
         ' and the anchorage plus two rod diameters.
         .DyInf = maxis(pied.PRE_e * 10, Lbeche - yPLAinf, qval(2, 23) * 10 + 2 * TigeFileExt.d, -939393, -939393, -939393, -939393)
      End With
      With VueCote
         .dxg = maxi(lpla, poto.b) / 2
         .DxD = .dxg
         .X = VueElev.X + VueElev.DxD + DxEntreVue + .dxg
         .Y = VueElev.Y
         .DySup = VueElev.DySup
         .DyInf = VueElev.DyInf
      End With
      With VueDessus
         .dxg = VueElev.dxg
         .DxD = VueElev.DxD
         .DySup = maxi(lpla, poto.b) / 2
         .DyInf = .DySup
         .X = VueElev.X
         .Y = VueElev.Y - VueElev.DyInf - DxEntreVue - .DySup
      End With
      ' The bounds start inverted so that the first enabled view sets them. Views that are turned
      ' off do not enlarge the zoom.
      RC_Xmax = -10000 : RC_Xmin = 10000 : RC_Ymax = -10000 : RC_Ymin = 10000
      If BL2_VueElev <> 0 Then BL02_MaxiVue(VueElev)
      If BL2_VueCote <> 0 Then BL02_MaxiVue(VueCote)
      If BL2_VueDessus <> 0 Then BL02_MaxiVue(VueDessus)

      '--------drawing
      VuePers = False
      G_Gzon = False
      GRAPH.Ginit(qtyp, qfic)
      If qtyp = GRAPH.e_Periph_graph.ecran Then GRAPH.Gclear()
      LicenseEDU_GraphicMSG()
      GRAPH.Gdegre()
      ' The check message gets the worst ratio among rods, key and stiffeners, rounded to a
      ' percentage, and whether the error list is empty.
      MsgAssOK(Math.Round(maxis(pied.Tige_TxMax, beche_txtrv, pied.ENC_RAIDL_txtrv, pied.ENC_RAIDT_txtrv, don2.R_Art.txtrv, -939393, -939393) * 100), (pied.nberr = 0))
      If Math.Abs(qtyp) <> 9 Then
         Select Case template.Aff_Tpl(template.nutpl)
            Case e_tpl_type.BA_Norm : template.TPL_draw(qtyp)
            Case e_tpl_type.ML_Norm : BL_GRAPH.MLcartouche(qtyp)
            Case e_tpl_type.Auc : Aff_Titre_Graphique(qtyp)
         End Select
         If template.Aff_Tpl(template.nutpl) <> e_tpl_type.BA_Norm Then
            GRAPH.Gpoint(0, 99)
            GRAPH.glorg(e_lorg.sup_gauche)
            GRAPH.FNT_set(fntNOTA)
            If (OA.Aff_NbErr > 0 And pied.nberr > 0) Or OA.notas Then BL02_Graph_LstErr()
         End If
      End If
      If Not NoZoomAuto Then BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
      GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
      GRAPH.Gcsize(8 * taille, 0.6)
      ' dg (three character heights) is set only after the character size is fixed. Every view
      ' routine and dimension helper offsets by dg, so it must come before the view calls.
      dc = Ghcar2()
      dg = dc * 3

      If BL2_VueElev <> 0 Then
         RC_VueElevation(hpla, PLAT_ruine, yPotoInf, NRaidLong, X, Y, POTO_ruine, rlon, hlon, rtra, htra, ypotosup,
                         TigeFileInt, TigeFileExt, TigeFileCen, raidlong, RaidTra, BECHE_ruine, Lbeche, BECHE_dx, ibeche, ncot)
      End If
      If BL2_VueCote <> 0 Then
         BL2_VueCote_gosub(NRaidTra, NRaidLong, TigeFileInt, TigeFileExt, TigeFileCen, RaidTra, raidlong, Y, lpla,
                           POTO_ruine, BECHE_ruine, PLAT_ruine, rlon, rtra, htra, Lbeche, yPotoInf, ypotosup)
      End If
      If BL2_VueDessus <> 0 Then
         BL2_VueDessus_gosub(TigeFileCen, TigeFileInt, TigeFileExt, POTO_ruine, Lbeche, BECHE_dx, BECHE_ruine, hpla, lpla,
                             PLAT_ruine, raidlong, NRaidLong, rtra, NRaidTra, RaidTra, X, Y, ncot, qtyp)
      End If
      ' On output devices other than the screen, the device is switched back with galpha once all
      ' views are drawn.
      If qtyp <> GRAPH.e_Periph_graph.ecran Then GRAPH.galpha()
   End Sub

   Public Sub BL02_Graph_LstErr()
      Dim i, n_lignes, n_erreur As Short
      Dim text(100) As String
      Dim ilig(100) As Short
      Dim err As String

      ' The count is capped by the error count, the display option and the text buffer size, so at
      ' most 100 error lines are kept.
      n_erreur = minis(pied.nberr, OptAffAtt(2).Aff_NbErr, UBound(text), -939393, -939393, -939393, -939393)
      For i = 1 To n_erreur
         err = RTF_replaceSYM(pied.lsterr(i))
         n_lignes = n_lignes + 1 : text(n_lignes) = err
      Next i
      ' A blank line separates the errors from any notes that BL02_Lin_Notas appends.
      If n_erreur > 0 Then n_lignes = n_lignes + 1 : text(n_lignes) = ""
      If OptAffAtt(2).notas Then
         If n_lignes < n_erreur Then n_lignes = n_lignes + 1
         BL02_Lin_Notas(n_lignes, text, ilig)
      End If

      ' The errors and notes, already set in text and ilig, are passed to BL_G_Notas as one list.
      Call BL_G_Notas(n_lignes, text, ilig)
   End Sub
End Module
