' Builds the French-language report sections for a gusset connection and runs its calculation
' sequence. Each section goes either into an RTF table or, when uRTF is false, to plain output
' through usin templates filled from the shared s() and v() arrays. Tables follow a fixed call
' order: RTFtab_Raz, column definitions, RTFtab_Start, then per row RTFtab_init_Text, filling
' RTFtab_text/RTFtab_val and RTFtab_WriteLine, and finally RTFtab_end. BL04_calcul resets the
' shared Att04 results, then computes forces, bolts, diagonals, extents, the gusset and, for a
' column, the welds, in that order.
Option Strict Off
Option Explicit On
Imports RTFENGINECOMLib
Imports IxveLin.CONST_Metal

Partial Module BL04_module_AttCORN_Gousset


    ''' <summary>
    ''' Writes one failure line as four parallel columns (label, value, unit, formula), one
    ''' \par-separated row each, so every column must keep the same row count. Row 0 holds only
    ''' "Ligne n" because c2, c3 and c4 start with \par. The blank label rows after distance, force,
    ''' section and the two stresses hold the indented second formula (f2), so a quantity's two
    ''' formulas occupy two rows.
    ''' </summary>
    Sub Gusset_FailureLine_Ed(ByVal nulin As Short, ByVal Line As t_GussetFailureLine, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim c1$, c2$, c3$, c4$

        '-------------
        c1 = "Ligne" & CInt(nulin)
        c1 = c1 & "\par - longueur (lng)"
        c1 = c1 & "\par - Angle (ang)"
        c1 = c1 & "\par - Distance (d" & CInt(nulin) & ") / axe diag"
        c1 = c1 & "\par "
        c1 = c1 & "\par - Effort//diag"
        c1 = c1 & "\par "
        c1 = c1 & "\par - Section nette (Anet)"
        c1 = c1 & "\par "
        c1 = c1 & "\par - Contrainte Normale (Sxx)"
        c1 = c1 & "\par "
        c1 = c1 & "\par - Contrainte Cisaill (Sxy)"
        c1 = c1 & "\par "
        '================
        c2 = "\par " & FormatDIM(Line.Lng)
        ' The angle is rounded to a whole number to match the "degrés" unit in c3; Math.Round
        ' rounds halves to even, so 44.5 shows as 44.
        c2 = c2 & "\par " & CStr(Math.Round(R2D(Line.Ang)))
        c2 = c2 & "\par " & FormatDIM(Line.d)
        c2 = c2 & "\par " & ""
        c2 = c2 & "\par " & FormatEFP(Line.F, e_ZeroMode.formated)
        c2 = c2 & "\par " & ""
        c2 = c2 & "\par " & FormatSEC(Line.Anet)
        c2 = c2 & "\par " & ""
        c2 = c2 & "\par " & FormatPRS(Line.Sxx)
        c2 = c2 & "\par " & ""
        c2 = c2 & "\par " & FormatPRS(Line.Sxy)
        c2 = c2 & "\par " & ""
        '================
        c3 = "\par " & Unit_DIM()
        c3 = c3 & "\par " & "degrés"
        c3 = c3 & "\par " & Unit_DIM()
        c3 = c3 & "\par " & ""
        c3 = c3 & "\par " & Unit_EFP()
        c3 = c3 & "\par " & ""
        c3 = c3 & "\par " & Unit_SEC()
        c3 = c3 & "\par " & ""
        c3 = c3 & "\par " & Unit_PRS()
        c3 = c3 & "\par " & ""
        c3 = c3 & "\par " & Unit_PRS()
        c3 = c3 & "\par " & ""
        '================
        c4 = "\par " & ""
        c4 = c4 & "\par " & ""
        c4 = c4 & "\par " & "=" & Line.d_f1
        c4 = c4 & "\par " & "  =" & Line.d_f2
        c4 = c4 & "\par " & "=" & Line.F_f1
        c4 = c4 & "\par " & "  =" & Line.F_f2
        c4 = c4 & "\par " & "=" & Line.An_f1
        c4 = c4 & "\par " & "  =" & Line.An_f2
        c4 = c4 & "\par " & "=" & Line.Sxx_f1
        c4 = c4 & "\par " & "  =" & Line.Sxx_f2
        c4 = c4 & "\par " & "=" & Line.Sxy_f1
        c4 = c4 & "\par " & "  =" & Line.Sxy_f2


        RTFTab_Line(rtf, c1, c2, c3, c4, 0, "")


    End Sub

    ''' <summary>
    ''' Writes the block-shear section, one small table per qualifying diagonal. The title is
    ''' written lazily on the first diagonal that qualifies, so no empty heading appears when none
    ''' does.
    ''' </summary>
    Private Sub BL04_Ed_VerifBloc(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim nud As Short
        Dim Firstline As Boolean


        ' When L_BlockShearing equals 1 the whole section is skipped.
        If Att04.L_BlockShearing = 1 Then Exit Sub

        For nud = 1 To Att04.nbre_diag
            ' Only angle-section diagonals with a positive block ratio qualify; Abs makes a
            ' negative profile type code match as well.
            If Math.Abs(Att04.diag(nud).section.pro.typ) = e_profilé.cornieres And Att04.diag(nud).C_Bloc.txtrv > 0 Then
                If Firstline = False Then
                    Firstline = True

                    rtfPtitre(rtf, "#-787# (EC3 1-8 3.10.2)", "", False, False, False, False, False, False)
                    ' Outside RTF the note is printed once and the sub leaves, so no other
                    ' diagonal is processed.
                    If uRTF = False Then PrintLine(Nued, "uniquement dans la note RTF") : Exit Sub
                End If

                ' Each RTFTab_LineStart is paired with the RTFtab_end below; the body between them
                ' comes from EC3_BlocCis_Editer.
                RTFTab_LineStart(rtf, "#-778# " & CInt(nud), True, True, 7, 2, "-320", 7)

                Call EC3_BlocCis_Editer(Att04.diag(nud).C_Bloc, rtf, 0)

                RTFtab_end(rtf, False)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists the gusset polygon points, then the bolts with their coordinates and hole value, in
    ''' one table split by two header rows.
    ''' </summary>
    Private Sub BL04_Ed_Points(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim nu As Short
        Dim nuCo As Short
        Dim nuCXR As Short
        Dim nuCXG As Short
        Dim nuCYG As Short


        rtfPtitre(rtf, "Liste des points", "", False, False, False, False, False, False)
        ' In plain output only the title is written.
        If uRTF = False Then Exit Sub
        RTFtab_Raz()

        ' The column index variables start at 0 and receive their positions here; all columns must
        ' exist before RTFtab_Start.
        RTFtab_inicol_num(1, "num", 3, "C")
        RTFtab_inicol_DIM(nuCXG, "XG", 2)
        RTFtab_inicol_DIM(nuCYG, "YG", 2)
        RTFtab_inicol_DIM(nuCo, "\symbol f" & RTFindice("tr"), 2)

        ' The remarks column is added only if at least one bolt is not strictly inside the
        ' polygon; otherwise nuCXR stays 0 and no remark is written.
        For nu = 1 To Att04.nbou
            If Att04.bou(nu).pos <> e_PosSurPoly2d.int_poly Then
                RTFtab_inicol(nuCXR, "Remarques", 5, "", "", 1, "G", 5)
                Exit For
            End If

        Next

        RTFtab_Start(rtf, "", False, True, True, 0)
        Call RTFtab_init_Text()
        ' Header row for the polygon points; message -613 below opens the bolt part.
        RTFtab_text(1) = msgout(-762, "", "", "")
        RTFtab_WriteLine(rtf, False, False, False, 1, False)
        For nu = 1 To Att04.PGOU_np
            Call RTFtab_init_Text()
            RTFtab_val(1, nu, 0, False, e_ZeroMode.formated)
            RTFtab_val(nuCXG, Att04.PGOU(nu).x, 0, False, e_ZeroMode.formated)
            RTFtab_val(nuCYG, Att04.PGOU(nu).y, 0, False, e_ZeroMode.formated)
            RTFtab_WriteLine(rtf, False, False, False, 0, False)

        Next
        Call RTFtab_init_Text()
        RTFtab_text(1) = msgout(-613, "", "", "")
        RTFtab_WriteLine(rtf, False, False, False, 1, False)

        For nu = 1 To Att04.nbou
            Call RTFtab_init_Text()
            RTFtab_val(1, nu, 0, False, e_ZeroMode.formated)

            RTFtab_val(nuCXG, Att04.bou(nu).xg, 0, False, e_ZeroMode.formated)
            RTFtab_val(nuCYG, Att04.bou(nu).yg, 0, False, e_ZeroMode.formated)
            RTFtab_val(nuCo, Att04.bou(nu).dtr, 0, False, e_ZeroMode.formated)


            If nuCXR > 0 Then

                ' A bolt on the polygon edge is flagged as an edge-distance problem, one outside
                ' as out of the plate; inside bolts keep the cell blank because RTFtab_init_Text
                ' cleared it.
                Select Case Att04.bou(nu).pos
                    Case Math2d.e_PosSurPoly2d.sur_poly : RTFtab_text(nuCXR) = "Pince!!!"
                    Case Math2d.e_PosSurPoly2d.ext_Poly : RTFtab_text(nuCXR) = "En dehors!!!"
                End Select

            End If

            RTFtab_WriteLine(rtf, False, False, False, 0, False)

        Next


        RTFtab_end(rtf, False)


    End Sub

    ''' <summary>
    ''' Writes one bolt geometry row; column 2 is the bolt class looked up through the bolt's NuQual
    ''' index.
    ''' </summary>
    Private Sub BL04_Ed_BouRes2(ByRef rtf As GrRtfDocumentEngine, _
                            ByRef n As String, _
                            ByRef bou As t_bl4_bou, _
                             ByRef BR As t_bl4_bou_res)

        RTFtab_text(1) = n

        RTFtab_text(2) = Clas(bou.NuQual).ClasBou

        ' diabou is shown divided by 1000.
        RTFtab_val(3, bou.diabou / 1000, 0, False, e_ZeroMode.formated)
        RTFtab_val(4, bou.DiaTrou, 0, False, e_ZeroMode.formated)
        RTFtab_val(5, bou.nbre, 0, False, e_ZeroMode.formated)
        RTFtab_val(6, bou.trusq, 0, False, e_ZeroMode.formated)
        RTFtab_val(7, bou.pince1, 0, False, e_ZeroMode.formated)
        RTFtab_val(8, bou.ecart, 0, False, e_ZeroMode.formated)
        RTFtab_val(9, bou.pince2, 0, False, e_ZeroMode.formated)


        RTFtab_WriteLine(rtf, False, False, False, 0, False)



    End Sub

    ''' <summary>
    ''' Writes one bolt ratio row and folds its ratios into BRmax, so a caller passing the same
    ''' BRmax for every row ends with the maximum of each ratio.
    ''' </summary>
    Private Sub BL04_Ed_BouRes(ByRef rtf As GrRtfDocumentEngine, _
                                ByRef n As String, _
                           ByRef BR As t_bl4_bou_res, _
                           ByRef im As String, _
                           ByRef BRmax As t_bl4_bou_res)

        Dim nu As Short

        ' The maxima are updated before the output branch, so they grow in both RTF and plain
        ' mode.
        Call Vmaxi(BRmax.B_txtrv_cis, BR.B_txtrv_cis)
        Call Vmaxi(BRmax.B_txtrv_Pdia_G, BR.B_txtrv_Pdia_G)
        Call Vmaxi(BRmax.B_txtrv_Pdia_L, BR.B_txtrv_Pdia_L)
        Call Vmaxi(BRmax.L_txtrv, BR.L_txtrv)
        Call Vmaxi(BRmax.Max_TxTrv, BR.Max_TxTrv)


        If uRTF Then
            RTFtab_text(1) = n
            RTFtab_val(2, BR.B_txtrv_cis, 1, False, e_ZeroMode.formated)
            RTFtab_val(3, BR.B_txtrv_Pdia_G, 1, False, e_ZeroMode.formated)
            RTFtab_val(4, BR.B_txtrv_Pdia_L, 1, False, e_ZeroMode.formated)
            RTFtab_val(5, BR.L_txtrv, 1, False, e_ZeroMode.formated)
            RTFtab_val(6, BR.Max_TxTrv, 1, False, e_ZeroMode.formated)
            RTFtab_val(7, BR.NbBou, 0, False, e_ZeroMode.formated)
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Else
            ' Plain mode shows ratios as percentages (0.85 gives 85), and the slot order here puts
            ' NbBou before Max_TxTrv, unlike the RTF columns; the im template must follow this
            ' order.
            nu = 1
            s(nu) = n
            nu = nu + 1
            v(nu) = BR.B_txtrv_cis * 100
            nu = nu + 1
            v(nu) = BR.B_txtrv_Pdia_G * 100
            nu = nu + 1
            v(nu) = BR.B_txtrv_Pdia_L * 100
            nu = nu + 1
            v(nu) = BR.L_txtrv * 100

            nu = nu + 1
            v(nu) = BR.NbBou
            nu = nu + 1
            v(nu) = BR.Max_TxTrv * 100
            nu = nu + 1
            ' Five asterisks mark a row whose maximum ratio exceeds 1, that is above 100 %.
            s(nu) = IIf(BR.Max_TxTrv > 1, "*****", "")
            PrintLine(Nued, usin(im))
        End If


    End Sub

    ''' <summary>
    ''' Raises VMax to v when v is larger and never lowers it; from a start of 0, negative ratios
    ''' leave it at 0.
    ''' </summary>
    Private Sub Vmaxi(ByRef VMax As Single, ByVal v As Single)
        If VMax < v Then VMax = v
    End Sub

    ''' <summary>
    ''' Writes one force row with Ty and the label of the governing combination; nothing is written
    ''' when nucmb.Base is 0.
    ''' </summary>
    Public Sub BL04_Ed_MaxFx(ByRef rtf As GrRtfDocumentEngine, _
                              ByRef n1 As String, _
                              ByRef n2 As String, _
                            ByRef nucmb As t_NewNuCmb, _
                            ByRef Ty As Single, _
                            ByRef im As String)

        Dim libcmb$

        If nucmb.Base = 0 Then Exit Sub
        libcmb = CasMax_Libellé(nucmb)

        If uRTF Then
            RTFtab_text(1) = n1
            RTFtab_text(2) = n2
            ' The force columns come from BL01_module and are filled only when their index is
            ' positive; the first always shows 0.
            If BL01_module.NuColEff1 > 0 Then RTFtab_val(BL01_module.NuColEff1, 0, 0, False, e_ZeroMode.formated)
            If BL01_module.NuColEff2 > 0 Then RTFtab_val(BL01_module.NuColEff2, Ty, 0, False, e_ZeroMode.formated)
            RTFtab_text(BL01_module.NuColCmb) = libcmb
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Else
            s(1) = n1
            s(2) = n2
            v(3) = Ty
            s(4) = libcmb
            rtfPRINT(rtf, usin(im), True, False, False)
        End If


    End Sub

    ''' <summary>
    ''' Runs the full gusset calculation. Results left in Att04 from an earlier run are cleared
    ''' first, because the later steps only raise maxima and counters.
    ''' </summary>
    Public Sub BL04_calcul()

        Dim C_Bloc As EC3_Module.tEC3_VerifBloc
        Dim MaxEffilde As t_BL4_MaxEff


        ' Freshly created instances serve as reset values for the max-force fields and the
        ' block-shear argument.
        MaxEffilde = New t_BL4_MaxEff
        C_Bloc = New EC3_Module.tEC3_VerifBloc

        Dim nud As Short

        prim_type = BL04_TypePrim(True)

        '1/ Calcul des Max Fx DEs diagonales
        Att04.memb1_MaxEff = MaxEffilde
        Att04.memb2_MaxEff = MaxEffilde
        Att04.MEMB_PbPince = False
        Att04.PGOU_PbPince = False

        For nud = 1 To Att04.nbre_diag
            Att04.diag(nud).MaxEff = MaxEffilde
            Att04.diag(nud).pb_pince = False
            Att04.diag(nud).BlocTrouve = False
            Att04.diag(nud).BlocTxTrv = 0
        Next

        Att04.nberr = 0
        Att04.nbou = 0
        Att04.Max_TxTrv = 0

        Att04.PGOU_txtrv = 0
        Att04.PGOU_txPDIA = 0
        Att04.PGOU_txWPOT = 0
        Att04.PGOU_np = 0


        xl_mini = 0
        xl_maxi = 0

        If prim_type = e04_prim_type.membrure Then
            calcul_maxFX_kg(BOLERO1.effg, 1, Att04.memb1_MaxEff)
            calcul_maxFX_kg(BOLERO1.effg, 2, Att04.memb2_MaxEff)
            ' If member 2 received no force at all, member 1's extremes are used for it.
            If Att04.memb2_MaxEff.MaxFx = 0 And Att04.memb2_MaxEff.MinFx = 0 Then Att04.memb2_MaxEff = Att04.memb1_MaxEff


            BL04_calcul_bou(Att04.memb1_bou_ini, Att04.memb1_bou_cal, Att04.memb1_bou_res, Att04.prim_section.pro, 0)
            BL04_calcul_bou(Att04.memb2_bou_ini, Att04.memb2_bou_cal, Att04.memb2_bou_res, Att04.prim_section.pro, 0)

            BL04_calcul_NbrBou(Att04.memb1_bou_cal, _
                               Att04.memb1_MaxEff.MaxFx, _
                                Att04.memb1_MaxEff.MinFx, _
                                  True, _
                                 Att04.prim_section, _
                                  Att04.prim_numat, _
                                    Att04.memb1_bou_res, _
                                    C_Bloc, _
                                    False, _
                                    Nothing, _
                                    "Principal", _
                                    False)

            BL04_calcul_NbrBou(Att04.memb2_bou_cal, _
                              Att04.memb2_MaxEff.MaxFx, _
                               Att04.memb2_MaxEff.MinFx, _
                               True, _
                                Att04.prim_section, _
                                 Att04.prim_numat, _
                                  Att04.memb2_bou_res, _
                                    C_Bloc, _
                                    False, _
                               Nothing, _
                               "Principal", _
                               False)

            ' The member maximum seeds Max_TxTrv; the diagonal loop can only raise it.
            Att04.memb_txtrv_max = maxi(Att04.memb2_bou_res.Max_TxTrv, Att04.memb1_bou_res.Max_TxTrv)
            Att04.Max_TxTrv = Att04.memb_txtrv_max

        End If

        For nud = 1 To Att04.nbre_diag
            calcul_maxFX_kg(BOLERO1.effd, nud, Att04.diag(nud).MaxEff)

            BL04_calcul_bou(Att04.diag(nud).bou_ini, _
                            Att04.diag(nud).bou_cal, _
                            Att04.diag(nud).bou_res, _
                            Att04.diag(nud).section.pro, _
                            nud)



            ' The fourth argument is true only for a diagonal positioned on both sides; each
            ' diagonal keeps its own C_Bloc, which BL04_Ed_VerifBloc later reads.
            BL04_calcul_NbrBou(Att04.diag(nud).bou_cal, _
                               Att04.diag(nud).MaxEff.MaxFx, _
                                Att04.diag(nud).MaxEff.MinFx, _
                                Att04.diag(nud).POsition = e_pos_l.both, _
                                 Att04.diag(nud).section, _
                                  Att04.diag(nud).numat, _
                                    Att04.diag(nud).bou_res, _
                                    Att04.diag(nud).C_Bloc, _
                                    False, _
                                    Nothing, _
                                    "secondaire" & CInt(nud), _
                                    False)

            Att04.Max_TxTrv = maxi(Att04.Max_TxTrv, Att04.diag(nud).bou_res.Max_TxTrv)

        Next

        '3/ Calcul des diagonales 
        BL04_calcul_diag()


        '4/ Calcul de xl_mini, xl_maxi
        If prim_type = e04_prim_type.membrure Then
            ' Bolt row length is pince1 + ecart*(nbre-1) + pince2, e.g. 40 + 70*2 + 40 = 220 for
            ' three bolts; member 1 extends on the positive side, member 2 on the negative side.
            xl_maxi = Att04.memb1_bou_cal.pince1 + (Att04.memb1_bou_cal.ecart * (Att04.memb1_bou_cal.nbre - 1)) + Att04.memb1_bou_cal.pince2
            xl_mini = -(Att04.memb2_bou_cal.pince1 + (Att04.memb2_bou_cal.ecart * (Att04.memb2_bou_cal.nbre - 1)) + Att04.memb2_bou_cal.pince2)

            BL04_cal_bou_memb()
        End If


        '5/calcul du gousset
        BL04_cal_gousset()

        ' Welds are computed only for a column-type main member, after the gusset.
        If prim_type = e04_prim_type.poteau Then BL04_calcul_soudure()

        ' sys(20) is set only once the whole sequence has run.
        sys(20) = 1


    End Sub

End Module
