Partial Module BL06_module_Eclissage

    ''' <summary>
    ''' The two spliced members: their forces are the bars 1 and 2 of a joint (EFF1 and EFF2 lines).
    ''' </summary>
    Public Enum e_ColumPos As Short
        part1 = 1
        part2 = 2
    End Enum

    ''' <summary>
    ''' Slot of OptAffAtt that holds the splice's display options (attTYP).
    ''' </summary>
    Public Enum e_Att_Eff As Short
        Eclisse = e_JType.Splice1
    End Enum

#Region "INIT"

    ''' <summary>
    ''' A flat plate h wide and ep thick, with its section properties.
    ''' </summary>
    Private Function BL06_Plat(ByVal h As Single, ByVal ep As Single) As t_section
        Dim s As t_section = Nothing
        s.pro.typ = e_SectionForm.R
        s.pro.h = h
        s.pro.tw = ep
        CarGeoR(s.car, h, ep)
        Return s
    End Function

    ''' <summary>
    ''' The default splice: an IPE 300 in S235, a 10 mm web plate on both sides between the root
    ''' radii, and for the Splice1 type 10 mm outer and inner flange plates beside the web root; one
    ''' bolt group on the web and one on the flanges, counts, spacings and lengths left to the
    ''' calculation (0), bolts from the "BOU" setting.
    ''' </summary>
    Public Sub BL06_Data_Def()
        Dim h As Single

        Eclisse = New t_eclisse(0)
        With Eclisse
            profcar_metre("IPE", 300, .POU_sec.nuprf, .POU_sec.car, .POU_sec.pro, 0)
            .POU_numat = numat_S235
            .POU_nurev = 0
            .jeu = 0.01

            h = .POU_sec.pro.h - 2 * (.POU_sec.pro.tf + .POU_sec.pro.r)
            h = Int(h * 100) / 100
            .PLa_sec = BL06_Plat(h, 0.01)
            .PLA_numat = numat_S235
            .PLa_pos = 0
            .PLA_long_ini = 0

            .PLe = (ATT_typ <> e_JType.Splice2)
            .PLe_sec = BL06_Plat(.POU_sec.pro.b, 0.01)
            .PLe_numat = numat_S235
            .PLe_long_ini = 0

            .PLi = .PLe
            h = (.POU_sec.pro.b - .POU_sec.pro.tw - 2 * .POU_sec.pro.r) / 2
            h = Int(h * 100) / 100
            .PLi_sec = BL06_Plat(h, 0.01)
            ' The inner plates sit beside the web root, either side of it.
            .PLI_x = .POU_sec.pro.tw / 2 + .POU_sec.pro.r + h / 2
            .PLi_numat = numat_S235
            .PLi_long_ini = 0

            .DeformationGenante = False
            .Verif_MaxDistance = 0
            .Filetage_NoCis = False
            .NoTest_MaxEdgeX = True
            .ProfilesCollisionTolerance = 0
            .coef_frot = 0.3
            .ClasseAttHR = e_ClasseAtt.Courante

            DecompCfgStr("BOU", "HR 10.9", False, nprg)
            .BouFic = xac(1)
            .BouCls = xas(2)
            .BouAme_Dia = 16
            .BouAil_Dia = 16
            .BouAme_Jeu = -2147484.0F
            .BouAil_Jeu = -2147484.0F
            .BouAme_NbGrp = 1
            .BouAil_NbGrp = IIf(.PLe Or .PLi, 1, 0)
            ' Counts and spacings 0: the bolt generator (BL06_GenLstBou) sets them.
            For i As Short = 1 To BL06_MAXGRPBOU
                .BouAME(i).Nx = 0 : .BouAME(i).Ny = 0
                .BouAIL(i).Nx = 0 : .BouAIL(i).Ny = 0
            Next
            .nberr = 0
            .txtrv = 0
        End With
        Etude = "" : TitreStructure = "" : TitreAttache = ""
        BOLERO1.ATT_nbbar = 2
    End Sub

    ''' <summary>
    ''' Display and note options kept in the INI file, under the keys BL06_OptAff and BL06_Recup_OptAff_Vue
    ''' write.
    ''' </summary>
    Public Sub BL06_Load_Cfg()
        BL_GRAPH.OptAffAtt_Gcfg(e_JType.Splice1)
        DecompCfgStr("AFF.MAX", "0", False, nprg)
        BL06_OptAff_Max_nu = xai(1)
        DecompCfgStr("AFF.MAX_BOU.AME", "0 0", False, nprg)
        BL06_OptAff_Max_BouAME_vec = xai(1)
        BL06_OptAff_Max_BouAME_val = (xai(2) <> 0)
        DecompCfgStr("OptAff_MISE.PAGE", "-2147484 -2147484", False, nprg)
        BL06_Vue_DxElevCoupe_ini = xas(1)
        BL06_Vue_DyElevDessus_ini = xas(2)
        ' By default the views stand as in a first-angle drawing: top view below, section on the
        ' right.
        DecompCfgStr("OptAff_POS.VUES", "-1 1", False, nprg)
        BL06_Vue_PosDessus = xai(1)
        BL06_Vue_PosCoupe = xai(2)
        DecompCfgStr("OptAff_COUPE.DIV", "0", False, nprg)
        BL06_VueCoupe_DessinCongés = (xai(1) <> 0)
        DecompCfgStr("OptAff_Persp.DIV", "0", False, nprg)
        BL06_VuePersp_DessinCongés = (xai(1) <> 0)

        ' Web bolts are numbered with their ratio in the elevation, axes only elsewhere.
        BL06_Load_Cfg_OptAff_Vue(BL06_OptAff_Elev, BL06_nuElev, "2 -1 2 -1", "2 0 0 0")
        BL06_Load_Cfg_OptAff_Vue(BL06_OptAff_Coupe, BL06_nuCoupe, "1 0 0 0", "2 0 0 0")
        BL06_Load_Cfg_OptAff_Vue(BL06_OptAff_Dessus, BL06_nuDessus, "1 0 0 0", "2 -1 2 -1")
        BL06_Load_Cfg_OptAff_Vue(A06_OptAff_Persp, BL06_nuPersp, "1 0 0 0", "1 0 0 0")
    End Sub

#End Region

#Region "LOAD / SAVE"

    ''' <summary>
    ''' Reads a flange plate block (PLE or PLI) until FIN: material, coating, section and lengths.
    ''' The plate is present once its block is read.
    ''' </summary>
    Private Sub BL06_Load_AttAile(ByRef nufic As Short, ByRef nlf As Short, ByRef sec As t_section, ByRef numat As Short,
                                  ByRef long_ini As Single, ByRef long_cal As Single, ByRef nurev As Short,
                                  ByRef coefDim As Single, ByRef present As Boolean)
        present = True
        Do Until EOF(nufic)
            Call LectDecode(nufic, True, False)
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)
                    Case "MAT" : numat = NuMaterio(xac(2), True, -2147484)
                    Case "REV" : nurev = REV_Name2nu(xac(2), True)
                    Case "SECTION" : LoadSec_m(sec, "", 0, 2, coefDim)
                    Case "LONG_INI" : long_ini = xas(2)
                    Case "LONG_CAL" : long_cal = xas(2)
                    Case ""
                    Case "FIN" : Exit Sub
                    Case Else : affmsg(-62, fic, CStr(nlf), xac(1), "")
                End Select
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reads a bolt group from its GRn line: start point, its offsets, then columns (number and
    ''' spacing) and rows (number and spacing), in the order BL06_Save and BL06_SaveUTI write them.
    ''' </summary>
    Private Sub BL06_LoadGrpBou(ByRef grp As t6_GrpBou, ByRef nlf As Short)
        grp.PosP0 = xai(2)
        grp.dX = xas(3)
        grp.dy = xas(4)
        grp.Nx = xai(5)
        grp.ex = xas(6)
        grp.Ny = xai(7)
        grp.ey = xas(8)
    End Sub

    Private Sub BL06_SaveGrpBou(ByVal nf As Short, ByVal nugrp As Short, ByRef grp As t6_GrpBou)
        PrintLine(nf, "  GR" & nugrp & " " & CInt(grp.PosP0) & " " & ChgComma(CStr(grp.dX), CStr(grp.dy)) & " " & grp.Nx & " " & ChgComma(CStr(grp.ex)) & " " & grp.Ny & " " & ChgComma(CStr(grp.ey)))
    End Sub

    Private Sub BL06_SavePlat(ByVal nf As Short, ByVal nom As String, ByRef sec As t_section, ByVal numat As Short, ByVal nurev As Short,
                              ByVal long_ini As Single, ByVal long_cal As Single)
        PrintLine(nf, "  MAT " & NomMateriau(numat))
        If nurev > 0 Then PrintLine(nf, "  REV " & rev(nurev).nom)
        SaveSec(nf, "SECTION", sec, False)
        PrintLine(nf, "  LONG_INI " & ChgComma(CStr(long_ini)))
        PrintLine(nf, "  LONG_CAL " & ChgComma(CStr(long_cal)))
    End Sub

    ''' <summary>
    ''' Writes the splice to fx in the blocks BL06_load reads: GEN (bolt file, class and the
    ''' OPT_CAL options), POU (beam and the forces of each joint), PLA, BOU_AME, BOU_AILE, then PLE
    ''' and PLI when present, the combinations and, out of the standards folder, the result and
    ''' quantities.
    ''' </summary>
    Public Sub BL06_Save(ByRef fx As String)
        Dim blf As Boolean
        Dim inSTD As Boolean
        Dim nf As Short
        Dim i As Short

        BOLERO1.ATT_Save_Deb(fx, ATT_typ, blf, nf, inSTD, False)
        With Eclisse
            PrintLine(nf, "  FICBOU " & .BouFic)
            PrintLine(nf, "  CLSBOU " & ChgComma(CStr(.BouCls)))
            PrintLine(nf, "  OPT_CAL " & CShort(.DeformationGenante) & " " & .Verif_MaxDistance & " " & CShort(.Filetage_NoCis) & " " &
                      ChgComma(CStr(.ProfilesCollisionTolerance), CStr(.coef_frot)) & " " & CInt(.ClasseAttHR) & " " & CShort(.NoTest_MaxEdgeX))
            If Not inSTD Then
                PrintLine(nf, "")
                BL_Save_taux(nf, .txtrv, "")
                PrintLine(nf, "   'NBERR " & .nberr)
                If blf And .nberr > 0 Then BL_SavBlkERR(nf, .nberr, .lsterr)
            End If
            PrintLine(nf, "FIN")

            PrintLine(nf)
            PrintLine(nf, "POU")
            PrintLine(nf, "  MAT " & NomMateriau(.POU_numat))
            If .POU_nurev > 0 Then PrintLine(nf, "  REV " & rev(.POU_nurev).nom)
            SaveSec(nf, "SECTION", .POU_sec, False)
            PrintLine(nf, "  JEU " & ChgComma(CStr(.jeu)))
            If blf Then
                For i = 1 To nbAtt
                    PrintLine(nf, "  ATT.NUM " & CStr(i))
                    ATT_Save_eff(nf, i, e_ColumPos.part1)
                    ATT_Save_eff(nf, i, e_ColumPos.part2)
                Next
            End If
            PrintLine(nf, "FIN")

            PrintLine(nf)
            PrintLine(nf, "PLA")
            BL06_SavePlat(nf, "PLA", .PLa_sec, .PLA_numat, .PLA_nurev, .PLA_long_ini, .PLa_long_cal)
            PrintLine(nf, "  POS " & .PLa_pos)
            PrintLine(nf, "  Y " & ChgComma(CStr(.PLI_x)))
            PrintLine(nf, "FIN")

            PrintLine(nf)
            PrintLine(nf, "BOU_AME")
            PrintLine(nf, "  FIC " & .BouFic)
            PrintLine(nf, "  CLS " & ChgComma(CStr(.BouCls)))
            PrintLine(nf, "  SYMX " & CShort(.BouAME_SymX))
            PrintLine(nf, "  DIA " & .BouAme_Dia)
            PrintLine(nf, "  JEU " & ChgComma(CStr(.BouAme_Jeu)))
            PrintLine(nf, "  N_GR " & .BouAme_NbGrp)
            For i = 1 To .BouAme_NbGrp
                BL06_SaveGrpBou(nf, i, .BouAME(i))
            Next
            PrintLine(nf, "FIN")

            PrintLine(nf)
            PrintLine(nf, "BOU_AILE")
            PrintLine(nf, "  DIA " & .BouAil_Dia)
            PrintLine(nf, "  JEU " & ChgComma(CStr(.BouAil_Jeu)))
            PrintLine(nf, "  SYMX " & CShort(.BouAIL_SymX))
            PrintLine(nf, "  N_GR " & .BouAil_NbGrp)
            For i = 1 To .BouAil_NbGrp
                BL06_SaveGrpBou(nf, i, .BouAIL(i))
            Next
            PrintLine(nf, "FIN")

            ' A flange plate block exists only for a plate that is there: reading the block turns
            ' the plate on.
            If .PLe Then
                PrintLine(nf)
                PrintLine(nf, "PLE")
                BL06_SavePlat(nf, "PLE", .PLe_sec, .PLe_numat, .PLe_nurev, .PLe_long_ini, .PLe_long_cal)
                PrintLine(nf, "FIN")
            End If
            If .PLi Then
                PrintLine(nf)
                PrintLine(nf, "PLI")
                BL06_SavePlat(nf, "PLI", .PLi_sec, .PLi_numat, .PLi_nurev, .PLi_long_ini, .PLi_long_cal)
                PrintLine(nf, "FIN")
            End If
        End With

        If blf Then
            CBU_Module.CBU_PrintFile(nf, True)
            CmbAuto_Module.CmbAuto_PrintFile(nf)
        End If
        If Not inSTD Then
            A06_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nf)
            A06_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nf)
        End If
        FileClose(nf)
        affmsg(-17, fx, "", "", "")
        If blf Then OnSaveBLF(fx)
    End Sub

    ''' <summary>
    ''' Writes the display options to a .BLG06 file: the common options, then this joint's own as
    ''' "BL6" lines in the layout BL06_OPTGRA_LoadLine reads.
    ''' </summary>
    Public Sub BL06_OPTGRA_save(ByRef f As String)
        Dim nu As Short = FreeFile()
        FileOpen(nu, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        OPTGRA_Save_Cmn(nu, e_JType.Splice1, "BL6 ")

        ' Each DIV line carries both flags; the reader of each keyword takes its own position.
        Dim div As String = CShort(BL06_VueCoupe_DessinCongés) & " " & CShort(BL06_VuePersp_DessinCongés)
        PrintLine(nu, "BL6 COUPE.DIV " & div)
        PrintLine(nu, "BL6 PERSP.DIV " & div)
        PrintLine(nu, "BL6 BL06_AFF.MAX " & BL06_OptAff_Max_nu)
        PrintLine(nu, "BL6 BL06_AFF.MAX_BOU.AME " & BL06_OptAff_Max_BouAME_vec & " " & CShort(BL06_OptAff_Max_BouAME_val))
        PrintLine(nu, "BL6 MISE.PAGE " & ChgComma(CStr(BL06_Vue_DxElevCoupe_ini), CStr(BL06_Vue_DyElevDessus_ini)))
        PrintLine(nu, "BL6 POS.VUES " & BL06_Vue_PosDessus & " " & BL06_Vue_PosCoupe)
        BL06_OPTGRA_save_Vue(nu, "ELEV", BL06_OptAff_Elev)
        BL06_OPTGRA_save_Vue(nu, "COUPE", BL06_OptAff_Coupe)
        BL06_OPTGRA_save_Vue(nu, "DESSUS", BL06_OptAff_Dessus)
        BL06_OPTGRA_save_Vue(nu, "PERSP", A06_OptAff_Persp)
        OptAff_FileName = f
        FileClose(nu)
    End Sub

    Private Sub BL06_OPTGRA_save_Vue(ByVal nu As Short, ByVal vue As String, ByRef o As t6_OptAff_Vue)
        Dim t As String = "BL6 " & vue & " "
        With o
            PrintLine(nu, t & "POU 0 " & CShort(.TraitCoupe))
            PrintLine(nu, t & "BOU_AME " & CInt(.BouAME_Axe) & " " & CShort(.BouAME_Num) & " " & .BouAME_Tx & " " & CShort(.BouAME_cdg))
            PrintLine(nu, t & "BOU_AIL " & CInt(.BouAIL_Axe) & " " & CShort(.BouAIL_Num) & " " & .BouAIL_Tx & " " & CShort(.BouAIL_cdg))
            PrintLine(nu, t & "COT_BOU.AME " & CShort(.cotY_bouAME_Pou) & " " & CShort(.cotX_bouAME_Pou) & " " & CShort(.cotY_bouAME_PLa) & " " & CShort(.cotX_bouAME_PLa))
            PrintLine(nu, t & "COT_BOU.AIL " & CShort(.cotY_bouAIL_Pou) & " " & CShort(.cotX_bouAIL_Pou) & " " & CShort(.cotY_bouAIL_PLe) & " " & CShort(.cotX_bouAIL_PLe))
            PrintLine(nu, t & "MSQ_ELT " & CShort(.msk_PouG) & " " & CShort(.msk_PouD) & " " & CShort(.msk_PLa) & " " & CShort(.msk_PLe))
            PrintLine(nu, t & "MSQ_TROU " & CShort(.msk_trouAIL) & " " & CShort(.msk_trouAME))
        End With
    End Sub

#End Region

#Region "GRAPH"

    ''' <summary>
    ''' Distinct values of v(1..n), ascending, each with the index of one item holding it.
    ''' </summary>
    Private Sub BL06_Distincts(ByVal n As Short, ByVal v() As Single, ByRef nd As Short, ByRef vd() As Single, ByRef ind() As Short)
        nd = 0
        For i As Short = 1 To n
            Dim k As Short = 0
            For j As Short = 1 To nd
                If Math.Abs(vd(j) - v(i)) < 0.0001 Then k = j : Exit For
            Next
            If k = 0 Then
                nd = nd + 1 : vd(nd) = v(i) : ind(nd) = i
            End If
        Next
        ' Insertion sort, ascending, keeping each value with its item.
        For i As Short = 2 To nd
            Dim x As Single = vd(i) : Dim ix As Short = ind(i) : Dim j As Short = i - 1
            Do While j >= 1
                If vd(j) <= x Then Exit Do
                vd(j + 1) = vd(j) : ind(j + 1) = ind(j) : j = j - 1
            Loop
            vd(j + 1) = x : ind(j + 1) = ix
        Next
    End Sub

    ''' <summary>
    ''' Drawing of the splice: the elevation, and beside it the section and the top view where the
    ''' display options place them, or the perspective. Each view routine takes the values worked out
    ''' here: half sizes of the beam, web plate offsets on the side(s) PLa_pos names, the plates'
    ''' drawn axes (their calculated lengths, centred on the joint), the beams' stubs, the bolt
    ''' columns and rows, the section outlines and the pens (the failure pen for a ratio above 1).
    ''' </summary>
    Public Sub BL06_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
        Const NMAX As Short = 100
        Dim h02, b02, tf0, tw02, b12, j2, DxPLa As Single
        Dim zBaD, zBaG, yBs0, yBs1 As Single
        Dim fPLaD, fPLaG, blnI, ok, PLaCaché As Boolean
        Dim nPLE, nPLI As Short
        Dim AxePouD, AxePouG, AxePla, AxePle, AxePLi, AxeTmp As Math2d.t_line2d
        Dim PenPou, PenPLa, PenPLe, PenPLi, PenNul As GRAPH.t_trait
        Dim Pou_Con, PLaD, PlaG, con, BouCon0, BouCon As GRAPH.t_contour
        Dim Ple_Con(2), Pli_Con(4) As GRAPH.t_contour
        Dim Pou_DC, PLa_DC, PLe_DC, PLi_DC, DCnul As GRAPH.t_DétailContour
        Dim Cota As New GRAPH.t_NewCotation(0)
        Dim CotaP0, CotaP1 As Math2d.point2D
        Dim Pcota(NMAX) As Math2d.point2D
        Dim fibre_y(20) As Single
        Dim Nbre_fibre, nbPcota, LorgHoriz As Short
        Dim v(BL06_MAXBOU) As Single
        Dim xBa(BL06_MAXBOU), yBa(BL06_MAXBOU), xBs(BL06_MAXBOU), zBs(BL06_MAXBOU) As Single
        Dim ixBa(BL06_MAXBOU), iyBa(BL06_MAXBOU), ixBs(BL06_MAXBOU), izBs(BL06_MAXBOU) As Short
        Dim nxBa, nyBa, nxBs, nzBs As Short
        Dim typAXEbou As e6_typAXEbou
        Dim tmpSEC As METAL.t_section
        Dim tmp, xcot, ycot, DepassTraitRappel, r, r2, z1, xv, yv, X, Y As Single
        Dim i, j, ir, iy, sensx, sensy As Short
        Dim xmn, xmx, ymn, ymx As Single

        ' The drawing shows the results, so the calculation runs first, as for the other joints.
        BL06_calcul()
        ini_OA()
        BL06_sections_mmTOm()
        ' As in BL06_limstr: h is the larger plate dimension.
        If PLiSec.pro.tw > PLiSec.pro.h Then Math2d.swap(PLiSec.pro.h, PLiSec.pro.tw)
        If PLeSec.pro.tw > PLeSec.pro.h Then Math2d.swap(PLeSec.pro.h, PLeSec.pro.tw)
        If plasec.pro.typ = e_SectionForm.R And plasec.pro.tw > plasec.pro.h Then Math2d.swap(plasec.pro.h, plasec.pro.tw)

        G_Gzon = False
        GRAPH.Ginit(qtyp, qfic)
        If qtyp = GRAPH.e_Periph_graph.ecran Then Gclear()
        LicenseEDU_GraphicMSG()
        BL06_Init_graph()
        GRAPH.Gdegre()

        If Math.Abs(qtyp) <> GRAPH.e_Periph_graph.fic_dxf Then
            MsgAssOK(Math.Round(Eclisse.txtrv * 100), Eclisse.nberr = 0, "")
            Select Case template.Aff_Tpl(template.nutpl)
                Case e_tpl_type.BA_Norm : TPL_draw(qtyp)
                Case e_tpl_type.ML_Norm : MLcartouche(qtyp)
                Case e_tpl_type.Auc : Aff_Titre_Graphique(qtyp)
            End Select
            If (template.Aff_Tpl(template.nutpl) <> e_tpl_type.BA_Norm) And OptAffAtt(attTYP).Aff_NbErr > 0 And Eclisse.nberr > 0 Then
                Gpoint(0, 90)
                glorg(CONSTANT.e_lorg.sup_gauche)
                Gtrait(GRAPH.TPLtxt)
                Gcsize(3.0!, 0.6)
                BL06_Graph_LstErr()
            End If
        End If
        ' BL06_limstr also places the section and top views beside the elevation.
        BL06_limstr(xmn, xmx, ymn, ymx)
        If Not NoZoomAuto Then BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        CMN_PTQ_ATT.GCsizeTXT(0)

        '--- sizes
        h02 = pousec.pro.h / 2 : b02 = pousec.pro.b / 2
        tf0 = pousec.pro.tf : tw02 = pousec.pro.tw / 2
        b12 = IIf(plasec.pro.typ = e_SectionForm.C, plasec.pro.b / 2, plasec.pro.tw / 2)
        j2 = Eclisse.jeu / 2
        ' PLa_pos: -1 left only, 0 both sides, 1 right only.
        fPLaD = Eclisse.PLa_pos >= 0
        fPLaG = Eclisse.PLa_pos <= 0
        zBaD = tw02 + IIf(fPLaD, 2 * b12, 0)
        zBaG = -(tw02 + IIf(fPLaG, 2 * b12, 0))
        blnI = pousec.pro.typ = e_SectionForm.I
        nPLE = IIf(Eclisse.PLe And blnI, 2, 0)
        nPLI = IIf(Eclisse.PLi And blnI, 4, 0)
        yBs1 = h02 + IIf(nPLE > 0, PLeSec.pro.tw, 0)
        yBs0 = h02 - tf0 - IIf(nPLI > 0, PLiSec.pro.tw, 0)

        '--- drawn axes, centred on the joint
        AxePla.Deb = Math2d.xy2p(-Eclisse.PLa_long_cal / 2, 0) : AxePla.fin = Math2d.xy2p(Eclisse.PLa_long_cal / 2, 0)
        AxePle.Deb = Math2d.xy2p(-Eclisse.PLe_long_cal / 2, 0) : AxePle.fin = Math2d.xy2p(Eclisse.PLe_long_cal / 2, 0)
        AxePLi.Deb = Math2d.xy2p(-Eclisse.PLi_long_cal / 2, 0) : AxePLi.fin = Math2d.xy2p(Eclisse.PLi_long_cal / 2, 0)
        DxPLa = Eclisse.PLa_long_cal
        If Eclisse.PLe Then DxPLa = Math2d.maxi(DxPLa, Eclisse.PLe_long_cal)
        If Eclisse.PLi Then DxPLa = Math2d.maxi(DxPLa, Eclisse.PLi_long_cal)
        AxePouD.Deb = Math2d.xy2p(j2, 0) : AxePouD.fin = Math2d.xy2p(DxPLa / 2 + OA.BarP_amorce, 0)
        AxePouG.Deb = Math2d.xy2p(-j2, 0) : AxePouG.fin = Math2d.xy2p(-(DxPLa / 2 + OA.BarS_amorce), 0)

        '--- bolt columns and rows
        For i = 1 To Eclisse.BouAme_Nb : v(i) = Eclisse.BouAme_Lst(i).X : Next
        BL06_Distincts(Eclisse.BouAme_Nb, v, nxBa, xBa, ixBa)
        For i = 1 To Eclisse.BouAme_Nb : v(i) = Eclisse.BouAme_Lst(i).Y : Next
        BL06_Distincts(Eclisse.BouAme_Nb, v, nyBa, yBa, iyBa)
        For i = 1 To Eclisse.BouAil_Nb : v(i) = Eclisse.BouAil_Lst(i).X : Next
        BL06_Distincts(Eclisse.BouAil_Nb, v, nxBs, xBs, ixBs)
        For i = 1 To Eclisse.BouAil_Nb : v(i) = Eclisse.BouAil_Lst(i).Y : Next
        BL06_Distincts(Eclisse.BouAil_Nb, v, nzBs, zBs, izBs)

        '--- pens
        PenPou = BL_GRAPH.BarTrait
        If Eclisse.POUame_tx > 1 Or Eclisse.POUail_tx > 1 Or Eclisse.POU_pb_colli Then PenPou = GRAPH.TraitRuin
        PenPLa = BL_GRAPH.PlaTrait : If Eclisse.PLA_tx > 1 Or Eclisse.PLa_pb_colli Then PenPLa = GRAPH.TraitRuin
        PenPLe = BL_GRAPH.PlaTrait : If Eclisse.PLE_tx > 1 Or Eclisse.PLe_pb_colli Then PenPLe = GRAPH.TraitRuin
        PenPLi = BL_GRAPH.PlaTrait : If Eclisse.PLI_tx > 1 Or Eclisse.PLi_pb_colli Then PenPLi = GRAPH.TraitRuin
        With COMMUN.PEN_tab(COMMUN.penBOU)
            PenNul.DrawColor = .Color
            PenNul.DrawStyle = .Style
            PenNul.DrawWidth = .Width
        End With

        '--- outlines in the section plane (across, up); the right web plate is on the + side
        Pou_Con = GRAPH.contour(pousec.pro, True, 0)
        con = New GRAPH.t_contour(0)
        BouCon0 = New GRAPH.t_contour(0)
        BouCon = New GRAPH.t_contour(0)
        PLaD = GRAPH.formR2Contour(2 * b12, plasec.pro.h, tw02 + b12, 0)
        PlaG = GRAPH.formR2Contour(2 * b12, plasec.pro.h, -(tw02 + b12), 0)
        For sensy = -1 To 1 Step 2
            Ple_Con(IIf(sensy < 0, 1, 2)) = GRAPH.formR2Contour(PLeSec.pro.h, PLeSec.pro.tw, 0, sensy * (h02 + PLeSec.pro.tw / 2))
            For sensx = -1 To 1 Step 2
                Pli_Con(IIf(sensy < 0, 1, 3) + IIf(sensx < 0, 0, 1)) = GRAPH.formR2Contour(PLiSec.pro.h, PLiSec.pro.tw, sensx * Eclisse.PLI_x, sensy * (h02 - tf0 - PLiSec.pro.tw / 2))
            Next
        Next
        Pou_DC = New GRAPH.t_DétailContour(0) : PLa_DC = New GRAPH.t_DétailContour(0)
        PLe_DC = New GRAPH.t_DétailContour(0) : PLi_DC = New GRAPH.t_DétailContour(0)
        DCnul = New GRAPH.t_DétailContour(0)

        '--- views
        Select Case OptAffAtt(attTYP).ModeDessin
            Case COMMUN.e_VueDessin.perspective
                Persp(PLe_DC, PenPLe, PenPLi, AxePLi, Ple_Con, Pli_Con, nPLE, AxePle, PLa_DC, PLi_DC, PenPLa, PLaD, PlaG, AxePla,
                      Pou_DC, PenPou, Pou_Con, AxePouG, AxePouD, h02, tf0, yBs0, nPLI, sensy, yBs1, r2, typAXEbou, A06_OptAff_Persp,
                      fPLaG, fPLaD, DCnul, PenNul, tw02, r, tmpSEC, BouCon0, BouCon, z1, i, zBaD, zBaG, Y, sensx, X, xv)
            Case Else
                Elev(tf0, AxePLi, PenPLi, PenPLe, nPLE, nPLI, ok, h02, typAXEbou, fPLaD, PenPou, AxePouD, AxePouG, BL06_OptAff_Elev,
                     AxePle, j2, tmp, xcot, yBa, nyBa, r, j, nxBs, ixBs, sensx, sensy, yBs0, yBs1, ir, xBs, nxBa, xBa,
                     DepassTraitRappel, CotaP0, CotaP1, Pcota, nbPcota, ycot, AxePla, Cota, PenPLa, fibre_y, Nbre_fibre, AxeTmp,
                     PLaCaché, i, xv, yv, X, Y, LorgHoriz)
                If BL06_Vue_PosCoupe <> 0 Then
                    coupe(yBs0, yBs1, izBs, Ple_Con, Pli_Con, PLaD, PlaG, fPLaG, fPLaD, nPLI, PenPLa, PenPLe, PenPLi, Pou_Con, con, b12,
                          nPLE, PenPou, j, iyBa, sensy, zBaD, zBaG, r, b02, h02, nzBs, zBs, i, nbPcota, Pcota, tmp, ycot, xv, yv, X, Y,
                          BL06_OptAff_Coupe, Cota, CotaP0, CotaP1, LorgHoriz, DepassTraitRappel, xcot, nyBa, yBa)
                End If
                If BL06_Vue_PosDessus <> 0 Then
                    PLaCaché = False
                    dessus(PLaCaché, b12, PenPLa, PenPLe, PenPLi, fPLaG, fPLaD, tw02, ir, zBaD, zBaG, AxePla, typAXEbou, sensx, xBa, xcot,
                           j2, xBs, zBs, nxBs, nzBs, Pcota, nbPcota, ycot, nxBa, ixBa, r, j, i, xv, yv, X, Y, BL06_OptAff_Dessus,
                           Nbre_fibre, fibre_y, AxeTmp, AxePouD, AxePouG, AxePle, AxePLi, PenPou, sensy, nPLE, nPLI, b02, iy,
                           CotaP0, CotaP1, Cota, DepassTraitRappel, LorgHoriz, tmp)
                End If
        End Select

        If qtyp <> GRAPH.e_Periph_graph.ecran Then galpha()
    End Sub

#End Region

#Region "NOTE"

    ''' <summary>
    ''' The calculation note of the splice, part by part as the note options ask (AttOptED(6) for the
    ''' parts all joints share, ED06_* for its own), in the order of the other joints' notes: result,
    ''' sections, loads, combinations, extreme forces, bolt tables, plate stress details, errors and
    ''' quantity lists.
    ''' </summary>
    Public Sub BL06_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        With AttOptED(attTYP)
            If .Gen Then BL06_FullReport(rtf)
            If .BarSec Then BL06_Ed_TabSec(rtf)
            If .CHAeff1 Or .CHAeff2 Then Ed_EffDon(rtf, .CHAeff1, .CHAeff2)
            If .CmbPerso Then editRDMcmb(rtf, 0)
            If .CmbAuto Then ATT_EdCmbAuto(rtf)
            If .EffMax Then BL06_Ed_EffMax(rtf)
            If ED06_tabbou_AME Or ED06_tabbou_AIL Then BL06_Ed_TabBou(rtf)
            If ED06_DétailSigMax_PLA Then BL06_Ed_DétailSigMax_PLA(rtf)
            If ED06_DétailSigMax_PLe And Eclisse.PLe Then BL06_Ed_DétailSigMax_PLE(rtf)
            If ED06_DétailSigMax_PLi And Eclisse.PLi Then BL06_Ed_DétailSigMax_PLI(rtf)
            If .lsterr And (Eclisse.nberr > 0) Then Ed_LstErr(Eclisse.nberr, Eclisse.lsterr, rtf, False)
            If .MétréBOU Then
                A06_Métré_LstBou()
                ATT_Métré_LstBou_Ed(rtf)
            End If
            If .MétréSEC Then
                A06_Métré_LstSec()
                ATT_Métré_LstSec_Ed(rtf)
            End If
        End With
    End Sub

#End Region

#Region "METRES"

    ''' <summary>
    ''' Bolt list: web bolts on both members (BouAme_Nb each side), flange bolts on the four
    ''' flange halves of an I section; the grip is the beam wall plus the plates it clamps.
    ''' </summary>
    Private Sub A06_Métré_LstBou()
        Dim lng As Single
        Dim nbPLa As Short = IIf(Eclisse.PLa_pos = 0, 2, 1)

        BOLERO1.ATT_Métré_LstBou_ini()
        With Eclisse
            lng = (.POU_sec.pro.tw + nbPLa * .PLa_sec.pro.tw) * 1000
            BOLERO1.ATT_Métré_LstBou_add(METAL.libbou, .BouAme_Nb * 2, .BouAme_Dia, .BouCls, lng)
            If .POU_sec.pro.typ = e_SectionForm.I And (.PLe Or .PLi) Then
                lng = .POU_sec.pro.tf
                If .PLe Then lng = lng + .PLe_sec.pro.tw
                If .PLi Then lng = lng + .PLi_sec.pro.tw
                BOLERO1.ATT_Métré_LstBou_add(METAL.libbou, .BouAil_Nb * 4, .BouAil_Dia, .BouCls, lng * 1000)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Plate list: the web plates (two when they sit on both sides), two outer flange plates and
    ''' four inner ones on an I section, at their calculated lengths (metres, as BL02 lists them).
    ''' </summary>
    Private Sub A06_Métré_LstSec()
        Dim blnI As Boolean = Eclisse.POU_sec.pro.typ = e_SectionForm.I
        BOLERO1.ATT_Métré_LstSec_ini()
        With Eclisse
            BOLERO1.ATT_Métré_LstSec_add(.PLa_sec, .PLA_numat, .PLA_nurev, .PLa_long_cal, IIf(.PLa_pos = 0, 2, 1), 1)
            If .PLe And blnI Then BOLERO1.ATT_Métré_LstSec_add(.PLe_sec, .PLe_numat, .PLe_nurev, .PLe_long_cal, 2, 1)
            If .PLi And blnI Then BOLERO1.ATT_Métré_LstSec_add(.PLi_sec, .PLi_numat, .PLi_nurev, .PLi_long_cal, 4, 1)
        End With
    End Sub

#End Region

End Module
