' Sets up, reads and writes the data of a gusset joint that links one primary member, a column or
' a chord, to up to three diagonals, all held in the shared record Att04. BL4_Init fills Att04
' with defaults for the chosen primary type, then calls BL04_Init_diag and BL4_Init_prim, which
' pick bolt values from the profile heights. The three readers consume keyword lines decoded by
' LectDecode into xac/xai/xas/xad, each stopping at FIN or end of file. BL04_Save writes the same
' keywords in general, PRIM and DIAG_n blocks, then appends bolt and gusset takeoff lists built
' from the calculated bolts and the gusset polygon.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL04_module_AttCORN_Gousset
    Private Const attTYP As Short = 4          'type modele
    Private Const nprg As String = "ML_ATT04"  'nom du module

    Private OA As CMN_PTQ_ATT.t_OptAffAtt       'Options d'affichage
    Private ini_EC3_3_10_3 As Boolean

    Private prim_type As e04_prim_type

    Public Const tq_code_mini As Short = -999
    Public Const tq_code_maxi As Short = 999
    Public Const tq_code_auto As Short = 0

    Public ED04_BouDon As Boolean
    Public ED04_Recap As Short
    Public ED04_Detail As Short
    Public ED04_Points As Boolean
    Public ED04_Weld As Boolean

    ''' <summary>
    ''' Matches the three diagonal slots that BL4_Init gives materials and bolt classes to, and the
    ''' three DIAG_ blocks BL04_Save always writes.
    ''' </summary>
    Public Const A04_MAXDIAG As Short = 3

    Private lng_prim As Single
    Private pEpure As Math2d.point2D
    Private l_axe As Math2d.t_line2d
    Private LP_axe As Math2d.t_line2d
    Private Larg_Prim As Single
    Private LD_axe() As Math2d.t_line2d
    Private LD_axe_trv() As Math2d.t_line2d
    Private sgn_yl As Short
    Private LP_mat As Math2d.t_line2d
    Private xl_mini As Single
    Private xl_maxi As Single
    Private ang_diag_prim() As Single
    Private yl_mat As Single
    Private yl_bord_gousset As Single
    Private lg_bord_gousset As Single
    Private L_bord_gousset As Math2d.t_line2d

    Public Att04 As t_ATT04

    Public A04_ElevPGOU As BL_GRAPH.t_OptAffGOUSSET
    Public A04_Elev_PGOU_ini As Boolean
    Public A04_GOU_LinBloc As Boolean
    Public A04_Diag_TxTrv As Short
    Public A04_BOU_Dist As Short
    Public A04_BOU_Lib As Short
    Public A04_ElevS_axeNE As Boolean
    Public A04_ElevS_axeTq As Boolean
    Public A04_Elev_SBOU_axe As Boolean
    Public A04_Elev_SBOU_trou As Boolean
    Public A04_Elev_SBOU_cotX As Boolean
    Public A04_Elev_SBOU_cotY As Boolean
    Public A04_Elev_SGOU_cotX As Boolean
    Public A04_Elev_SGOU_cotY As Boolean
    Public A04_txt_PWLD As String

    '##ModelEx "Mod04BL.mxd|cmd_Init|ModBLCorn"
    Public Sub BL4_Init(ByRef prim_type As e04_prim_type, _
                        ByRef sens_diag_memb As Short)
        ' Resets Att04 to a default joint for the given primary type; sens_diag_memb only matters
        ' for a chord, where 1 gives diagonals leaning one way and any other value the mirror
        ' layout.
        Dim TCarDEF As METAL.Tcar
        Dim nuCls As Short
        Dim b As Boolean
        Dim cls As Single
        Dim TprF As METAL.Tprof
        Dim TSecDEF As METAL.t_section
        Dim nup As Short
        Dim w As String
        Dim ep As Single
        Dim nudiag As Short

        'INIT STANDARD
        '-------------
        'data relative
        'à la norme CM66
        '--------------
        b = True
        Call init_données_prog(b, False)

        'l'ai rajouté
        '------------
        cls = 8.8
        ' The 8.8 class is turned into a class index once, and that index is reused for all five
        ' bolt groups below.
        nuCls = BouCls2nuCLS(cls, False)

        ' The joint type set here is the same one BL04_Save passes to ATT_Save_Deb and the general
        ' reader passes to BL_LoadGen_Cmn.
        ATT_typ = e_JType.AngleGusset
        uLong_Renamed = 0.001

        'on prend un profile par defaut
        '------------------------------
        w = "CAE"
        ep = 60
        ' The default CAE 60 profile is looked up once and assembled into TSecDEF, which later
        ' serves as diagonal section and, for a chord, as primary section; the nudiag filled by
        ' this call is a local output, not a diagonal index.
        Call profcar_metre(w, ep, nup, TCarDEF, TprF, nudiag)
        TSecDEF.car = TCarDEF
        TSecDEF.nuprf = nup
        TSecDEF.pro = TprF

        Att04.PGOU_dx_avant = 0
        Att04.PGOU_dx_arriere = 0
        Att04.PGOU_PostTrait = 0
        Call WELD_Init(Att04.weld)

        ' Diagonal 3 gets a material even when fewer diagonals are used, so a later increase of
        ' nbre_diag finds it set.
        Att04.PGOU_numat = numat_S235
        Att04.prim_numat = numat_S235
        Att04.diag(1).numat = numat_S235
        Att04.diag(2).numat = numat_S235
        Att04.diag(3).numat = numat_S235

        Att04.memb1_bou_ini.NuQual = nuCls
        Att04.memb2_bou_ini.NuQual = nuCls
        Att04.diag(1).bou_ini.NuQual = nuCls
        Att04.diag(2).bou_ini.NuQual = nuCls
        Att04.diag(3).bou_ini.NuQual = nuCls

        ' A column gets one front diagonal at 45 degrees on an IPE 300 rotated to 90 degrees; a
        ' chord gets two diagonals placed on both sides, at 45 and 90 degrees or at -45 and -90
        ' with the chord at 10 degrees and not turned. Any other type only shows a message and
        ' still falls through to BL4_Init_prim.
        Select Case prim_type
            Case e04_prim_type.poteau
                Att04.nbre_diag = 1
                Att04.prim_angle = 90
                Att04.PSEC_Tourne = True

                w = "IPE"
                ep = 300
                Call profcar_metre(w, ep, nup, TCarDEF, TprF, nudiag)
                Att04.prim_section.car = TCarDEF
                Att04.prim_section.nuprf = nup
                Att04.prim_section.pro = TprF

                With Att04.diag(1)
                    .angle = 45
                    .section = TSecDEF
                    .POsition = e_pos_l.devant
                End With

                ' Diagonal 2 is given bolt defaults even for a column, reading whatever section
                ' diag(2) already holds, so its data is ready if a second diagonal is added.
                Call BL04_Init_diag(1)
                Call BL04_Init_diag(2)

            Case e04_prim_type.membrure
                Att04.nbre_diag = 2
                Att04.prim_section = TSecDEF
                If sens_diag_memb = 1 Then
                    Att04.PSEC_Tourne = True
                    Att04.prim_angle = 0
                    Att04.diag(1).angle = 45
                    Att04.diag(2).angle = 90
                Else
                    Att04.PSEC_Tourne = False
                    Att04.prim_angle = 10
                    Att04.diag(1).angle = -45
                    Att04.diag(2).angle = -90
                End If

                Att04.diag(1).section = TSecDEF
                Att04.diag(1).POsition = e_pos_l.both
                Call BL04_Init_diag(1)

                Att04.diag(2).section = TSecDEF
                Att04.diag(2).POsition = e_pos_l.both
                Call BL04_Init_diag(2)
            Case Else
                MsgBox("Type Prim " & prim_type & " non prévu")
        End Select
        ' Called after the Select so that prim_section is final, since BL4_Init_prim derives the
        ' chord bolt diameter from its height.
        Call BL4_Init_prim()
        Call cmdZoom(0, False)
    End Sub
    Public Sub BL4_Init_prim()
        Dim cSx As Single
        Dim nudiab As Short
        Const pinc As Single = -1.5

        ' Bolt diameter defaults to 12 and is replaced by the catalogue diameter only when
        ' rech_id_bou returns an index above zero for the profile height; three bolts per group
        ' are set, and the second group takes the first group's values.
        Att04.PGOU_e = 0.01
        cSx = Att04.prim_section.pro.h
        Att04.memb1_bou_ini.diabou = 12
        nudiab = rech_id_bou(cSx)
        If nudiab > 0 Then
            Att04.memb1_bou_ini.diabou = bou(nudiab).diabou
        End If
        Att04.memb1_bou_ini.ecart = -3
        Att04.memb1_bou_ini.nbre = 3
        Att04.memb1_bou_ini.pince1 = pinc
        Att04.memb1_bou_ini.pince2 = pinc
        Att04.memb1_bou_ini.trusq = 0

        'égale membrure
        '--------------
        Att04.memb2_bou_ini = Att04.memb1_bou_ini
    End Sub

    Public Sub BL04_Init_diag(ByRef nudiag As Short)
        Dim cSx As Single
        Dim nudiab As Short
        Const pinc As Single = -1.5

        With Att04.diag(nudiag)
            ' Play grows with the diagonal number: diagonal 1 gets 0.01, diagonal 2 gets 0.02,
            ' diagonal 3 gets 0.03.
            .jeu_prim = 0.01 * nudiag
            .dx_deb = 0.1
            cSx = .section.pro.h
            .bou_ini.diabou = 12
            nudiab = rech_id_bou(cSx)
            If nudiab > 0 Then
                .bou_ini.diabou = bou(nudiab).diabou
            End If
            .bou_ini.pince1 = pinc
            .bou_ini.nbre = 2
            .bou_ini.ecart = -3
            .bou_ini.pince2 = pinc
            .bou_ini.trusq = 0
            .CopieDiag1 = True
        End With
    End Sub

    Private Sub LectGEN_gosub( _
                ByRef nufic As Short, _
                ByRef coefDim As Single, _
                ByRef w As String, ByRef NoLoadAll As Boolean)
        Dim nuAtt As Short

        ' Options are reset before reading so that a file without an OPT_CAL line keeps these
        ' defaults.
        Att04.DeformationGenante = 0
        Att04.FiletageNoCis = False
        Att04.NbBouMini = 2
        Att04.PGOU_NoVerifPince = False
        Att04.PGOU_BlockShearing = 0
        Att04.L_BlockShearing = 0
        'lecture
        '-------
        Do While Not EOF(nufic)
            Call LectDecode(nufic, 1)
' Each pass decodes one line, with the keyword in xac(1) and its arguments in positions 2 and up,
' read as integer, single or double.
BoucKeyGEN:
            Select Case xac(1)
                Case "ATT.NUM" : nuAtt = xai(2)

                Case "OPT_CAL" : Att04.DeformationGenante = xai(2)
                    Att04.NbBouMini = xai(3)
                    ' A minimum bolt count outside 1 to 3 falls back to 2; for example 0 or 5
                    ' becomes 2.
                    If Att04.NbBouMini < 1 _
                    Or Att04.NbBouMini > 3 Then
                        Att04.NbBouMini = 2
                    End If
                    Att04.PGOU_NoVerifPince = (xai(4) <> 0)
                    Att04.FiletageNoCis = (Not xai(5) = 0)
                    Att04.PGOU_BlockShearing = xai(6)
                    Att04.L_BlockShearing = xai(7)

                Case "XY" : Call Lire__gen_xy()
                Case "NBR_DIAG" : Att04.nbre_diag = xai(2)
                ' Only the gusset thickness is scaled by coefDim; the front and rear extensions
                ' below are stored as read.
                Case "GOUSSET" : Att04.PGOU_e = xas(2) * coefDim
                    Att04.PGOU_numat = NuMaterio(xac(3), False)

                Case "GOUSSET_AV" : Att04.PGOU_dx_avant = xad(2)
                Case "GOUSSET_AR" : Att04.PGOU_dx_arriere = xad(2)
                Case "GOUSSET_FORME"
                    Att04.PGOU_PostTrait = xai(2)
                    Att04.PGOU_PostTrait_LstBord = xai(3)
                Case "SOUDURE" : Call WELD_load(Att04.weld)
                Case "NOEUD"
                    With ATT_info(1)
                        .noe_num = xai(2)
                        .noe_X = xas(3)
                        .noe_Y = xas(4)
                        .noe_Z = xas(5)
                    End With
                Case ""
                Case "FIN" : Exit Do
                ' Keywords starting with ATT. are routed with the nuAtt from the last ATT.NUM
                ' line, so that line must come before them; all other unknown keywords go to the
                ' common loader.
                Case Else
                    w = xac(1)
                    If wStrLeft(w, "ATT.") Then
                        Call ATT_Load_INFO(w, nuAtt)
                    Else
                        Call BL_LoadGen_Cmn(NoLoadAll, e_JType.AngleGusset)
                    End If
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Reads the PRIM block; ROTATION and TOURNE are equivalent, NUM_MEMB2 and TYPE are accepted
    ''' but ignored, and an unknown keyword is reported through his rather than stopping the read.
    ''' </summary>
    Private Sub LecPrim_gosub(ByRef nufic As Short)
        Do While Not EOF(nufic)
            Call LectDecode(nufic, 1)
BoucKeyPrim:
            Select Case xac(1)
                Case "MAT" : Att04.prim_numat = NuMaterio(xac(2), False)
                Case "ROTATION" : Att04.PSEC_Tourne = (xai(2) <> 0)
                Case "TOURNE" : Att04.PSEC_Tourne = (xai(2) <> 0)
                ' The primary member always uses bar slot 1 of the joint info; diagonals use the
                ' slots after it.
                Case "NUM_PRIM", "NUM_MEMB1" : Call ATT_Load_INFObar(ATT_info(1).bar(1))
                Case "NUM_MEMB2"
                Case "ANGLE" : Att04.prim_angle = xas(2)
                Case "TYPE"
                Case "BOU1" : Call BL04_LoadBou_1(Att04.memb1_bou_ini)
                Case "BOU2" : Call BL04_LoadBou_1(Att04.memb2_bou_ini)
                Case "SECTION" : Call LoadSec_m(Att04.prim_section, "")
                Case "EFF" : Call Lire__eff(effg)
                Case ""
                Case "FIN" : Exit Do
                Case Else
                    ' Dotted keywords carry one bolt field each, routed to the first or second
                    ' bolt group by their prefix.
                    If wStrLeft(xac(1), "BOU1.") Then
                        Call BL04_LoadBou_2(xac(1), Att04.memb1_bou_ini)
                    ElseIf wStrLeft(xac(1), "BOU2.") Then
                        Call BL04_LoadBou_2(xac(1), Att04.memb2_bou_ini)
                    Else
                        Call his(msgout(-62, fic, "", xac(1)), False, False)
                    End If
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Reads one DIAG_n block into diag(nudiag); nucas is passed back to the caller holding the
    ''' last case number read.
    ''' </summary>
    Private Sub LecDiag_gosub( _
                ByRef nudiag As Short, ByRef nufic As Short, _
                ByRef coefDim As Single, _
                ByRef nucas As Short)
        Dim noDiag As Short
        Dim dbl As Short
        Dim doubleU As Boolean

        doubleU = False
        noDiag = nudiag

        Do While Not EOF(nufic)
            Call LectDecode(nufic, 1)
BoucKeyDiag:
            Select Case xac(1)
                Case "DIAG1" : Att04.diag(noDiag).CopieDiag1 = (xai(2) <> 0)
                Case "TOURNER_SECTION" : Att04.diag(noDiag).TourneSec = True
                Case "TOURNE" : Att04.diag(noDiag).TourneSec = (xai(2) <> 0)
                Case "MAT" : Att04.diag(noDiag).numat = NuMaterio(xac(2), False)

                Case "ANGLE" : Att04.diag(noDiag).angle = xas(2)
                ' A DOUBLE value of 1 or -1 is only recorded here; it overrides any POSITION line
                ' after the loop, whatever their order in the file.
                Case "DOUBLE"
                    dbl = xai(2)
                    doubleU = (Math.Abs(dbl) = 1)
                ' Bar slot 1 + nudiag, so diagonal 1 uses slot 2 after the primary member's slot
                ' 1.
                Case "NUM_ELT" : Call ATT_Load_INFObar(ATT_info(1).bar(1 + nudiag))
                Case "JEU"
                    ' The play is scaled by coefDim, while the overhang value in the third field
                    ' is stored unscaled.
                    Att04.diag(noDiag).jeu_prim = xas(2) * coefDim
                    Att04.diag(noDiag).PGOU_Débord = xas(3)
                Case "POSITION" : Att04.diag(noDiag).POsition = xai(2)
                Case "BOU" : Call BL04_LoadBou_1(Att04.diag(noDiag).bou_ini)
                Case "SECTION" : Call LoadSec_m(Att04.diag(noDiag).section, "CAE", 50)
                Case "EFF"
                    nucas = xai(2)
                    ' Efforts are kept only for case numbers 1 to 80; others are read and dropped.
                    If 0 < nucas And nucas <= 80 Then
                        effd(nucas, nudiag) = xad(3)
                    End If
                Case ""
                Case "FIN" : Exit Do
                Case Else
                    If wStrLeft(xac(1), "BOU.") Then
                        Call BL04_LoadBou_2(xac(1), Att04.diag(noDiag).bou_ini)
                    Else
                        Call his(msgout(-62, fic, "", xac(1)), False, False)
                    End If
            End Select
        Loop
        If doubleU Then
            Att04.diag(noDiag).POsition = e_pos_l.both
        End If
    End Sub

    Private Sub A04_Métré_LstBou()
        Call ATT_Métré_LstBou_ini()
        Dim bouCal As t_bl4_bou
        Dim cls As Single
        Dim epSER As Single
        Dim ep As Single
        Dim nb As Short
        Dim nudiag As Short

        ' For a chord, both bolt groups clamp the gusset plus two chord webs; for example a 0.01
        ' gusset and 0.0071 webs give 0.0242.
        prim_type = BL04_TypePrim(True)
        If prim_type = e04_prim_type.membrure Then
            nb = 2
            ep = Att04.PGOU_e + nb * Att04.prim_section.pro.tw
            epSER = ep
            bouCal = Att04.memb1_bou_cal
            Call Ajbou_gosub(bouCal, epSER, cls)
            ' epSER is reset because Ajbou_gosub multiplies it by 1000 in place; without this the
            ' second group would get 24.2 x 1000 instead of 24.2.
            epSER = ep
            bouCal = Att04.memb2_bou_cal
            Call Ajbou_gosub(bouCal, epSER, cls)
        End If
        For nudiag = 1 To Att04.nbre_diag
            epSER = Att04.PGOU_e
            With Att04.diag(nudiag)
                ' A diagonal on both sides clamps the gusset between two webs, otherwise one web
                ' is added; the calculated bolts (bou_cal), not the initial ones, are listed.
                nb = IIf(.POsition = e_pos_l.both, 2, 1)
                epSER = epSER + nb * .section.pro.tw
                bouCal = .bou_cal
            End With
            Call Ajbou_gosub(bouCal, epSER, cls)
        Next
    End Sub

    Private Sub Ajbou_gosub(ByRef b As t_bl4_bou, ByRef epSER As Single, ByRef cls As Single)
        ' Thickness is scaled by 1000 in the caller's variable, and the class index is turned into
        ' a class value passed back through cls.
        epSER = epSER * 1000
        cls = Clas(b.NuQual).ClasBou
        Call ATT_Métré_LstBou_add(libbou, b.nbre, b.diabou, cls, epSER)
    End Sub

    Private Sub A04_Métré_LstSec()
        Dim aire As Single
        Call ATT_Métré_LstSec_ini()
        ' The absolute value is taken so the gusset area does not depend on the vertex order of
        ' the polygon.
        aire = Math.Abs(AireSgnPoly2D(Att04.PGOU, Att04.PGOU_np))
        Call ATT_Métré_LstGou_add(aire, Att04.PGOU_numat, 0, Att04.PGOU_e, Att04.PGOU_lng, Att04.PGOU_h, 1)
    End Sub

    '##ModelEx "Mod04BL.mxd|cmd_GenSauve|BL4_Save"
    Public Sub BL04_Save(ByRef fx As String)
        ' Writes the joint file in the order the readers expect: general block, FIN, PRIM block,
        ' FIN, then one DIAG_ block per slot up to three.
        Dim i As Short
        Dim nulst As Short

        Dim b, calcul_demande As Boolean
        Dim nufic As Short
        Dim nudiag As Short

        ' Bar count is the primary member plus the diagonals and is set before ATT_Save_Deb is
        ' called.
        ATT_nbbar = Att04.nbre_diag + 1
        Call ATT_Save_Deb(fx, e_JType.AngleGusset, calcul_demande, nufic, b, False)

        ' calcul_demande, read after ATT_Save_Deb, controls whether diagonal count, primary data
        ' and efforts are written.
        If calcul_demande Then PrintLine(nufic, "  NBR_DIAG " & Att04.nbre_diag)

        Call PrintLstInt(nufic, "  OPT_CAL ", Att04.DeformationGenante, Att04.NbBouMini, _
                         CShort(Att04.PGOU_NoVerifPince), CShort(Att04.FiletageNoCis), _
                         Att04.PGOU_BlockShearing, Att04.L_BlockShearing)

        PrintLine(nufic, "  GOUSSET " & ChgComma(Att04.PGOU_e) & " " & _
                  NomMateriau(Att04.PGOU_numat))
        PrintLine(nufic, "  GOUSSET_AV " & ChgComma(Att04.PGOU_dx_avant))
        PrintLine(nufic, "  GOUSSET_AR " & ChgComma(Att04.PGOU_dx_arriere))
        PrintLine(nufic, "  GOUSSET_FORME " & Att04.PGOU_PostTrait & " " & Att04.PGOU_PostTrait_LstBord)
        Call WELD_Save(nufic, "SOUDURE", Att04.weld)

        ' Result lines (rates, error count and error block) are written only when b is False, the
        ' same condition used for the takeoff lists below.
        If Not b Then
            PrintLine(nufic, "")
            Call BL_Save_taux(nufic, Att04.Max_TxTrv)
            PrintLine(nufic, "   'NBERR " & Att04.nberr)
            PrintLine(nufic, "   'REGLE CM66")
            If Att04.nberr > 0 Then Call BL_SavBlkERR(nufic, Att04.nberr, Att04.lsterr)
        End If
        PrintLine(nufic, "FIN")
        PrintLine(nufic, "")

        PrintLine(nufic, "PRIM")
        Call BL04_SaveBou(nufic, "BOU1", Att04.memb1_bou_ini)
        Call BL04_SaveBou(nufic, "BOU2", Att04.memb2_bou_ini)

        If calcul_demande Then
            PrintLine(nufic, "  MAT " & NomMateriau(Att04.prim_numat))
            PrintLine(nufic, "  ANGLE " & ChgComma(Att04.prim_angle))
            Call SaveSec(nufic, "SECTION", Att04.prim_section)
            PrintLine(nufic, "  TOURNE " & CShort(Att04.PSEC_Tourne))
            ' Primary efforts are saved only for a chord.
            If BL04_TypePrim(True) = e04_prim_type.membrure Then
                Call Sauv__eff(nufic, effg)
            End If
        End If
        PrintLine(nufic, "FIN")

        For nudiag = 1 To Att04.nbre_diag
            PrintLine(nufic, "")
            PrintLine(nufic, "DIAG_" & nudiag)
            Call savDIAG_gosub(calcul_demande, nudiag, nufic)
            If calcul_demande Then
                ' Efforts are written for each case except RDM cases and zero values, so a missing
                ' EFF line reads back as zero.
                For nulst = 1 To nbcas
                    If Not nat(nulst) = e_CaseType.RDM _
                    And Not effd(nulst, nudiag) = 0 Then
                        PrintLine(nufic, "  EFF " & nulst & " " & _
                                  ChgComma(effd(nulst, nudiag)))
                    End If
                Next
            End If
            PrintLine(nufic, "FIN")
        Next
        ' Unused slots repeat the last real diagonal's data without efforts; with one diagonal,
        ' DIAG_2 and DIAG_3 both copy diagonal 1.
        nudiag = Att04.nbre_diag
        For i = Att04.nbre_diag + 1 To 3
            PrintLine(nufic, "DIAG_" & i)
            Call savDIAG_gosub(calcul_demande, nudiag, nufic)
            PrintLine(nufic, "FIN")
        Next

        ' Combination data follows the diagonal blocks only when calculation is requested.
        If calcul_demande Then
            Call CBU_PrintFile(nufic, True)
            Call CmbAuto_PrintFile(nufic)
        End If

        If Not b Then
            ' Each list is built just before its write, since the Ajbou and gusset helpers fill
            ' the shared lists that the SaveBLF calls output.
            Call A04_Métré_LstBou()
            Call ATT_Métré_LstBou_SaveBLF(nufic)
            Call A04_Métré_LstSec()
            Call ATT_Métré_LstSec_SaveBLF(nufic)
        End If

        ' The file is closed before the save message and before OnSaveBLF is given the file name.
        Call FileClose(nufic)
        Call affmsg(-17, fx, "")
        If calcul_demande Then
            Call OnSaveBLF(fx)
        End If
    End Sub
End Module
