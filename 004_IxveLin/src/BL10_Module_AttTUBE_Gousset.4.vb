Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System.Math
Partial Module BL10_Module_AttTUBE_Gousset

    Public Sub BL10_calcul(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing) 'MODIF VB6-1

        ATT_nbbar = att10.nbre_diag
        ' At least one joint record is read, so the combination loop runs even when nbAtt is 0.
        If nbAtt = 0 Then nbAtt = 1
        Dim ss As Short, CmbG As t_NewNuCmb, CmbD As t_NewNuCmb, CmbM As t_NewNuCmb, TMP As t_NewNuCmb
        Dim diag As Short, ia As Short

        Dim npr As Single, fy As Single, Red As Single, Tmatx As Short
        ' Only column 1 (F1x) is filled, and nbcas must not exceed 80.
        Dim effs(80, 3) As Double, cmbE(80, 3) As Double
        Dim MaxF(3) As t_MaxNfo, MinF(3) As t_MaxNfo 'on empile les Max et Min de F1x
        Dim CmbG_D_M As t_NewNuCmb
        TMP = New t_NewNuCmb
        CmbG_D_M = New t_NewNuCmb

        For ss = 1 To 3
            MaxF(ss).nom = "MaxFx" & ss
            MinF(ss).nom = "MinFx" & ss
        Next
        att10.nberr = 0
        BL10_ini_sec() 'initialisations
        ini_OA()
        CmbG = New t_NewNuCmb 'BL03 : efforts modifies par presence des barres obliques
        CmbD = New t_NewNuCmb
        CmbM = New t_NewNuCmb
        ' This coefficient is 2 when the deformation is a problem and 3 otherwise.
        att10.coefPdia = IIf(att10.DeformationGenante, 2, 3)
        att10.Bou_MaxTXTRV = 0

        Tmatx = att10.P_numat
        If Tmatx = 0 Then Tmatx = nuMatAcier
        att10.MaxNb = 0

        For diag = 1 To att10.nbre_diag
            att10.diag(diag).BAR_txtrv = 0
            att10.diag(diag).WLD_txtrv = 0

            If att10.diag(diag).numat = 0 Then att10.diag(diag).numat = S235.nu
            att10.diag(diag).fy = Materiau(att10.diag(diag).numat).fy
            att10.diag(diag).P_Bloc.txtrv = 0
            att10.diag(diag).S_Bloc.txtrv = 0


            For ia = 1 To nbAtt

                For ss = 1 To nbcas
                    effs(ss, 1) = ATT_info(ia).eff(diag, ss, 1)
                Next
                calculCMB(effs, cmbE, TMP, CmbG_D_M, CmbG, CmbD, CmbM)

                'recup des Max Min de F1x
                Max_MinGRP(MinF(diag), cmbE(1, 1), CmbG_D_M, ia, diag)
                ' MaxF and MinF are indexed by diagonal with an upper bound of 3, so nbre_diag
                ' must not exceed 3. Row 1 of cmbE carries the minimum and row 2 the maximum of
                ' F1x.
                Max_MaxGRP(MaxF(diag), cmbE(2, 1), TMP, ia, diag)
            Next

            att10.diag(diag).MaxFx = MaxF(diag).v 'BL03 pour EC3
            att10.diag(diag).MaxFx_nucmb = MaxF(diag).nucmb
            att10.diag(diag).MinFx = MinF(diag).v
            att10.diag(diag).MinFx_nucmb = MinF(diag).nucmb

            ' A zero extreme counts as False, so only non-zero governing forces are stacked with
            ' their combination number.
            If MaxF(diag).v Then
                Max_Empile_nuCmb(att10.MaxNb, att10.MaxNfo, MaxF(diag))
            End If
            If MinF(diag).v Then
                Max_Empile_nuCmb(att10.MaxNb, att10.MaxNfo, MinF(diag))
            End If
        Next 'pour chaque barre

        'dimensions du profil - reprises ici pour utilisation commune
        r0 = att10.sec.pro.r
        tw = att10.sec.pro.tw 'epaisseur de l'âme
        tf = att10.sec.pro.tf
        'For U '
        t0 = att10.sec.pro.tw 'epaisseur de l'âme
        'For R
        b0 = att10.sec.pro.b 'ne sert que pour determiner le pitch des lignes de trous
        h0 = att10.sec.pro.h 'ne sert que pour determiner le pitch des lignes de trous

        ' Clear web height is the depth less both flanges and both root radii; for example,
        ' h0=200, tf=10, r0=12 gives hw=156. Abs keeps a negative radius from enlarging it.
        hw = h0 - 2 * (tf + Abs(r0))

        If att10.SBAR_NoVerif = False Then
        'BARRES
            For diag = 1 To att10.nbre_diag

                npr = att10.diag(diag).sec.car.A : fy = att10.diag(diag).fy
                If att10.diag(diag).sec.pro.typ = e_SectionForm.O Then
                ' pour un tube circ
                'pour un tube circ --> pas de Red pour perfo de l'assemblage
                    ss = EC3_Classe_TubeCirc(att10.diag(diag).sec.pro.h, att10.diag(diag).sec.pro.tw, 0, fy)
                    If ss = 4 Then BL10_AjErr("Diag" & diag, "tube circulaire de classe 4 : l'EN 1993-1-6 n'est pas prise en compte")
                Else ' pour un tube rec
                    ss = EC3_ClasseNx_TubeRec(att10.diag(diag).sec.pro.h, att10.diag(diag).sec.pro.b, att10.diag(diag).sec.pro.tw, att10.diag(diag).sec.pro.r, _
                          fy, Red)
                    ' Only rectangular tubes lose area for their EC3 class; circular tubes keep
                    ' the gross area and class 4 is only reported.
                    npr = npr - Red
                End If

                att10.diag(diag).BAR_ClasseEC3 = ss


                ' The reduced area is kept for display and the weld check; BAR_Np below caps it at
                ' the gross area.
                att10.diag(diag).BAR_EC3_Sx = npr 'pour affichage et pour Soudure

                'BOULONNERIE 03, 05, 10, 12 pour Ep Bride Couv
                att10.diag(diag).BAR_Np = Mini(npr, att10.diag(diag).sec.car.A) * att10.diag(diag).fy

                'BOULONNERIE 04, 06, 07 pour Ep BASE
                att10.diag(diag).BAR_Nr = att10.diag(diag).sec.car.A * att10.diag(diag).fy

                'verifs bar 02, 03, 10, 11, 16, 17
                att10.diag(diag).BAR_txtrv = Maxi(-att10.diag(diag).MinFx / npr, att10.diag(diag).MaxFx / att10.diag(diag).sec.car.A) / att10.diag(diag).fy

            Next ' for diag
        End If

        Dim passage1 As Boolean = False
        Dim Rtf_local As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing
        BL10_Cal_Diag(passage1, Rtf_local)

        'soudures
        BL10_calcul_soudure()
        'txmax
        BL10_CalTxMax()
        ' BL10_graph shows the pass/fail message only when this flag is 1, that is, after a
        ' complete calculation.
        sys(20) = 1
    End Sub
    Private Sub BL10_ini_sec()
        Dim diag As Short, bid As Short
        ' Sections are restored from sec_ini on every call, so the cm2->mm2 conversion below never
        ' compounds when calcul and graph both run this.
        att10.sec = att10.sec_ini
        If att10.sec.nuprf = 0 Then CarGeo(att10.sec.pro.typ, att10.sec.pro.h, att10.sec.pro.tw, att10.sec.pro.b, att10.sec.pro.tf, att10.sec.car)

        LireFicBou(att10.BouFic, False)
        If BOU_VerifClass(att10.BouClasse.ClasBou, att10.BouClasse) = False Then
            BL10_AjErr("Bou", "Classe " & att10.BouClasse.ClasBou & " inconnue dans fichier " & att10.BouFic)
            ' With an unknown bolt class the strength is zeroed rather than left in the file's
            ' units.
            att10.BouClasse.sig = 0
        Else
            att10.BouClasse.sig = att10.BouClasse.sig * 1000 'Mpa
        End If

        For diag = 1 To att10.nbre_diag

            att10.diag(diag).sec = att10.diag(diag).sec_ini
            If att10.diag(diag).sec.nuprf = 0 Then
                CarGeo(att10.diag(diag).sec.pro.typ, att10.diag(diag).sec.pro.h, att10.diag(diag).sec.pro.tw, att10.diag(diag).sec.pro.b, att10.diag(diag).sec.pro.tf, att10.diag(diag).sec.car)
            Else
                att10.diag(diag).sec.car.sp = att10.diag(diag).sec.car.sp * 10000 'cm2->mm2 ; sp inutilisé lorsque nuprf>0
            End If

            'Diamètre boulon : diag-GCHP
            att10.diag(diag).gchp.BouDia.diabou = att10.diag(diag).gchp.BouDiaIni 'Diamètre (issu UO du GCHP) ds Type de boulon de l'ass
            ' The bolt diameter falls back to the diagonal's initial value, then the module-wide
            ' default, then 12.
            If att10.diag(diag).gchp.BouDia.diabou = 0 Then att10.diag(diag).gchp.BouDia.diabou = O5_Gchp_Bou_Dia
            If att10.diag(diag).gchp.BouDia.diabou = 0 Then att10.diag(diag).gchp.BouDia.diabou = 12
            'le diametre pilote est determine ds conception
            If BOU_VerifDiam(att10.diag(diag).gchp.BouDia.diabou, att10.diag(diag).gchp.BouDia, 1) = False Then
                BL10_AjErr("Bou", "Diamètre " & att10.diag(diag).gchp.BouDia.diabou & " inconnu dans fichier " & att10.BouFic)
            End If
            att10.diag(diag).gchp.BouDia.DiaTrou /= 1000
            If att10.FiletageNoCis Then 'si le filetage est a l'exterieur
                ' With threads outside the shear plane the nominal shank area is used in m2; for
                ' example, d=16 gives π·0.016²/4 ≈ 2.01e-4 m2. Otherwise the tabulated area is
                ' converted from mm2 to m2.
                att10.diag(diag).gchp.BouDia.surf = PI * ((att10.diag(diag).gchp.BouDia.diabou / 1000) ^ 2) / 4
            Else
                att10.diag(diag).gchp.BouDia.surf = att10.diag(diag).gchp.BouDia.surf / 1000 / 1000
            End If

            'diag-gousset : Materiau
            'en l'absence de nuAcier, c'est le materiau de la barre qui est pris par defaut

            bid = att10.diag(diag).gchp.GOU_numat
            ' The gusset material falls back to the bar material, then to S235.
            If bid = 0 Then bid = att10.diag(diag).numat
            If bid = 0 Then bid = numat_S235
            att10.diag(diag).gchp.GOU_numat_cal = bid
            att10.diag(diag).gchp.GOU_fy = Materiau(bid).fy
            att10.diag(diag).gchp.GOU_fu = Materiau(bid).fu

        Next

    End Sub

    Private Sub ini_OA()
        Dim diag As Short

        BL_ini_OA(e_JType.TubeGusset)

        OA = OptAffAtt(10)

        'longueur
        Dim lp As Single = att10.sec.pro.h

        OA.BarP_amorce = OA.BarP_amorceINI
        ' Zero gives the default stub length; a negative value is a multiple of the chord depth,
        ' so -1.5 with h=200 gives 300. Positive values are kept as lengths.
        Select Case OA.BarP_amorce
            Case Is = 0
                OA.BarP_amorce = 0.2
            Case Is < 0
                OA.BarP_amorce = -OA.BarP_amorce * lp

        End Select

        ' For the secondary stub the reference is the largest h or b over all diagonals; with no
        ' diagonals it stays 0.
        lp = 0
        For diag = 1 To att10.nbre_diag
            lp = Maxis(lp, att10.diag(diag).sec.pro.h, att10.diag(diag).sec.pro.b, -939393, -939393, -939393, -939393)
        Next

        OA.BarS_amorce = OA.BarS_amorceINI
        Select Case OA.BarS_amorce
            Case Is = 0
                OA.BarS_amorce = 0.5
            Case Is < 0
                OA.BarS_amorce = -OA.BarS_amorce * lp
        End Select


    End Sub

    ''' <summary>
    ''' Working plane of the joint: origin at the work point (pEpure), x along the primary member at
    ''' prim_angle. Gives each diagonal its angle to the primary (radians, for the plate clearances)
    ''' and its global angle (radians), and the fold line LP_mat of the main plate, on the face of
    ''' the primary at yl_mat(1) from its axis LP_axe (half the depth, or half the width across
    ''' which a turned section lies), as BL10_Cal_Diag measures z.
    ''' </summary>
    Private Sub BL10_ini_Plntrv_diags()
        Dim diag As Short
        Dim z As Single

        COMMUN.plntrv_type = COMMUN.e_plntrv.xy
        Math2d.PlnTrv_2pt(Math2d.xy2p(0, 0), Math2d.xy2p(Math.Cos(D2R(att10.prim_angle)), Math.Sin(D2R(att10.prim_angle))))
        pEpure = Math2d.plntrv_p
        p_ang_rad = D2R(att10.prim_angle)

        ReDim ang_diag_prim(A10_MAXDIAG)
        ReDim ang_diag_global(A10_MAXDIAG)
        For diag = 1 To att10.nbre_diag
            ang_diag_global(diag) = D2R(att10.diag(diag).angle)
            ang_diag_prim(diag) = D2R(att10.diag(diag).angle - att10.prim_angle)
            ' Axis of the diagonal from the work point, and the side of the primary it lies on.
            LD_axe(diag).Deb = pEpure
            LD_axe(diag).fin = Math2d.Pt_add_pol(pEpure, 1, att10.diag(diag).angle, False)
            sgn_yl(diag) = Math.Sign(Math2d.pt_xyg2trv(LD_axe(diag).fin, True, True).y)
        Next

        z = att10.sec.pro.h / 2
        Select Case att10.sec.pro.typ
            Case METAL.e_SectionForm.I
                If att10.prim_tourne Then z = att10.sec.pro.tw / 2
            Case METAL.e_SectionForm.K
                If att10.prim_tourne Then z = att10.sec.pro.b / 2
        End Select
        ReDim yl_mat(1)
        yl_mat(1) = z * sgn_yl(1)
        LP_axe.Deb = Math2d.pt_trv2xyg(Math2d.xy2p(-1, 0), True, True)
        LP_axe.fin = Math2d.pt_trv2xyg(Math2d.xy2p(1, 0), True, True)
        LP_mat.Deb = Math2d.pt_trv2xyg(Math2d.xy2p(-1, yl_mat(1)), True, True)
        LP_mat.fin = Math2d.pt_trv2xyg(Math2d.xy2p(1, yl_mat(1)), True, True)
    End Sub

    ''' <summary>
    ''' Drawn lengths, as BL04 gives them: each diagonal runs from the work point past its gusset
    ''' (clearance, plate length and clevis) by its stub OA.BarS_amorce (lng_bar); the primary is
    ''' drawn along the main plate with a stub OA.BarP_amorce at each end (l_axe), lp its length.
    ''' </summary>
    Private Sub BL10_cal_lng_bar(ByRef lp As Single)
        Dim diag As Short
        Dim np As Short
        Dim p As Math2d.point2D
        Dim xmn, xmx As Single

        ReDim lng_bar(A10_MAXDIAG)
        xmn = 0 : xmx = 0
        For diag = 1 To att10.nbre_diag
            With att10.diag(diag).gchp
                lng_bar(diag) = .dx_local + .GOU_B + .Chp_E + OA.BarS_amorce
            End With
        Next
        For np = 1 To att10.PGOU_np
            p = Math2d.pt_xyg2trv(att10.PGOU(np), True, True)
            xmn = Math2d.mini(xmn, p.x)
            xmx = Math2d.maxi(xmx, p.x)
        Next
        xmn = xmn - OA.BarP_amorce
        xmx = xmx + OA.BarP_amorce
        l_axe.Deb = Math2d.pt_trv2xyg(Math2d.xy2p(xmn, 0), True, True)
        l_axe.fin = Math2d.pt_trv2xyg(Math2d.xy2p(xmx, 0), True, True)
        lp = xmx - xmn
    End Sub

    ''' <summary>
    ''' Extent of the drawing, as BL04_limStr gives it: the primary member along its drawn axis and each
    ''' diagonal out to its drawn length, around the work point, with a margin of the larger exploded
    ''' distance (0.05 when the view is not exploded).
    ''' </summary>
    Public Sub BL10_limStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim lp As Single
        Dim diag As Short
        Dim ecart As Single = 0

        ini_OA()
        BL10_ini_sec()
        BL10_ini_Plntrv_diags()
        BL10_cal_lng_bar(lp)

        Xmin = 0 : Xmax = 0
        Ymin = 0 : Ymax = 0
        Maxmin(l_axe.Deb.x, Xmax, Xmin, True) : Maxmin(l_axe.Deb.y, Ymax, Ymin, True)
        Maxmin(l_axe.fin.x, Xmax, Xmin, True) : Maxmin(l_axe.fin.y, Ymax, Ymin, True)
        For diag = 1 To att10.nbre_diag
            Maxmin(CSng(lng_bar(diag) * Math.Cos(ang_diag_global(diag))), Xmax, Xmin, True)
            Maxmin(CSng(lng_bar(diag) * Math.Sin(ang_diag_global(diag))), Ymax, Ymin, True)
        Next

        If OA.Elev_Eclatée Then ecart = maxi(OA.Elev_Eclatée_DistP, OA.Elev_Eclatée_DistS)
        If ecart = 0 Then ecart = 0.05F
        Xmin = Xmin - ecart : Xmax = Xmax + ecart
        Ymin = Ymin - ecart : Ymax = Ymax + ecart
    End Sub

    Public Sub BL10_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        Dim diag As Short
        Dim lpl As Short
        Dim ne As Short
        Dim XYval() As Single
        Dim PGOU() As Single
        Dim xyLok As Math2d.point2D
        Dim lcent As t_line2d
        Dim cernchp As GRAPH.t_contour
        Dim cernche As GRAPH.t_contour
        cernchp = New GRAPH.t_contour(0)
        cernche = New GRAPH.t_contour(0)

        ini_OA()

        ' Math.Round uses banker's rounding, so 1.4 gives 1 (normal colour), 1.6 gives 2 (red) and
        ' 2.5 gives 2. A ratio of 0.5 or less rounds to 0 and no tx label is drawn.
        Dim Ras_Ruine As Single = Math.Round(att10.PGOU_txtrv)
        Dim Ras_Ruine_fnd_rouge As Boolean
        Ras_Ruine_fnd_rouge = Ras_Ruine > 1

        ' Recomputes sections and options so the drawing matches the current input, even if calcul
        ' has not been run.
        BL10_ini_sec()
        BL10_ini_Plntrv_diags()

        'marge variable en debut
        Ginit(qtyp, qfic)
        If qtyp = e_Periph_graph.ecran Then Gclear()
        LicenseEDU_GraphicMSG()
        Gdegre()

        'longueur de la Barre
        Dim lp As Single
        BL10_cal_lng_bar(lp)

        'affichage notas
        If Abs(qtyp) <> e_Periph_graph.fic_dxf Then
            Dim Aff_Note As Boolean
            If sys(20) = 1 Then
                Dim important As Boolean
                important = att10.nberr = 0
                ' The ratio is shown as a whole percentage.
                MsgAssOK(Math.Round(att10.txtrv * 100), important, "")
            End If
            If OA.notas Then
                Gscale(0, 100, 0, 100)
                gldir(0)
                ' Notes start below the template header when a template is used.
                Gmove(1, IIf(Aff_Tpl(nutpl) <> 0, 94, 100.0F))
                Gidraw(0, 0)
                glorg(e_lorg.sup_gauche)
                Gcsize(3, 0.6)
                Gtrait(TPLtxt)

                Aff_Note = True
                Mat_raz(xai, 0)

                BL10_Graph_Notas(ne)
                If ne > 0 Then
                    If Trim(Nota_Font.Name) > "" And UseWinFont And qtyp = e_Periph_graph.ecran Then
                        Main_Graph_Font(Nota_Font)
                        g_bloc_textes_font(ne, xac, Aff_Note, xai, BarTrait.DrawColor, TraitRuin.DrawColor)
                    Else
                        ' The global line spacing is swapped for the notes setting and restored,
                        ' so later text keeps the normal spacing.
                        Dim Interline As Single
                        Interline = interl
                        interl = OA.Notas_Interligne
                        g_bloc_textes(ne, xac, 1, False)
                        interl = Interline

                    End If
                End If
            End If

            'affichage des erreurs
            If Aff_Tpl(nutpl) <> 2 And OA.Aff_NbErr > 0 And att10.nberr > 0 Then
                Gpoint(100, 95)
                glorg(e_lorg.sup_droite)
                Gtrait(TPLtxt)
                Gcsize(3, 0.6)
                BL10_Graph_LstErr()
            End If
        End If
        G_Gzon = False

        'cartouche
        If Abs(qtyp) <> e_Periph_graph.fic_dxf Then
            Gcsize(6, 0.6)

            Select Case Aff_Tpl(nutpl)
                Case 2
                    TPL_draw(qtyp)
                Case 1
                    MLcartouche(qtyp)
                Case 0
                    Aff_Titre_Graphique(qtyp)
            End Select


        End If

        If Not NoZoomAuto Then
            LimStr(COMMUN.xminZoom, COMMUN.xmaxZoom, COMMUN.yminZoom, COMMUN.ymaxZoom)
        End If


        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Gcsize(8 * taille, 0.6)


        If Ras_Ruine_fnd_rouge Then GColRuin()
        ReDim XYval(10)
        ReDim PGOU(10)

        'affichage de l'axe du montant
        If OA.Axe And OA.Elev_Axe_P Then
            PEN_set(COMMUN.penAXE, False, False)
            If Ras_Ruine_fnd_rouge Then GColRuin()
            GlineL(l_axe)
            GDrawStyle(e_drawstyle.plein)
        End If

        Dim pro_Prim As Tprof
        Dim sec_tourne As Boolean

        pro_Prim = att10.sec.pro
        sec_tourne = att10.prim_tourne
        Select Case pro_Prim.typ
            Case e_SectionForm.I
                If sec_tourne Then
                    pro_Prim.typ = e_SectionForm.H
                End If

            Case e_SectionForm.R
                If sec_tourne Then
                    swap(pro_Prim.h, pro_Prim.tw)
                End If
            Case e_SectionForm.K
                If sec_tourne Then
                    swap(pro_Prim.h, pro_Prim.b)
                    swap(pro_Prim.tf, pro_Prim.tw)
                End If
        End Select

        'profil du montant
        If Not OA.Elev_mskBAR_P Then

            If Not Ras_Ruine_fnd_rouge Then Gtrait(BarTrait)
            Dim dy_ch As Single = IIf(OA.Elev_Eclatée, OA.Elev_Eclatée_DistP, 0)
            lcent = Parall_Line2d_Line2d(l_axe, dy_ch)

            Dim i As Short, k As Short

            SecCst_Elev(pro_Prim.typ, pro_Prim, lpl, XYval, _
             OA.ElevP_LigneCaché, k, PGOU, False)

            Gtrait(BarTrait)

            Dim j As t_line2d

            For i = 1 To lpl
                j = Parall_Line2d_Line2d(lcent, XYval(i))
                GlineL(j)
            Next

            If OA.ElevP_LigneCaché Then
                GDrawWidth1()
                GDrawStyle(e_drawstyle.Tiret)
                For i = 1 To k
                    j = Parall_Line2d_Line2d(lcent, PGOU(i))
                    GlineL(j)
                Next
                GDrawStyle(e_drawstyle.plein)
            End If

            ' The sign of sgn_yl(1) picks the outer line that carries the label and sets the text
            ' anchor on the matching side.
            If (sgn_yl(1) < 0) Then
                j = Parall_Line2d_Line2d(lcent, XYval(lpl))
                glorg(e_lorg.inf_gauche)
            Else
                j = Parall_Line2d_Line2d(lcent, XYval(1))
                glorg(e_lorg.sup_gauche)
            End If


            GmoveP(j.Deb)
            gldir(att10.prim_angle)


            Dim txt As String
            txt = ""
            If OA.Elev_NomSec_P Then txt = LibelléSection(att10.sec_ini, False, 1, 1000, False, -1) 'et section
            If Not OA.Elev_MskTX_P And Ras_Ruine > 0 Then txt += " tx=" & Format_TX(Ras_Ruine, False)
            If txt > "" Then
                Gtrait(TxtTrait)
                If Ras_Ruine_fnd_rouge Then GColRuin()

                GCsizeTXT(0)
                glabel(txt)
            End If
        End If

        'section rabattue
        If OA.Elev_AffSec_P And A10_D_SecMemb <> 0 Then
            Dim d As Single
            ' The folded section is offset by the size of the distance plus half the chord width; for example,
            ' D=100 and b=200 give d=-200. The sign of D picks the end of the chord.
            d = -(Abs(A10_D_SecMemb) + att10.sec.pro.b / 2)
            Select Case A10_D_SecMemb
                Case Is > 0
                    xyLok = Point_axelocal_2pt(lcent.fin, l_axe.Deb, d, 0)
                Case Is < 0
                    xyLok = Point_axelocal_2pt(lcent.Deb, l_axe.fin, d, 0)
            End Select
            Sec_rabattue(xyLok, att10.sec.pro, att10.prim_angle, sec_tourne, Ras_Ruine)
        End If

        'affichage de la boite gousset / barres
        For diag = 1 To att10.nbre_diag
            BL10_Graph_Diag(diag)
        Next

        'affichage des cordons de soudure PRIM / montant
        If OA.Elev_WldP And OA.Gen_Wld Then
            BL10_Graph_Elev_PWELD()
        End If

        If Not OA.Elev_mskPLA_P Then
            BL10_graph_gousset()
        End If

        'fin
        If Not qtyp = e_Periph_graph.ecran Then galpha()
    End Sub

    Private Sub BL10_graph_gousset()

        Dim NullOpt As New BL_GRAPH.t_OptAffGOUSSET

        If A10_Elev_PGOU_ini And att10.PGOU_PostTrait > 0 Then

            ' The plate pen is saved and restored so the thin outline of the initial gusset does
            ' not change the style of the final plate.
            Dim xsav As GRAPH.t_trait
            xsav = BL_GRAPH.PlaTrait
            BL_GRAPH.PlaTrait.DrawWidth = 1
            NullOpt.txtGOU_BORD = "{NUM}"
            BL_GRAPH.ElevGou_Dessin(att10.PGOU_INI_np, att10.PGOU_INI, 0, att10.bou, NullOpt, False, -1, True, 0, 0, 0, 0)
            BL_GRAPH.PlaTrait = xsav
        End If

        If Not OA.Elev_mskPLA_P Then

            'dessin elevation du gousset
            BL_GRAPH.ElevGou_Dessin(att10.PGOU_np, att10.PGOU, att10.nbou, att10.bou, _
                 A10_ElevPGOU, att10.PGOU_txtrv > 1, -1, True, 0, 0, 0, 0)
        End If

    End Sub

    Private Sub BL10_Graph_Elev_PWELD()
        Dim xp(10) As String

        Dim txt As String, ny As Short

        gldir(att10.prim_angle)

        PEN_set(COMMUN.penWLD, False, False)
        GmoveP(att10.PWLD.p0)
        GdrawP(att10.PWLD.p1)

        txt = A10_txt_PWLD

        If txt > "" Then

            If sgn_yl(1) < 0 Then
                glorg(e_lorg.inf_milieu)
            Else
                glorg(e_lorg.sup_milieu)
            End If
            txt = TPL_ReplaceCode(e_Periph_graph.ecran, txt, "T10_PWLD_")
            ' The weld label is split on ";" into at most UBound(xp) lines.
            DecompString(txt, ";", UBound(xp), xp, ny, True)

            GTXTWLD(1)

            GmoveP(Math2d.Pt_milieu(att10.PWLD.p0, att10.PWLD.p1))

            ' Multi-line weld text is written horizontally; a single line follows the chord angle.
            If ny > 1 Then gldir(0)
            g_bloc_textes(ny, xp, 1, False)
        End If
    End Sub

End Module
