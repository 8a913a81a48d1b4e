' Handles mouse picking, keyboard shortcuts and batch commands for the BL_UTI2 form, and reads
' saved user settings back into shared module state. FindNearlyMember turns a picked point into an
' object type and number, stored in S1_OBJtyp and S1_OBJnum. Activation replays commands from an
' open batch file. The key handlers toggle display flags and redraw through redess. The BLUTI_Load
' routines each read nlin lines from file 27 through UTILectLig, branch on the keyword in xac(1),
' and copy the line's numeric fields xad, xai or xas into the attachment data modules.
#Region "Imports"

Imports IxveLin.Calcul_Attaches_Planchers
Imports IxveLin.CMN_PTQ_ATT
Imports vb2002 = Microsoft.VisualBasic.Compatibility

#End Region

Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

#Region "Déclaration des Variables de module"
    'Variables de Sauvegarde de l'objet Utilisateur Modifié

    'Nombre de ligne d'un groupe

#End Region

#Region "Déclaration des Sub et Fonctions de Module"


#Region "Gestion de la souris PPOLY..."
    ''' <summary>
    ''' Sets S1_OBJtyp and S1_OBJnum to the first object found under (X, Y). Attachment symbols are
    ''' tested first, then nodes, then bars. The first match ends the search, so an attachment drawn
    ''' over a node wins.
    ''' </summary>
    Private Sub FindNearlyMember(ByRef X As Single, ByRef Y As Single)
        Dim ok, ok_noe, ok_bar As Boolean
        Dim j, j1, j2, l As Short
        Dim d12, d01, d02 As Single
        Dim poc As Math2d.point2D
        Dim ptq(10) As Math2d.point2D
        Dim ns As Short
        Dim hauteur As Single
        Dim param As Short
        Dim SRest As Math2d.point2D
        Dim surf_maille As Math2d.point2D

        poc = Math2d.xy2p(X, Y)

        ok = True
        ' Only a hundreds digit of 0 turns on node and bar picking; for example, S1mode 150 gives
        ' 1. Modes 1 to 3 and any other value leave only attachment symbols pickable.
        Select Case S1mode \ 100
            Case 0
                ok_noe = True : ok_bar = True
            Case 1
            Case 2
            Case 3
        End Select

        If (ok) Then
            For j = 1 To NbPtqAtt
                ' Masked attachments are skipped. param and hauteur are reset before each
                ' Att_Symbol call, so values from the previous attachment are not passed on.
                If Not (PtqAtt(j).msk) Then
                    param = 0
                    hauteur = 0.0!
                    ' Att_Symbol fills ptq with ns outline points when it returns True; ptq holds
                    ' indices 0 to 10.
                    If (Att_Symbol(j, ns, ptq, SRest, surf_maille, param, hauteur)) Then
                        ' Any result other than ext_Poly counts as a hit, so a point on the
                        ' outline (tolerance 0.001) selects the attachment as well as a point
                        ' inside it.
                        If (Math2d.PtSurPoly2D(poc, ptq, ns, 0.001!, 0) <> Math2d.e_PosSurPoly2d.ext_Poly) Then
                            S1_OBJtyp = TypObjetUTI.ATP : S1_OBJnum = j
                            Exit Sub
                        End If
                    End If
                End If
            Next
        End If

        If (ok_noe) Then
            For j = 1 To BL_Liaison_UTI.UTI2_nn
                ' Plain Euclidean distance; the lowest-numbered node closer than 0.3 is chosen.
                d01 = Math.Sqrt((X - xzz(j)) ^ 2 + (Y - yzz(j)) ^ 2)
                If (d01 < 0.3) Then
                    S1_OBJtyp = TypObjetUTI.NOE : S1_OBJnum = j
                    Exit Sub
                End If
            Next
        End If
        If (ok_bar) Then
            For l = 1 To BL01_module.Nb
                j1 = jzz(l, 1) : j2 = jzz(l, 2)
                ' Bars with an unset end node (index 0) are skipped, so xzz and yzz are never read
                ' at index 0 here.
                If (j1 > 0 And j2 > 0) Then
                    d12 = Math.Sqrt((xzz(j2) - xzz(j1)) ^ 2 + (yzz(j2) - yzz(j1)) ^ 2)
                    d01 = Math.Sqrt((X - xzz(j1)) ^ 2 + (Y - yzz(j1)) ^ 2)
                    d02 = Math.Sqrt((xzz(j2) - X) ^ 2 + (yzz(j2) - Y) ^ 2)
                    ' The point is on the bar when going through it is barely longer than the bar
                    ' itself; the accepted zone is an ellipse with the bar ends as foci. Example:
                    ' bar (0,0)-(4,0), point (2,0.5): d01 = d02 ≈ 2.062, sum ≈ 4.123, excess ≈
                    ' 0.123 < 0.3, so it is picked.
                    If (Math.Abs(d12 - (d01 + d02)) < 0.3) Then
                        S1_OBJtyp = TypObjetUTI.BAR : S1_OBJnum = l
                        Exit Sub
                    End If
                End If
            Next
        End If

        ' Nothing was hit, so the selection is cleared to NUL with number 0.
        S1_OBJtyp = TypObjetUTI.NUL : S1_OBJnum = 0

    End Sub

    Private Sub BL_UTI2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        Dim kma0 As String = ""
        ' A positive nuficbatch means a batch file is open; each line read is one command, and it
        ' is logged before it runs.
        If nuficbatch > 0 Then
            While Not EOF(nuficbatch)
                Input(nuficbatch, kma0)
                his("BL_UTI...BATCH:" & kma0, False, False)
                Select Case kma0
                    Case "SELEC"
                    ' Nued is closed before editing or printing so EDITION and Imprime work on the
                    ' finished output.
                    Case "EDIT.NDC"
                        FileClose(Nued)
                        EDITION.ShowDialog()
                    Case "IMPR.NDC"
                        FileClose(Nued)
                        Imprime()
                    Case Else : xcmd(kma0)
                End Select
                ' A command may have closed the batch and set nuficbatch to 0; leaving here avoids
                ' reading from or closing file number 0.
                If nuficbatch = 0 Then Exit Sub
            End While
            ' The file is closed only after all commands are read, so the batch runs once.
            CloseF(nuficbatch)
        End If

    End Sub

    Private Sub BL_UTI2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits: 1 is Shift, 2 is Ctrl, 4 is
        ' Alt, and combinations add up. For example, Ctrl+Shift gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Ctrl alone reaches the Ctrl shortcuts; every other modifier state, including none,
        ' Shift or Alt, falls into Case Else. So Shift+N also toggles node numbers.
        Select Case Shift
            Case 2 'Ctrl
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.P
                        bascule_PERSPECTIVE()
                        KeyCode = 0
                    Case System.Windows.Forms.Keys.J
                        ATT_DisplayAll()
                        KeyCode = 0
                        redess()
                    Case Else
                End Select
            Case Else
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F5 : redess()
                    Case System.Windows.Forms.Keys.Escape
                        ' Escape first cancels a pending selection mode; only in normal mode does
                        ' it quit.
                        If S1mode <> e_S1mode.snormal Then
                            S1_Annuler()
                        Else
                            xcmd("QUITTER")
                        End If
                    ' Each letter flips one display flag in BL_Liaison_UTI and redraws at once, so
                    ' pressing the key again restores the previous view.
                    Case System.Windows.Forms.Keys.N : BL_Liaison_UTI.UTI_AffNumNoe = Not BL_Liaison_UTI.UTI_AffNumNoe : redess()
                    Case System.Windows.Forms.Keys.A : BL_Liaison_UTI.UTI_AffNumApp = Not BL_Liaison_UTI.UTI_AffNumApp : redess()
                    Case System.Windows.Forms.Keys.B : BL_Liaison_UTI.UTI_AffNumBar = Not BL_Liaison_UTI.UTI_AffNumBar : redess()
                    Case System.Windows.Forms.Keys.G : BL_Liaison_UTI.UTI_AffNumGro = Not BL_Liaison_UTI.UTI_AffNumGro : redess()
                    Case System.Windows.Forms.Keys.P : BL_Liaison_UTI.UTI_AffNomPrf = Not BL_Liaison_UTI.UTI_AffNomPrf : redess()
                    Case System.Windows.Forms.Keys.F : BL_Liaison_UTI.UTI_Disp_FictiveBeams = Not BL_Liaison_UTI.UTI_Disp_FictiveBeams : redess()
                    Case Else
                End Select

        End Select
    End Sub

    Private Sub BL_UTI2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case Chr(KeyAscii)
            Case "J", "j"
                ' Runs only when at least one attachment exists.
                If NbPtqAtt > 0 Then
                    Att_KeyPress_J()
                    redess()
                End If
            Case Else
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        ' KeyAscii is not changed above, so the key is marked handled only if the character was
        ' already Chr(0).
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Sub BLUTI_Load03()
        Dim j, m As Short
        ' One settings line is read per pass. Keywords not listed are ignored, so unknown lines
        ' are skipped.
        For j = 1 To nlin
            UTILectLig(27)
            Select Case UCase(xac(1))
                Case "TXTRV/OBJ"
                    BL03_module_ArtPou_corn.At3_res.txtrv_P = xad(1)
                    BL03_module_ArtPou_corn.At3_res.txtrv_S = xad(2)
                    BL03_module_ArtPou_corn.At3_res.txtrv_C = xad(3)
                Case "CAL1"
                    With BL03_module_ArtPou_corn.At3_don
                        .C_numat = NuMaterio(xac(2), True, -2147484)
                        ' Flags are stored as numbers: any nonzero value reads as True.
                        .DeformationGenante = (xad(1) <> 0)
                        .C_dz_sup = xad(2)
                        .C_lng = xad(3)
                        .C_lng_ini = xad(4)
                        .face_prof_porteur = xad(5)
                        .C_pb_colli = (xad(6) <> 0)
                        .c_pos = xad(7)
                    End With
                Case "CAL2"
                    With BL03_module_ArtPou_corn.At3_don
                        ' The comparison is True for any non-empty name, and an empty name gives
                        ' 0. IIf evaluates both branches, so REV_Name2nu is still called with an
                        ' empty name, and its result is then dropped.
                        .nurev = IIf(xac(2) > "", REV_Name2nu(xac(2), True), 0)
                        .C_Dz = xad(1)
                        .C_PosZ = xad(2)
                        .c_typ = xad(3)
                        .cal = (xad(4) <> 0)
                        .Classe_bou = xad(5)
                        .DoubleSolive = (xad(6) <> 0)
                        .dz = xad(7)
                    End With
                Case "CAL3"
                    With BL03_module_ArtPou_corn.At3_don
                        .GdAile_Porteur = (xad(1) <> 0)
                        .jeu = xad(2)
                        .nberr = xad(3)
                        .P_pb_colli = (xad(4) <> 0)
                        .pb_colli = (xad(5) <> 0)
                        .pb_pince = (xad(6) <> 0)
                    End With
                Case "CAL4"
                    With BL03_module_ArtPou_corn.At3_don
                        .S_pb_colli = (xad(1) <> 0)
                        .FiletageNoCis = (xad(2) <> 0)
                        .sigmared_bou = xad(3)
                        .txtrv_bou_prm = xad(4)
                        .txtrv_bou_sec = xad(5)
                        .ProfilesCollisionTolerance = xad(6)
                    End With

                Case "CSEC_PRF" : BL_Liaison_UTI.BLUTI_LoadSEC_Prf(BL03_module_ArtPou_corn.At3_don.C_Sec)
                Case "CSEC_DIM" : BL_Liaison_UTI.BLUTI_LoadSEC_Dim(BL03_module_ArtPou_corn.At3_don.C_Sec)
                Case "CSEC_CAR1" : BL_Liaison_UTI.BLUTI_LoadSEC_car1(BL03_module_ArtPou_corn.At3_don.C_Sec)
                Case "CSEC_CAR2" : BL_Liaison_UTI.BLUTI_LoadSEC_car2(BL03_module_ArtPou_corn.At3_don.C_Sec)

                ' The same three readers fill the primary (P_BOU) and secondary (S_bou) bolt sets;
                ' each keyword line supplies one group of fields.
                Case "PBOU1" : BLUTI_Load03_bou1(BL03_module_ArtPou_corn.At3_don.P_BOU)
                Case "PBOU2" : BLUTI_Load03_bou2(BL03_module_ArtPou_corn.At3_don.P_BOU)
                Case "PBOU3" : BLUTI_Load03_bou3(BL03_module_ArtPou_corn.At3_don.P_BOU)

                Case "SBOU1" : BLUTI_Load03_bou1(BL03_module_ArtPou_corn.At3_don.S_bou)
                Case "SBOU2" : BLUTI_Load03_bou2(BL03_module_ArtPou_corn.At3_don.S_bou)
                Case "SBOU3" : BLUTI_Load03_bou3(BL03_module_ArtPou_corn.At3_don.S_bou)

                ' Each notch keyword has an _INI twin that fills the matching initial-value
                ' structure with the same field layout.
                Case "GRUG.INF1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_inf)
                Case "GRUG.INF_INI1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_inf_ini)

                Case "GRUG.SUP1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_sup)
                Case "GRUG.SUP_INI1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_sup_ini)

                Case "GRUG.LAT1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_lat)
                Case "GRUG.LAT_INI1" : BLUTI_Load03_gru(BL03_module_ArtPou_corn.At3_don.grug_lat_ini)

                ' The three MSG lines fill consecutive slots of numsg: MSG1 gives 1 to 7, MSG2
                ' gives 8 to 14, MSG3 gives 15 to 20. For example, MSG2 with m = 1 writes
                ' numsg(8).
                Case "MSG1"
                    For m = 1 To 7
                        BL03_module_ArtPou_corn.At3_don.numsg(m) = xai(m)
                    Next m
                Case "MSG2"
                    For m = 1 To 7
                        BL03_module_ArtPou_corn.At3_don.numsg(7 + m) = xai(m)
                    Next m
                Case "MSG3"
                    For m = 1 To 6
                        BL03_module_ArtPou_corn.At3_don.numsg(14 + m) = xai(m)
                    Next m

            End Select
        Next j
        ' File 27 is closed here, after all nlin lines have been read.
        FileClose(27)
    End Sub

    Sub BLUTI_Load02_Aff()
        Dim j As Short
        Dim Ch As String
        For j = 1 To nlin
            UTILectLig(27)
            Ch = UCase(xac(1))
            ' Keys starting with GEN. go to the shared display-options loader with the
            ' Base_Isection joint type; other keys are matched below.
            If wStrLeft(Ch, "GEN.") Then
                BL_Liaison_UTI.OptAffAtt_LoadUTI(COMMUN.e_JType.Base_Isection, Ch)
            Else
                Select Case Ch
                    Case "MISEPAGE"
                        BL02_module_PIEDS.BL2_VueElev = xai(1) 'Vue élévation
                        BL02_module_PIEDS.BL2_VueCote = xai(2)
                        BL02_module_PIEDS.BL2_VueDessus = xai(3)
                        DxEntreVue = xas(4) 'écart entre les dessin de vue d'attache en dessus ou côté...
                        DyEntreVue = xas(5)
                        BL02_module_PIEDS.BL2_CotPot = xai(6)

                    Case "ELEV"
                        ' xai(1) of the ELEV line is not read; the flags come from fields 2 to 6.
                        BL02_module_PIEDS.BL2_Elev_AffCot_Niveau = xai(2)
                        BL02_module_PIEDS.BL2_Elev_AffCot_LongBeche = xai(3)
                        BL02_module_PIEDS.BL2_Elev_AffCot_BarAncr = xai(4)
                        BL02_module_PIEDS.BL2_Elev_AffPlaquettes = xai(5)
                        BL02_module_PIEDS.BL2_AffTige = xai(6)

                    Case "DESSUS"
                        BL02_module_PIEDS.BL2_Dessus_DessinPoteau = xai(1)
                        BL02_module_PIEDS.BL2_Dessus_AffCot_DimPlatine = xai(2)
                        BL02_module_PIEDS.BL2_Dessus_Beche = xai(3)
                        BL02_module_PIEDS.BL2_Dessus_Tiges = xai(4)
                        BL02_module_PIEDS.BL2_Dessus_Plaquettes = xai(5)

                    Case "COTE"
                        BL02_module_PIEDS.BL2_Côté_AffLignesCachées = xai(1)
                        BL02_module_PIEDS.BL2_Coté_AffPlaquettes = xai(2)
                End Select
            End If
        Next j
    End Sub

    Sub BLUTI_Load03_Aff()
        Dim j As Short
        Dim Ch As String
        For j = 1 To nlin
            UTILectLig(27)
            Ch = UCase(xac(1))
            ' Same GEN. routing as BLUTI_Load02_Aff, but tagged with the Clip_AngleSimple joint
            ' type.
            If wStrLeft(Ch, "GEN.") Then
                BL_Liaison_UTI.OptAffAtt_LoadUTI(COMMUN.e_JType.Clip_AngleSimple, Ch)
            Else
                Select Case Ch
                    Case "VUE_SOLPOU"
                        ' Each view line holds three flags: elevation, top view, side view.
                        AffVueAtt_SolPou_elev = xai(1) : AffVueAtt_SolPou_Dessus = xai(2) : AffVueAtt_SolPou_Cote = xai(3)
                    Case "VUE_POUPOT"
                        AffVueAtt_PouPot_elev = xai(1) : AffVueAtt_PouPot_Dessus = xai(2) : AffVueAtt_PouPot_Cote = xai(3)
                    Case "DIV"
                        VueAtt_Nota_Interligne = xad(1)
                        VueAtt_Prof_csize = xad(2)
                        A03_Elev_nuCoupe = xai(3)
                        A03_coupe_nuCoupe = xai(4)
                        BL03_LngSol_Coupe = xad(5)
                End Select
            End If
        Next j
        FileClose(27)
    End Sub

    ''' <summary>
    ''' Fills one notch from the current line: height, length, chamfer type and value, and an auto
    ''' flag that is True when xai(5) is nonzero.
    ''' </summary>
    Private Sub BLUTI_Load03_gru(ByRef gru As t_grugeage)
        gru.h = xad(1)
        gru.l = xad(2)
        gru.typ_chanfrein = xad(3)
        gru.val_chamfrein = xad(4)
        gru.auto = (xai(5) <> 0)
    End Sub

    ''' <summary>
    ''' First bolt line: diameters, distance and count, each given with its calculated counterpart.
    ''' </summary>
    Private Sub BLUTI_Load03_bou1(ByRef bou As t_bou_att)
        bou.dia = xad(1)
        bou.dia_trou = xad(2)
        bou.Dist_H = xad(3)
        bou.Dist_H_cal = xad(4)
        bou.eV = xad(5)
        bou.nbre = xad(6)
        bou.nbre_cal = xad(7)
    End Sub

    ''' <summary>
    ''' Second bolt line: collision and pince flags, then pince, surface, T1b and trusq values.
    ''' </summary>
    Private Sub BLUTI_Load03_bou2(ByRef bou As t_bou_att)
        bou.pb_colli = (xad(1) <> 0)
        bou.pb_pince = (xad(2) <> 0)
        bou.pince = xad(3)
        bou.pince_cal = xad(4)
        bou.surf = xad(5)
        bou.T1b = xad(6)
        bou.trusq = xad(7)
    End Sub

    ''' <summary>
    ''' Third bolt line: only fields 1 and 2 are read.
    ''' </summary>
    Private Sub BLUTI_Load03_bou3(ByRef bou As t_bou_att)
        bou.trusq_cal = xad(1)
        bou.eN = xad(2)
    End Sub

#End Region

#End Region

End Class
