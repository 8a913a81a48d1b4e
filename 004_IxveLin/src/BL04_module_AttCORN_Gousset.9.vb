' Handles the attachment of angles through a gusset plate (joint type AngleGusset). It writes
' display options to text files, and writes and reads back note settings. It collects errors into
' the shared Att04 record and checks the weld between the gusset and the primary member. The weld
' check first finds the gusset polygon edge that lies on L_bord_gousset. It then turns each load
' case's diagonal forces into force, shear and moment. calculCMB combines these, and the extreme
' combinations are passed to WLD_cal_gosub, which sizes or checks the throat and the gusset
' section. The check moves the global plntrv_* transverse frame and restores it before returning.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL04_module_AttCORN_Gousset

    ''' <summary>
    ''' Writes header REM lines, then the common options tagged "   BL4  ", then ELEV keyword lines.
    ''' Each numeric option goes through CShort, so it is written as a whole number; a True Boolean
    ''' is written as -1. OptAff_FileName is set to f before the file is closed.
    ''' </summary>
    Sub BL04_OPTGRA_save(ByRef f As String)
        Dim n04 As String
        Dim i As Short
        i = FreeFile()
        FileOpen(i, f, OpenMode.Output)
        PrintLine(i, "")
        PrintLine(i, "REM Options d'affichage ")
        PrintLine(i, "REM Attaches de cornières par gousset")
        PrintLine(i, "")
        n04 = "   BL" & CStr(4) & "  "
        OPTGRA_Save_Cmn(i, e_JType.AngleGusset, n04)

        PrintLine(i, "ELEV PGOU_INI " & CStr(CShort(A04_Elev_PGOU_ini)))

        PrintLine(i, "ELEV SBOU " & CStr(CShort(A04_Elev_SBOU_axe)) & " " & CStr(CShort(A04_Elev_SBOU_trou)))
        PrintLine(i, "ELEV SCOT " & CStr(CShort(A04_Elev_SBOU_cotX)) & " " & CStr(CShort(A04_Elev_SGOU_cotX)) & " " & CStr(CShort(A04_Elev_SBOU_cotY)) & " " & CStr(CShort(A04_Elev_SGOU_cotY)))

        PrintLine(i, "ELEV S.AXE_NE " & CStr(CShort(A04_ElevS_axeNE)))
        PrintLine(i, "ELEV S.AXE_TQ " & CStr(CShort(A04_ElevS_axeTq)))
        PrintLine(i, "ELEV GOU_BLOC " & CStr(CShort(A04_GOU_LinBloc)))
        ' Spaces in the text become underscores, so the text stays one token on a space-separated
        ' line.
        PrintLine(i, "ELEV TXTWLD " & Replace(A04_txt_PWLD, " ", "_"))

        ElevGOU_OPTGRA_Save(i, A04_ElevPGOU)

        OptAff_FileName = f
        FileClose(i)

    End Sub
    ''' <summary>
    ''' Reads a note file written by BL04_NoteSave one line at a time. Each line is split on spaces
    ''' into at most 30 tokens in S30, indexed from 1. The first token selects which settings the
    ''' numbers after it fill.
    ''' </summary>
    Sub BL04_NoteLoad(ByRef f As String)
        Dim n As Short
        Dim comm, s As String
        Dim nb As Short
        Dim j As Short
        Dim it As Short
        Dim Val(30) As Single
        Dim S30(30) As String
        Dim Val1 As Single

        j = FreeFile()
        FileOpen(j, f, OpenMode.Input)
        While Not EOF(j)
            s = LineInput(j)
            s = Trim(s)
            n = InStr(s, " ")
            If n Then
                comm = Trim(Mid(s, n))
            Else
                comm = ""
            End If
            DecompString(s, " ", 30, S30, nb, False)

            ' VB.Val turns a non-numeric token into 0. Entries above nb keep the numbers from
            ' earlier lines, because Val is not cleared between lines.
            For it = 1 To nb
                Val(it) = VB.Val(S30(it))
            Next

            ' Val1 is the first number after the keyword.
            Val1 = Val(2)

            Select Case S30(1)
                Case "DON_BOU"
                    ' Any nonzero value counts as True, so the -1 written by the save and a 1
                    ' typed by hand both load as True.
                    ED04_BouDon = (Val1 <> 0)
                Case "RES"
                    ' Example: "RES 2 1 0 -1 0" gives Recap=2 and Detail=1, skips the placeholder
                    ' 0 in slot 4, and gives Points=True and Weld=False.
                    ED04_Recap = CShort(Val1)
                    ED04_Detail = CShort(Val(3))
                    ED04_Points = CBool(Val(5))
                    ED04_Weld = CBool(Val(6))
                Case Else
                    ' Lines whose keyword matches neither prefix are ignored.
                    If wStrLeft(S30(1), "EDCMN_") Then
                        Note_Load_CMN(S30, Val)
                    ElseIf wStrLeft(S30(1), "ED.") Then
                        Note_Load_ATTOPT(S30, Val, e_JType.AngleGusset)
                    End If
            End Select
        End While
        FileClose(j)
    End Sub
    ''' <summary>
    ''' Writes the two keyword lines BL04_NoteLoad reads, then the ED.* attachment options. The page
    ''' layout is appended only when EdSavMisePage is set.
    ''' </summary>
    Sub BL04_NoteSave(ByRef f As String)
        Dim ff As Short

        ff = FreeFile()
        FileOpen(ff, f, OpenMode.Output)
        PrintLine(ff, "DON_BOU  " & CStr(CShort(ED04_BouDon)))
        ' The literal " 0 " fills slot 4, which the loader skips, so Points and Weld land in slots
        ' 5 and 6.
        PrintLine(ff, "RES     " & CStr(ED04_Recap) & " " & CStr(ED04_Detail) & " 0 " & CStr(CShort(ED04_Points)) & " " & CStr(CShort(ED04_Weld)))
        AttOptED_SaveNote(ff, e_JType.AngleGusset)
        If EdSavMisePage Then SaveMisePage(ff)

        FileClose(ff)
    End Sub

    ''' <summary>
    ''' Appends a located message to Att04's error list. Its capacity is set by lsterr, which the
    ''' constructor sizes to index 20.
    ''' </summary>
    Private Sub BL04_AjErr(ByRef lieu As String, ByVal msgerr As String)
        BL_AjErr(lieu, msgerr, Att04.nberr, Att04.lsterr)
    End Sub

    Sub BL04_Graph_LstErr()
        ' Sends Att04's errors to the display, using the error-count option of attachment type 4.
        BL_Graph_LstErr(Att04.nberr, Att04.lsterr, CMN_PTQ_ATT.OptAffAtt(4).Aff_NbErr)
    End Sub

    ''' <summary>
    ''' Runs the weld check. It finds the weld segment on the gusset edge, projects the diagonal
    ''' forces of every load case onto it, and keeps the extreme combinations. It then sizes or
    ''' checks the throat, flags a throat below 0.003, a ratio above 1 and clashes with diagonals,
    ''' and merges the ratios into Att04.Max_TxTrv.
    ''' </summary>
    Private Sub BL04_calcul_soudure()
        '---------------------------------------

        Dim cas As Short
        Dim Maxi(20) As t_MaxNfo, MaxNb As Short
        Dim MaxEff(20, 3) As Single
        Dim axeMP_S As Math2d.point2D
        Dim NewNuCmbT, NewNuCmbMaxT As CmbAuto_Module.t_NewNuCmb
        Dim NewNuCmbMinT As CmbAuto_Module.t_NewNuCmb
        Dim NewNuCmbM As CmbAuto_Module.t_NewNuCmb
        Dim NewNuCmbMinM As CmbAuto_Module.t_NewNuCmb
        Dim MaxTy, MaxNx, MinNx, MaxMz, MinMz As t_MaxNfo
        Dim ip, x, i As Short, j As Short, Nr As Short
        Dim n As Short
        Dim s_2 As Single
        Dim aP_e As Single
        Dim th As Single
        Dim SavP, SavdirP As Math2d.point2D
        Dim savdirmode As Short

        ' PlnTrv_2pt overwrites these globals, so they are saved here and restored at the end.
        SavP = plntrv_p
        th = plntrv_angle
        SavdirP = plntrv_dir
        savdirmode = CShort(plntrv_mode_dir)

        Dim trouve As Boolean
        'la soudure est parallèle à l'axe gousset
        Math2d.PlnTrv_2pt(L_bord_gousset.Deb, L_bord_gousset.fin)
        trouve = False
        For i = 1 To Att04.PGOU_np
            ' ip wraps the last vertex back to 1, so the polygon is treated as closed. With np=4
            ' the edges are 1-2, 2-3, 3-4 and 4-1.
            ip = CShort(IIf(i = Att04.PGOU_np, 1, i + 1))
            Dim aP As Math2d.point2D
            aP = Math2d.pt_xyg2trv(Att04.PGOU(i), True, True)
            Dim aP1 As Math2d.point2D
            aP1 = Math2d.pt_xyg2trv(Att04.PGOU(ip), True, True)
            ' An edge is taken when both ends lie within 0.0001 of the edge line and its length is
            ' nonzero. The first such edge wins.
            If System.Math.Abs(aP.y) < 0.0001 And System.Math.Abs(aP1.y) < 0.0001 Then
                'le segment de soudure est parallèle au bord gousset (et à l'axe)
                Att04.weld.p0 = Att04.PGOU(i)
                Att04.weld.p1 = Att04.PGOU(ip)
                Att04.weld.lng = Math2d.GetDistance(Att04.weld.p0, Att04.weld.p1)
                If Att04.weld.lng > 0 Then
                    trouve = True
                    Exit For
                End If
            End If
        Next 'i

        With Att04.weld
            ' A material number outside 1..NBMATER falls back to S235 before fy and the weld
            ' coefficient k are read from the tables.
            If .matnu < 1 Or .matnu > NBMATER Then
                .matnu = numat_S235
            End If
            .matfy = Materiau(.matnu).fy
            .matk = WLD_coef_k(.matnu)
        End With 'att04.WELD

        NewNuCmbMinM = Nothing
        MinMz = Nothing
        NewNuCmbM = Nothing
        MaxMz = Nothing
        NewNuCmbMinT = Nothing
        MinNx = Nothing
        NewNuCmbT = Nothing
        MaxNx = Nothing
        NewNuCmbMaxT = Nothing
        MaxTy = Nothing

        ' Case-indexed arrays stop at index 80, so CMN_CM.nbcas must not exceed 80. Locals start
        ' at zero, so the sums below begin empty.
        Dim eff0(80, 3) As Double, eff(80, 3) As Double
        Dim dfx(3), csc_v(3), ang(3) As Single
        Dim Msz(80), fty(80), cy_cz(80) As Single

        If trouve Then
            'soudures
            axeMP_S = Math2d.Pt_milieu(Att04.weld.p0, Att04.weld.p1)
            Att04.weld.lng = Math2d.GetDistance(Att04.weld.p0, Att04.weld.p1)
            ' The origin moves to the weld midpoint, so dfx becomes each diagonal's lever arm
            ' along the weld measured from that midpoint.
            Math2d.PlnTrv_2pt(axeMP_S, L_bord_gousset.fin)

            For j = 1 To Att04.nbre_diag
                dfx(j) = Math2d.pt_xyg2trv(Att04.diag(j).ANE_axe.Deb, True, True).x
                ' The two outputs serve as projection factors. Force times ang feeds effect column
                ' 2; force times csc_v feeds column 1 and, with dfx, the moment.
                Math2d.Angle_2line(L_bord_gousset, LD_axe(j), ang(j), csc_v(j))
                ang(j) = -ang(j) 'l'angle de pl.x=aps.x; vers gousset)
                csc_v(j) = -csc_v(j)
            Next j

            For cas = 1 To CMN_CM.nbcas
                For j = 1 To Att04.nbre_diag
                    Dim w As Single = effd(cas, j)
                    cy_cz(cas) += w * ang(j)
                    fty(cas) += w * csc_v(j)
                    ' Example with two diagonals: w=10 and -5, csc_v=0.6 for both, dfx=0.1 and
                    ' -0.1. This gives fty=3 and Msz=0.6+0.3=0.9.
                    Msz(cas) += w * csc_v(j) * dfx(j)
                Next j
            Next cas

            MaxTy.nom = "MaxAbsWTy"
            MaxNx.nom = "MaxWNx"
            MinNx.nom = "MinWNx"
            MaxMz.nom = "MaxWMz"
            MinMz.nom = "MinWMz"
            ' Slot n=4 of record Nr=1 in ATT_info stores the per-case weld effects.
            n = 4
            Nr = 1
            For cas = 1 To CMN_CM.nbcas
                ' Column 1 is later read as normal force, column 2 as shear and column 3 as moment
                ' (see WLD_cal_gosub).
                eff(cas, 1) = fty(cas)
                eff(cas, 2) = cy_cz(cas)
                eff(cas, 3) = Msz(cas)
                For x = 1 To 3
                    ATT_info(Nr).eff(n, cas, x) = eff(cas, x)
                Next x
            Next cas

            ' eff0 rows read below pair with the names set above. Row 3 column 2 is the largest
            ' absolute shear; rows 1 and 2 of column 1 are min and max force; rows 5 and 4 of
            ' column 3 are min and max moment.
            calculCMB(eff, eff0, NewNuCmbT, NewNuCmbMinT, NewNuCmbMaxT, _
                        NewNuCmbM, NewNuCmbMinM)

            Max_MaxGRP(MaxTy, eff0(3, 2), NewNuCmbMaxT, Nr, n)
            Max_MinGRP(MinNx, eff0(1, 1), NewNuCmbMinT, Nr, n)
            Max_MaxGRP(MaxNx, eff0(2, 1), NewNuCmbT, Nr, n)

            Max_MinGRP(MinMz, eff0(5, 3), NewNuCmbMinM, Nr, n)
            Max_MaxGRP(MaxMz, eff0(4, 3), NewNuCmbM, Nr, n)

            MaxNb = 0
            ' Only nonzero extremes are stacked; shear is tested against exact zero and the others
            ' against 1e-5. Max_CalculEff then builds one three-component row of MaxEff per
            ' stacked combination.
            If Not MaxTy.v = 0 Then Max_Empile_nuCmb(MaxNb, Maxi, MaxTy)
            If System.Math.Abs(MinNx.v) > 0.00001 Then Max_Empile_nuCmb(MaxNb, Maxi, MinNx)
            If System.Math.Abs(MaxNx.v) > 0.00001 Then Max_Empile_nuCmb(MaxNb, Maxi, MaxNx)
            If System.Math.Abs(MinMz.v) > 0.00001 Then Max_Empile_nuCmb(MaxNb, Maxi, MinMz)
            If System.Math.Abs(MaxMz.v) > 0.00001 Then Max_Empile_nuCmb(MaxNb, Maxi, MaxMz)

            Max_CalculEff(MaxNb, Maxi, MaxEff, 3)

            ' If a_ini is 0, the throat grows from 0.003 in steps of 0.001 until the ratio drops
            ' below 1 or the throat reaches 0.1. A negative a_ini is a factor on gusset thickness:
            ' -0.5 with e=0.01 gives 0.005. A positive a_ini is used as given.
            aP_e = Att04.weld.a_ini
            If aP_e = 0 Then
                Att04.weld.a_cal = 0.003
                Do
                    WLD_cal_gosub(MaxNb, MaxEff, Maxi)
                    If Att04.weld.txtrv < 1 Or Att04.weld.a_cal >= 0.1 Then Exit Do
                    Att04.weld.a_cal += 0.001
                Loop
            ElseIf aP_e < 0 Then
                Att04.weld.a_cal = -Att04.weld.a_ini * Att04.PGOU_e
                WLD_cal_gosub(MaxNb, MaxEff, Maxi)
            ElseIf aP_e > 0 Then
                Att04.weld.a_cal = Att04.weld.a_ini
                WLD_cal_gosub(MaxNb, MaxEff, Maxi)
            End If
            If Att04.weld.a_cal < 0.003 Then
                BL04_AjErr("#-757#", "épaisseur (a=" & FormatDIM(Att04.weld.a_cal) & ") < mini=" & FormatDIM(0.003))
            End If
            If Att04.weld.txtrv > 1 Then
                BL04_AjErr("#-757#", "taux de travail>1")
            End If

            'vérif collision avec les barres

            s_2 = Att04.weld.a_cal * Math.Sqrt(2)
            For j = 1 To Att04.nbre_diag
                If Att04.diag(j).jeu_prim < s_2 Then
                    'pb collision soudure-barre
                    BL04_AjErr("#-757#", "collision avec secondaire " & CStr(j))
                End If
            Next j
        Else
            BL04_AjErr("#-757#''soudures", "points non trouvés")
        End If

        ' The gusset ratio is raised to the gusset-section ratio found by the last WLD_cal_gosub
        ' call.
        Att04.PGOU_txtrv = Math2d.MAXI(Att04.PGOU_txtrv, Att04.PGOU_txWPOT)
        If Att04.PGOU_txWPOT > 1 Then
            BL04_AjErr("Gousset" _
                    , "taux de travail sur principal>1")
        End If
        ' The -939393 fillers occupy unused argument slots and can never be the maximum.
        Att04.Max_TxTrv = Math2d.maxis(Att04.Max_TxTrv, Att04.weld.txtrv, Att04.PGOU_txtrv, -939393, -939393, -939393, -939393)

        ' Restoring the frame leaves callers with the transverse plane they had before.
        plntrv_p = SavP
        plntrv_angle = th
        plntrv_dir = SavdirP
        plntrv_mode_dir = CType(savdirmode, Math2d.e_plntrv_mode_dir)
    End Sub

    ''' <summary>
    ''' Resets both ratios, then for each stacked combination computes a weld stress from the
    ''' current a_cal and a stress over the gusset section. It keeps the worst of each. Because of
    ''' the reset, each trial throat in the search loop is judged on its own.
    ''' </summary>
    Private Sub WLD_cal_gosub(ByRef MaxNb As Short, ByRef MaxEff(,) As Single, ByRef MaxNfo() As t_MaxNfo)
        Dim i As Short
        Dim section As Single, Iz As Single
        Dim EffT, EffM, EffN As Single
        Dim Trac As Single, Tras As Single
        Dim Flex As Single, Flex_V As Single
        Dim sigM_V As Single, VM As Single
        Dim e As Single
        Dim r As Single
        Dim t As Single

        e = Att04.PGOU_e
        ' The 0.0001 floor keeps section and Iz from being zero when no thickness is set.
        If e <= 0 Then e = 0.0001

        Att04.PGOU_txWPOT = 0
        Att04.weld.txtrv = 0

        With Att04.weld
            .alpha = WLD_coef_alpha(.a_cal, "", "")
        End With 'att04.WELD

        section = Att04.weld.lng * e
        ' lng²·e/6 is the elastic section modulus of a lng by e rectangle, so EffM/Iz below is a
        ' bending stress.
        Iz = Att04.weld.lng ^ 2 * e / 6

        For i = 1 To MaxNb
            EffN = MaxEff(i, 1)
            EffM = MaxEff(i, 3)
            EffT = MaxEff(i, 2)

            ' Example: T=10000, a_cal=0.005, lng=0.2 give 10000/0.005/0.2/2 = 5,000,000.
            Trac = EffT / Att04.weld.a_cal / Att04.weld.lng / 2
            Tras = EffN / Att04.weld.lng

            ' Force per length from the moment is 6M/lng². With N=2000, M=100 and lng=0.2,
            ' Tras=10000 and t=15000, so the edge values are 25000 and -5000.
            t = 6 * EffM / Att04.weld.lng ^ 2
            Flex = MaxiAbs(Tras + t, Tras - t)
            'supposed mesure flexion relevant is : z
            Flex_V = Flex / 2 * (Math.Sqrt(2) / 2) / (Att04.weld.a_cal * Att04.weld.alpha)

            sigM_V = Flex_V 'supposed the plan yOz is parallel to the relevant weld plan

            VM = VonMises(Flex_V, Trac, sigM_V)

            r = VM / Att04.weld.matfy
            ' Only a strictly larger ratio replaces the stored one, so ties keep the earlier
            ' combination together with its index, number and efforts.
            If r > Att04.weld.txtrv Then
                Att04.weld.numax = i
                Att04.weld.nucmb = MaxNfo(i).nucmb
                Att04.weld.effN = EffN
                Att04.weld.effT = EffT
                Att04.weld.effM = EffM
                Att04.weld.txtrv = r
            End If
            '
            'on vérifie la 'largeur de gorge du poteau
            Trac = EffT / section
            Tras = EffN / section
            t = EffM / Iz
            Flex = Math2d.MaxiAbs(Tras + t, Tras - t)
            VM = VonMises(Flex, Trac, 0)
            r = VM / Att04.PGOU_mat_fy

            If r > Att04.PGOU_txWPOT Then
                Att04.PGOU_txWPOT = r
            End If
        Next

    End Sub

    ''' <summary>
    ''' Upper-cases the code. Codes starting with WELD_ are resolved from Att04.weld; any other code
    ''' returns "".
    ''' </summary>
    Function BL04_TplCodes(ByRef cc As String) As String
        Dim r As String = ""
        Dim cc1 As String = UCase(cc)

        If wStrLeft(cc1, "WELD_") Then
            r = TplCodes_Weld(cc1, Att04.weld)
        End If
        BL04_TplCodes = r
    End Function

    ''' <summary>
    ''' Holds the full state of one gusset attachment. The constructor's argument is unused, because
    ''' a Visual Basic structure cannot declare a parameterless constructor; it sizes each array to
    ''' its VBFixedArray bound.
    ''' </summary>
    Public Structure t_ATT04
        Sub New(ByVal dummy As Int32)
            ReDim diag(3)
            ReDim PGOU_INI(20)
            ReDim PGOU(20)
            ReDim PGOU_dir(20)
            ReDim bou(50)
            ReDim lsterr(20)
        End Sub
        ''' <summary>
        ''' Copies val field by field. The six arrays are reallocated to val's bounds and filled
        ''' element by element, so this record ends up with its own arrays instead of references to
        ''' val's.
        ''' </summary>
        Public Sub setFrom(val As t_ATT04)
            nbre_diag = val.nbre_diag
            DeformationGenante = val.DeformationGenante
            NbBouMini = val.NbBouMini
            FiletageNoCis = val.FiletageNoCis
            prim_section = val.prim_section
            PSEC_Tourne = val.PSEC_Tourne
            prim_numat = val.prim_numat
            prim_angle = val.prim_angle
            memb1_MaxEff = val.memb1_MaxEff
            memb2_MaxEff = val.memb2_MaxEff
            memb1_bou_ini = val.memb1_bou_ini
            memb1_bou_cal = val.memb1_bou_cal
            memb1_bou_res = val.memb1_bou_res
            memb2_bou_ini = val.memb2_bou_ini
            memb2_bou_cal = val.memb2_bou_cal
            memb2_bou_res = val.memb2_bou_res
            memb_LineTq = val.memb_LineTq
            Max_TxTrv = val.Max_TxTrv
            memb_txtrv_max = val.memb_txtrv_max
            MEMB_PbPince = val.MEMB_PbPince
            PGOU_INI_np = val.PGOU_INI_np
            PGOU_np = val.PGOU_np
            PGOU_e = val.PGOU_e
            PGOU_lng = val.PGOU_lng
            PGOU_h = val.PGOU_h
            PGOU_numat = val.PGOU_numat
            PGOU_mat_fy = val.PGOU_mat_fy
            PGOU_NoVerifPince = val.PGOU_NoVerifPince
            PGOU_BlockShearing = val.PGOU_BlockShearing
            PGOU_PbPince = val.PGOU_PbPince
            PGOU_dx_avant = val.PGOU_dx_avant
            PGOU_dx_arriere = val.PGOU_dx_arriere
            PGOU_PostTrait = val.PGOU_PostTrait
            PGOU_PostTrait_LstBord = val.PGOU_PostTrait_LstBord
            PGOU_txtrv = val.PGOU_txtrv
            PGOU_txPDIA = val.PGOU_txPDIA
            PGOU_txWPOT = val.PGOU_txWPOT
            nbou = val.nbou
            weld = val.weld
            nberr = val.nberr
            L_BlockShearing = val.L_BlockShearing
            ' UBound needs every array in val to be allocated, as New(dummy) or a previous setFrom
            ' leaves it.
            ReDim diag(UBound(val.diag))
            ReDim PGOU_INI(UBound(val.PGOU_INI))
            ReDim PGOU(UBound(val.PGOU))
            ReDim PGOU_dir(UBound(val.PGOU_dir))

            ReDim bou(UBound(val.bou))
            ReDim lsterr(UBound(val.lsterr))

            For t As Integer = 0 To UBound(val.diag)
                diag(t) = val.diag(t)
            Next
            For t As Integer = 0 To UBound(val.PGOU_INI)
                PGOU_INI(t) = val.PGOU_INI(t)
            Next
            For t As Integer = 0 To UBound(val.PGOU)
                PGOU(t) = val.PGOU(t)
            Next
            For t As Integer = 0 To UBound(val.PGOU_dir)
                PGOU_dir(t) = val.PGOU_dir(t)
            Next
            For t As Integer = 0 To UBound(val.bou)
                bou(t) = val.bou(t)
            Next
            For t As Integer = 0 To UBound(val.lsterr)
                lsterr(t) = val.lsterr(t)
            Next
        End Sub
        ''' <summary>
        ''' Number of diag entries in use, counted from 1. The weld check indexes dfx(3), so it
        ''' cannot exceed 3.
        ''' </summary>
        Dim nbre_diag As Short
        Dim DeformationGenante As Short
        Dim NbBouMini As Short
        Dim FiletageNoCis As Boolean 'false=>vis hors du plan ; true=>filetage hors cis
        Dim prim_section As METAL.t_section       'il y a un poteau
        Dim PSEC_Tourne As Boolean  'false=la plus grande inertie de pot appartient au plan du portique ; true:l'autre axe est dans le plan
        Dim prim_numat As Short 'n° de matériau du profilé de base
        Dim prim_angle As Single 'angle principal de la section du primaire
        Dim memb1_MaxEff As t_BL4_MaxEff '800915
        Dim memb2_MaxEff As t_BL4_MaxEff '800915
        <VBFixedArray(3)> Dim diag() As t_BL4_diag
        Dim memb1_bou_ini As t_bl4_bou
        Dim memb1_bou_cal As t_bl4_bou
        Dim memb1_bou_res As t_bl4_bou_res
        Dim memb2_bou_ini As t_bl4_bou
        Dim memb2_bou_cal As t_bl4_bou
        Dim memb2_bou_res As t_bl4_bou_res
        Dim memb_LineTq As Math2d.t_line2d
        Dim Max_TxTrv As Single
        Dim memb_txtrv_max As Single
        Dim MEMB_PbPince As Boolean
        Dim PGOU_INI_np As Short
        <VBFixedArray(20)> Dim PGOU_INI() As Math2d.point2D
        Dim PGOU_np As Short
        ''' <summary>
        ''' Gusset polygon vertices 1..PGOU_np, scanned as a closed loop for the weld edge.
        ''' </summary>
        <VBFixedArray(20)> Dim PGOU() As Math2d.point2D
        <VBFixedArray(20)> Dim PGOU_dir() As Math2d.point2D
        ''' <summary>
        ''' Used as the plate thickness in the gusset section and to scale a negative weld throat
        ''' setting.
        ''' </summary>
        Dim PGOU_e As Single
        Dim PGOU_lng As Single
        Dim PGOU_h As Single
        Dim PGOU_numat As Short
        Dim PGOU_mat_fy As Single
        Dim PGOU_NoVerifPince As Boolean
        Dim PGOU_BlockShearing As Short 'false= pas de bloc, True= ligne de bloc centrée
        Dim L_BlockShearing As Short
        Dim PGOU_PbPince As Boolean
        Dim PGOU_dx_avant As Single
        Dim PGOU_dx_arriere As Single
        Dim PGOU_PostTrait As Byte
        Dim PGOU_PostTrait_LstBord As Short
        Dim PGOU_txtrv As Single
        Dim PGOU_txPDIA As Single
        ''' <summary>
        ''' Largest gusset-section ratio from the last WLD_cal_gosub call.
        ''' </summary>
        Dim PGOU_txWPOT As Single
        Dim nbou As Short
        <VBFixedArray(50)> Dim bou() As t_BOUgou
        Dim weld As BL_Soudures.t_weld
        ''' <summary>
        ''' Count of messages stored in lsterr by BL04_AjErr.
        ''' </summary>
        Dim nberr As Short
        <VBFixedArray(20)> Dim lsterr() As String
    End Structure

    ''' <summary>
    ''' The three positions carry the values +1, -1 and 0.
    ''' </summary>
    Public Enum e_pos_l
        devant = +1
        derriere = -1
        both = 0
    End Enum
    Public Enum e04_prim_type
        poteau
        membrure
    End Enum
    Public Enum e_trusq
        auto
        valeur
        rapport
        mini
        maxi
    End Enum
    ''' <summary>
    ''' Data for one diagonal. The weld check uses jeu_prim as the clearance tested against the weld
    ''' leg, and the start of ANE_axe as the point whose lever arm is taken along the weld.
    ''' </summary>
    Public Structure t_BL4_diag
        Dim section As METAL.t_section
        Dim angle As Single
        Dim jeu_prim As Single
        Dim POsition As e_pos_l
        Dim TourneSec As Boolean 'si le profilé est tourné (si la poutre est plus forte horizontalement = est vue par sont axe y)
        Dim dx_deb As Single
        Dim bou_ini As t_bl4_bou
        Dim bou_cal As t_bl4_bou
        Dim bou_res As t_bl4_bou_res
        Dim BAR_Amorce As Single
        Dim LNG_epure As Single
        Dim CopieDiag1 As Boolean   '150202
        Dim PGOU_Débord As Single
        Dim numat As Short
        Dim pb_pince As Boolean
        Dim MaxEff As t_BL4_MaxEff
        Dim ANE_y As Single
        Dim ANE_axe As Math2d.t_line2d
        Dim TQ_y As Single
        Dim TQ_axe As Math2d.t_line2d
        'BLOC MEMB
        Dim C_Bloc As EC3_Module.tEC3_VerifBloc
        Dim PBOU1 As Math2d.point2D
        Dim BlocTrouve As Boolean
        Dim Line1 As t_GussetFailureLine
        Dim Line2 As t_GussetFailureLine
        Dim BlocSigV As Single
        Dim BlocTxTrv As Single
    End Structure
    ''' <summary>
    ''' Largest and smallest Fx, each paired with the combination that produced it.
    ''' </summary>
    Public Structure t_BL4_MaxEff
        Dim CmbMaxFx As CmbAuto_Module.t_NewNuCmb
        Dim MaxFx As Single
        Dim CmbMinFx As CmbAuto_Module.t_NewNuCmb
        Dim MinFx As Single
    End Structure

End Module
