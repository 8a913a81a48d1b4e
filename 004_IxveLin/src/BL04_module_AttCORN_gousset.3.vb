' Draws the angle-gusset joint drawing for the primary member, and computes the zoom box for it.
' BL04_graph is the entry point. It runs the calculation, then ini_OA to size member stubs, then
' sets up the device, header and zoom. It builds the module-level axis l_axe around the origin and
' dispatches to the column or chord drawing, followed by the gusset. The column routine relies on
' BL04_PSEC_pro for the profile seen in elevation, on SecL_rabattue for the folded section, and on
' BL04_Graph_P_label for texts. All of them share OA, Att04, sgn_yl, l_axe and lng_prim.
Imports System.Math

Partial Module BL04_module_AttCORN_Gousset



    Private Sub SecL_rabattue(ByRef p As point2D, ByRef pro As Tprof, ByVal ang_degrés As Single, ByVal pos As e_pos_l, ByVal doubl As Boolean, ByVal rot_degrés As Single, ByRef txtrv As Single)

        Dim ang As Single
        Dim rot As Single
        Dim cont_L As New t_contour(0), contL As New t_contour(0)
        Dim deca As Single
        Dim l As t_line2d

        ' Half of the flange width plus the gusset thickness. Each profile is pushed this far off
        ' the gusset plane so that a pair sits back to back across the plate.
        deca = (pro.b + Att04.PGOU_e) / 2

        ' The axis is drawn perpendicular to the section direction and spans 4*deca. The pen flag
        ' is raised when the utilisation exceeds 1.
        If OA.Axe Then
            PEN_set(penAXE, txtrv > 1, False)
            l.Deb = Pt_add_pol(p, 2 * deca, ang_degrés + 90, False)
            l.fin = Pt_add_pol(p, -2 * deca, ang_degrés + 90, False)
            Glinel(l)
            GDrawStyle(e_drawstyle.plein)
        End If


        ang = D2R(ang_degrés)
        rot = D2R(rot_degrés)

        Call TraitTx(txtrv, SecTrait, False)

        'contour initial
        Select Case pro.typ
            Case e_SectionForm.L
                contL.setFrom(ContourL(pro, True))
            Case e_SectionForm.C
                contL.setFrom(ContourU(pro, True))
                ' A U contour is turned a quarter turn so that its back lies on the same side as
                ' an L contour before the shared placement below.
                Contour_ChangeRepere(contL, 0, 0, -1.570796326794895)
            ' Any other form is drawn once, centred on p, and gets none of the gusset offset or
            ' mirroring.
            Case Else
                cont_L.setFrom(contour(pro, True, 0))
                Call Contour_ChangeRepere(cont_L, p.x, p.y, ang + rot)
                Call Gcontour(cont_L)
                Exit Sub
        End Select

        ' The mirrored copy goes behind the gusset and keeps the angle ang+rot. With doubl set,
        ' both branches run and give a pair of profiles.
        If pos = e_pos_l.derriere Or doubl Then
            cont_L.setFrom(Contour_Sym_Y(contL))
            Call Contour_ChangeRepere(cont_L, deca, 0, 0)
            Call Contour_ChangeRepere(cont_L, p.x, p.y, ang + rot)
            Call Gcontour(cont_L)
        End If

        If pos = e_pos_l.devant Or doubl Then
            cont_L.setFrom(contL)
            Call Contour_ChangeRepere(cont_L, deca, 0, 0)
            ' The front copy is the unmirrored contour turned an extra half turn, so its deca
            ' shift lands on the opposite side of p.
            Call Contour_ChangeRepere(cont_L, p.x, p.y, ang + 3.14159265358979 + rot)
            Call Gcontour(cont_L)
        End If

    End Sub
    ''' <summary>
    ''' Returns the primary profile as it appears in elevation for a rotation rot of 0 or 90. It
    ''' also sets the module value Larg_Prim to the drawn width.
    ''' </summary>
    Private Function BL04_PSEC_pro(ByRef rot As Short) As Tprof
        Dim pro As Tprof


        pro = Att04.prim_section.pro
        Larg_Prim = pro.h

        Select Case pro.typ
            Case e_SectionForm.R
                If rot = 90 Then
                    ' At 90, the R dimensions h and tw exchange, and the K dimensions exchange h
                    ' with b and tf with tw. Larg_Prim then takes the new h.
                    Swap(pro.h, pro.tw)
                End If
                Larg_Prim = pro.h
            Case e_SectionForm.K
                If rot = 90 Then
                    Swap(pro.h, pro.b)
                    Swap(pro.tf, pro.tw)
                End If
                Larg_Prim = pro.h
            Case e_SectionForm.I
                If rot = 90 Then
                    pro.typ = e_SectionForm.H
                    Larg_Prim = pro.tw
                End If
            Case e_SectionForm.C, e_SectionForm.L
                If rot = 0 Then
                Else
                    ' For C and L, any non-zero rotation is encoded by negating the form code.
                    pro.typ = CType(-pro.typ, e_SectionForm)
                End If
            Case Else
        End Select
        BL04_PSEC_pro = pro
    End Function


    Public Sub BL04_graph_poteau()

        Dim i, nlab_Sup, nlab_inf, nwl, diagelev As Short
        Dim sv As Single
        Dim dist As Single
        Dim dist_eclatee As Single
        Dim Ysup1(10), Yinf1(10) As Single
        Dim l_inf(10), l_sup(10) As t_line2d
        Dim ysup2(10), yinf2(10) As Single
        Dim labelsP(10) As String
        Dim pwss As Point2D
        Dim Psec As Tprof
        Dim rot As Short
        Dim PX As Point2D
        Dim tmp As String
        Dim Surep As Single
        Dim pwlr, pwle As Point2D


        If OA.Axe And OA.Elev_Axe_P Then
            PEN_set(penAXE, False, False)
            Glinel(l_axe)
            GDrawStyle(e_drawstyle.plein)
        End If

        ' Rotation and elevation profile must be fetched before SecCst_Elev, which returns the
        ' upper and lower line offsets Ysup1/Yinf1 and their counts.
        rot = CShort(BL04_PSEC_rot())
        Psec = BL04_PSEC_pro(rot)


        Call SecCst_Elev(Psec.typ, Psec, nlab_Sup, Ysup1, True, nlab_inf, Yinf1, False)

        ' In exploded view, every offset is moved away from the axis by the column distance on the
        ' side given by sgn_yl. For example, with sgn_yl=1, an offset of 0.1 and a distance of 0.3
        ' give -0.2.
        dist_eclatee = CSng(IIf(OA.Elev_Eclatée, OA.Elev_Eclatée_DistP, 0))

        'decalage pour separer le perimetre en elevation
        For i = 1 To nlab_Sup : ysup2(i) = Ysup1(i) - dist_eclatee * sgn_yl : Next
        For i = 1 To nlab_inf : yinf2(i) = Yinf1(i) - dist_eclatee * sgn_yl : Next


        'Call graphe des leignes superieures
        '----------------------------------
        Gtrait(BarTrait)

        If Not OA.Elev_mskBAR_P Then

            For i = 1 To nlab_Sup
                l_inf(i) = Parall_Line2d_Line2d(l_axe, ysup2(i))
                Call GlineL(l_inf(i))
            Next

            'callale inferieure
            If OA.ElevP_LigneCaché Then
                GDrawWidth1()
                GDrawStyle(e_drawstyle.Tiret)
                For i = 1 To nlab_inf
                    l_sup(i) = Parall_Line2d_Line2d(l_axe, yinf2(i))
                    Call GlineL(l_sup(i))
                Next
                GDrawStyle(e_drawstyle.plein)
            End If

            sv = 0.1

            'section amorce
            If OA.Elev_AffSec_P And sv <> 0 Then
                ' The section is placed one flange half-width plus the 0.1 gap beyond the axis
                ' end. With a positive sv, the distance is measured from l_axe.fin toward
                ' l_axe.Deb.
                dist = -(sv + Att04.prim_section.pro.b / 2)
                Select Case sv
                    Case Is > 0 : PX = Point_axelocal_2pt(l_axe.fin, l_axe.Deb, dist, 0)
                    Case Is < 0 : PX = Point_axelocal_2pt(l_axe.Deb, l_axe.fin, dist, 0)
                End Select

                SecL_rabattue(PX, Att04.prim_section.pro, Att04.prim_angle, e_pos_l.both, True, rot, Att04.memb1_bou_res.L_txtrv)
            End If
        End If


        ' The first and last upper offsets bound the label placement. nlab_Sup is assumed to be at
        ' least 1, since index 1 is always read.
        BL04_Graph_P_label(ysup2(1), ysup2(nlab_Sup))


        'diagonale courante
        For diagelev = 1 To Att04.nbre_diag
            BL04_graph_diag(diagelev)
        Next


        'cordon de soudure
        If OA.Elev_WldP Then
            gldir(Att04.prim_angle)
            PEN_set(penWLD, False, False)
            pwlr = Att04.weld.p0
            pwle = Att04.weld.p1
            GlineP(pwlr, pwle)
            Surep = 0
            Select Case Att04.prim_section.pro.typ
                Case e_SectionForm.O, e_SectionForm.K
                    Surep = Att04.prim_section.pro.tf
                Case e_SectionForm.I
                    If Att04.PSEC_Tourne Then Surep = Att04.prim_section.pro.tw
            End Select
            If Surep > 0 Then
                Parall_2pt_2pt(pwlr, pwle, Surep * sgn_yl, pwlr, pwle)
            End If

            tmp = A04_txt_PWLD
            If tmp > "" Then
                If sgn_yl < 0 Then
                    ' The weld text is anchored on the side of the line that faces away from the
                    ' member, following sgn_yl.
                    glorg(e_lorg.inf_milieu)
                Else
                    glorg(e_lorg.sup_milieu)
                End If
                tmp = TPL_ReplaceCode(e_Periph_graph.ecran, tmp, "T04_WELD_")
                ' The weld template, after code replacement, is split on ";" into at most 10
                ' lines. When there are several lines, the text is written horizontally instead of
                ' along the member.
                DecompString(tmp, ";", UBound(labelsP), labelsP, nwl, True)

                GTXTWLD(1)

                pwss = Pt_milieu(pwlr, pwle)
                GmoveP(pwss)
                If nwl > 1 Then gldir(0)
                g_bloc_textes(nwl, labelsP, 1, False)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Labels the primary member along a line parallel to the axis. It uses the lower offset when
    ''' sgn_yl is -1, and the upper one otherwise.
    ''' </summary>
    Private Sub BL04_Graph_P_label(ByRef ySUP As Single, ByRef Yinf As Single)

        Dim llab As String = ""
        Dim ang As Single
        Dim sb As t_bl4_bou
        Dim alig As Short
        Dim dp As t_line2d

        GCsizeTXT(0)

        If sgn_yl = -1 Then
            alig = 1
            dp = Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, Yinf)
        Else
            alig = 3
            dp = Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, ySUP)
        End If
        glorg(CType(alig, e_lorg))
        GmoveP(dp.Deb)
        gldir(Att04.prim_angle)


        ang = D2R(Att04.prim_angle)

        If OA.Elev_NomSec_P Then
            llab = LibelléSection(Att04.prim_section, False, 1, 1000, False, -1)
            Select Case Att04.prim_section.pro.typ
                Case e_SectionForm.C, e_SectionForm.L
                    ' C and L sections get a leading "2" in their name.
                    llab = "2" & llab
            End Select
        End If

        If A04_Diag_TxTrv And Att04.memb_txtrv_max > 0 Then
            ' The maximum utilisation is written as a whole percent, so 0.874 becomes " tx=87%".
            llab = llab & " tx=" & CStr(Math.Round(Att04.memb_txtrv_max * 100)) & "%"
        End If


        Gtrait(TxtTrait)
        If llab > "" Then
            Call glabel(llab)
        End If

        'texte des boulons de la membrure (si generique)
        If prim_type = e04_prim_type.membrure Then

            ' For a chord, both bolt groups are shown as one. The first group's data is taken, its
            ' first end distance is set from the second group's far end distance, and the counts
            ' are added, so 3 and 2 give 5.
            sb = Att04.memb1_bou_cal
            sb.pince1 = Att04.memb2_bou_cal.pince2
            sb.nbre = CShort(Att04.memb1_bou_cal.nbre + Att04.memb2_bou_cal.nbre)

            llab = ""
            If A04_BOU_Lib <> 0 Then llab = LibelléBoulons_Court(sb)
            If A04_BOU_Dist <> 0 Then llab = llab & "  " & LibelléBoulons_Dist(sb)

            If llab > "" Then
                ' The bolt text goes at the far end of the label line, with an origin code picked
                ' from the same side choice as alig.
                glorg(CType(IIf(alig = 1, 7, 9), e_lorg))
                GmoveP(dp.fin)
                gldir(Att04.prim_angle)
                Call glabel(llab)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Fixes the stub lengths used for drawing and for the zoom box. It must run after BL04_calcul,
    ''' because it reads the calculated bolt layouts.
    ''' </summary>
    Private Sub ini_OA()

        Dim coef As Single
        Dim ep_prim, cmax, LNG_diag As Single
        Dim i As Single


        Call BL_ini_OA(e_JType.AngleGusset)
        OA = OptAffAtt(4)
        coef = OA.BarS_amorceINI


        cmax = Att04.prim_section.pro.h


        For i = 1 To Att04.nbre_diag
            ep_prim = CSng(maxi(Att04.diag(CInt(i)).section.pro.h, Att04.diag(CInt(i)).section.pro.b))

            ' A negative coefficient scales the larger of h and b of the diagonal section. Zero
            ' gives 0.1, and a positive value is used as a length. For example, -1.5 with h=0.1
            ' and b=0.08 gives 0.15.
            Select Case coef
                Case Is < 0
                    Att04.diag(CInt(i)).BAR_Amorce = -coef * ep_prim
                Case 0
                    Att04.diag(CInt(i)).BAR_Amorce = 0.1F
                Case Is > 0
                    Att04.diag(CInt(i)).BAR_Amorce = coef
            End Select

            ' Drawn diagonal length is the primary depth plus gap plus start offset plus the bolt
            ' run (pince1 + nbre*ecart + pince2) plus the stub.
            LNG_diag = cmax + Att04.diag(CInt(i)).jeu_prim + Att04.diag(CInt(i)).dx_deb
            LNG_diag = LNG_diag + (Att04.diag(CInt(i)).bou_cal.pince1 + Att04.diag(CInt(i)).bou_cal.nbre * Att04.diag(CInt(i)).bou_cal.ecart + Att04.diag(CInt(i)).bou_cal.pince2)
            Att04.diag(CInt(i)).LNG_epure = LNG_diag + Att04.diag(CInt(i)).BAR_Amorce
        Next


        ' The primary stub follows the same rule, scaled on the primary depth with a default of
        ' 0.5. It is written back into OA.BarP_amorceINI.
        coef = OA.BarP_amorceINI
        Select Case coef
            Case Is < 0
                coef = -coef * cmax
            Case 0
                coef = 0.5F
            Case Is > 0
                coef = coef
        End Select
        OA.BarP_amorceINI = coef


        LNG_diag = coef
        ' On a chord, the primary length also covers the bolt runs of both chord groups, so
        ' lng_prim grows with each bolt.
        If prim_type = e04_prim_type.membrure Then
            LNG_diag = LNG_diag + (Att04.memb1_bou_cal.pince1 + Att04.memb1_bou_cal.nbre * Att04.memb1_bou_cal.ecart + Att04.memb1_bou_cal.pince2)
            LNG_diag = LNG_diag + (Att04.memb2_bou_cal.pince1 + Att04.memb2_bou_cal.nbre * Att04.memb2_bou_cal.ecart + Att04.memb2_bou_cal.pince2)
        End If
        lng_prim = LNG_diag

    End Sub
    Public Sub BL04_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")


        Dim uLong_save As Single
        Dim tt As Single


        ' Calculation and stub sizing precede Ginit because lng_prim and the stub lengths feed the
        ' zoom and the axis.
        Call BL04_calcul()


        Call ini_OA()


        'fenetre ou impression
        Call Ginit(qtyp, qfic)


        If qtyp = e_Periph_graph.ecran Then Gclear()


        LicenseEDU_GraphicMSG()
        Gdegre()
        G_Gzon = False


        ' Device code 9 (either sign) skips the status message, template, title and error list.
        If Math.Abs(CInt(qtyp)) <> 9 Then

            MsgAssOK(CSng(Math.Round(Att04.Max_TxTrv * 100)), Att04.nberr = 0, "")

            Select Case Aff_Tpl(nutpl)
                Case 2
                    TPL_draw(qtyp)
                Case 1
                    MLcartouche(qtyp)
                Case 0
                    Aff_Titre_Graphique(qtyp)
            End Select
            If Aff_Tpl(nutpl) <> 2 And OA.Aff_NbErr > 0 And Att04.nberr > 0 Then
                Gpoint(1, 94)
                glorg(e_lorg.sup_gauche)
                Gtrait(TPLtxt)

                tt = 3 : GCsize(tt, 0.6)
                BL04_Graph_LstErr()
            End If
        End If


        ' The limits are recomputed unless auto zoom is off. In that case, the last stored
        ' xminZoom..ymaxZoom are shown.
        If Not NoZoomAuto Then LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

        tt = 8 * taille : GCsize(tt, 0.6)


        pEpure = xy2p(0, 0)
        LP_axe.Deb = pEpure
        ' The primary axis runs from -lng_prim/2 to +lng_prim/2 around the origin. LP_axe holds
        ' only the forward half.
        LP_axe.fin = Pt_add_pol(pEpure, lng_prim / 2, Att04.prim_angle, False)
        l_axe.Deb = Pt_add_pol(pEpure, -lng_prim / 2, Att04.prim_angle, False)
        l_axe.fin = LP_axe.fin


        xl_mini = 0
        xl_maxi = 0

        uLong_save = uLong_Renamed
        ' The unit factor is forced to 1 while the member routines draw and is restored
        ' afterwards, so that callers keep their unit.
        uLong_Renamed = 1
        Select Case prim_type
            Case e04_prim_type.poteau
                BL04_graph_poteau()
            Case e04_prim_type.membrure
                BL04_graph_membrure()
        End Select
        BL04_graph_gousset()

        uLong_Renamed = uLong_save


        If qtyp <> e_Periph_graph.ecran Then galpha()

    End Sub

    ''' <summary>
    ''' Bounding box taken from the origin, so the origin is always inside. It covers the primary
    ''' ends at +(lng_prim+0.1) and -lng_prim, and each diagonal end at LNG_epure along its angle.
    ''' For example, lng_prim=2 at angle 0 gives x from -2 to 2.1 before the margin.
    ''' </summary>
    Public Sub BL04_limStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)

        Dim i As Short
        Dim xx, yy, ang, lng As Single


        Xmin = 0 : Xmax = 0
        Ymin = 0 : Ymax = 0

        Dim ecart_sup_inf As Single = 0
        If OA.Elev_Eclatée Then
            ecart_sup_inf = CSng(maxi(OA.Elev_Eclatée_DistP, OA.Elev_Eclatée_DistS))
        End If


        lng = lng_prim + 0.1

        ang = Att04.prim_angle


        Call max_gosub(ang, lng, xx, Xmax, Xmin, yy, Ymax, Ymin)
        ' The angle is reset before each call because max_gosub turns its ByRef ang into radians
        ' in place.
        lng = -lng_prim
        ang = Att04.prim_angle
        Call max_gosub(ang, lng, xx, Xmax, Xmin, yy, Ymax, Ymin)
        For i = 1 To Att04.nbre_diag


            With Att04.diag(CInt(i))


                lng = .LNG_epure
                ang = .angle

                Call max_gosub(ang, lng, xx, Xmax, Xmin, yy, Ymax, Ymin)
            End With
        Next

        ' The margin is the larger exploded distance, or 0.05 when neither applies.
        If ecart_sup_inf = 0 Then ecart_sup_inf = 0.05F
        Xmin = Xmin - ecart_sup_inf
        Xmax = Xmax + ecart_sup_inf

        Ymin = Ymin - ecart_sup_inf
        Ymax = Ymax + ecart_sup_inf

    End Sub
    ''' <summary>
    ''' Converts a polar end (degrees, length) to X and Y and widens the running bounds with Maxmin.
    ''' ang is returned in radians.
    ''' </summary>
    Private Sub max_gosub(ByRef ang As Single, ByRef lng As Single, ByRef X As Single, ByRef Xmax As Single, ByRef Xmin As Single, ByRef Y As Single, ByRef Ymax As Single, ByRef Ymin As Single)


        ang = D2R(ang)
        X = CSng(Math.Cos(ang) * lng)
        Y = CSng(Math.Sin(ang) * lng)

        Maxmin(X, Xmax, Xmin, True)
        Maxmin(Y, Ymax, Ymin, True)

    End Sub
End Module
