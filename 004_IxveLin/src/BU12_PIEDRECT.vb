' Checks, draws and stores a column base made of a rectangular tube on a rectangular plate with
' four corner rods. The form's change handlers call VerifAuto, and its shear-key buttons send xcmd
' commands. The module keeps all of its data in the shared PiedR structure: BL12_Data_Def resets
' it, and BL12_Load fills it from the blocks of a file. BL12_calcul derives the plate sizes, takes
' the governing forces from REA3D_CalculMAX, checks the shear key, rods, plate and tube wall, and
' leaves the ratios and error list in PiedR. BL12_graph, BL12_Ed and BL12_Predim_Epla rerun that
' calculation, while BL12_Save and BL12_TplCodes read its last results.
Partial Friend Class BL12
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While True, the combo-box change handlers return before VerifAuto, so filling the controls
    ''' does not start a check.
    ''' </summary>
    Dim IsInitializing As Boolean
    Private Sub cmbPLA_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLA_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmdSECTION_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub
    Private Sub imgSEC_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub
    Private Sub imgSEC_BECHE_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_Moins.Click
        ' DerButtonMouse holds the button recorded by the last MouseDown handler, so the right
        ' button jumps to the first shear-key section and the left button steps back one.
        Select Case DerButtonMouse
            Case e_MouseButton.Right : xcmd("SECTION_BECHE_PREM")
            Case e_MouseButton.Left : xcmd("SECTION_BECHE_PREC")
        End Select
    End Sub
    Private Sub imgSEC_BECHE_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_Moins.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division stores 1
        ' for left and 2 for right, the values the Click handlers compare against.
        DerButtonMouse = CInt(eventArgs.Button \ &H100000)
    End Sub
    Private Sub imgSEC_BECHE_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_PLUS.Click
        ' Mirrors the minus image: the right button jumps to the last section and the left button
        ' steps to the next.
        Select Case DerButtonMouse
            Case e_MouseButton.Right : xcmd("SECTION_BECHE_DERN")
            Case e_MouseButton.Left : xcmd("SECTION_BECHE_SUIV")
        End Select
    End Sub
    ''' <summary>
    ''' TextChanged and SelectedIndexChanged both trigger the check, so typed values are caught as
    ''' well as picked ones.
    ''' </summary>
    Private Sub cmbEPRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbEPRE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmb_EpPlaquette_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmb_EpPlaquette_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
End Class

''' <summary>
''' All the module's routines share the single PiedR record and the module-level view and option
''' state.
''' </summary>
Module BL12_PiedRect
    ''' <summary>
    ''' attTYP indexes OptAffAtt and AttOptED for this joint type; nprg is the section name under
    ''' which GcfgSng reads defaults such as PRE.E.
    ''' </summary>
    Private Const attTYP As Short = 12 : Private Const nprg As String = "ML_ATT12"

    ''' <summary>
    ''' A working copy of OptAffAtt(attTYP), refreshed by ini_OA, with the stub length already
    ''' resolved to a real length.
    ''' </summary>
    Dim OA As t_OptAffAtt
    ' The elevation (1) and the plan of the plate (2).
    Dim Vue(2) As TVue
#Region "//// ---- DEFINITIONS de VARIABLES --- ////"
    '//==============================================
    '//== VARIABLES NECESSAIRES POUR CETTE PIECE ====
    '//----------------------------------------------
    Structure t_PiedR

        ''' <summary>
        ''' The *_ini fields hold the entered values and their sign codes; PLA_h, PLA_b and PLA_e
        ''' hold the sizes BL12_calcul derives from them.
        ''' </summary>
        Dim POT As t_PiedPoteau : Dim PLA_numat As Short : Dim PLA_nurev As Short
        Dim PLA_tx, PLA_h_ini, PLA_h, PLA_b_ini, PLA_b, PLA_e_ini, PLA_e, CAL_e As Single
        Dim PRE_e As Single
        ''' <summary>
        ''' Reset to zero at each calculation.
        ''' </summary>
        Dim PRE_Pdia_tx As Single
        Dim TIG As t_PiedTige : Dim BCH As t_PiedBeche : Dim BET As t_PiedBeton
        Dim SML_h, SML_b As Single
        Dim PLA_fy As Single
        Dim Tig_s1 As Single    ' rod distance to the plate edges
        Dim Tig_a As Single     ' clear distance from a rod to the tube
        Dim NjMax As Single     ' largest pull in a rod
        ''' <summary>
        ''' txtrv is the governing ratio of the joint; nberr counts the messages stored in lsterr
        ''' through BL12_AjErr.
        ''' </summary>
        Dim txtrv As Single : Dim nberr As Short
        <VBFixedArray(20)> Dim lsterr() As String
        ''' <summary>
        ''' MaxNb rows of MaxNfo and MaxEff are filled by REA3D_CalculMAX. Columns 1 to 6 of MaxEff
        ''' are read as Ny, Mx, Cic, Nt, My and Mz, and rows are used from 1 upward.
        ''' </summary>
        Dim MaxNb As Short
        <VBFixedArray(20)> Dim MaxNfo() As t_MaxNfo
        <VBFixedArray(20, 6)> Dim MaxEff(,) As Single

        ''' <summary>
        ''' Copies another record field by field. The three arrays are reallocated to the source's
        ''' bounds before their elements are copied, so the source arrays must already be
        ''' dimensioned, as BL12_Data_Def does; UBound fails on an array that was never allocated.
        ''' </summary>
        Sub setFrom(ByVal val As t_PiedR)
            Me.POT = val.POT
            Me.PLA_numat = val.PLA_numat : Me.PLA_nurev = val.PLA_nurev
            Me.PLA_tx = val.PLA_tx
            Me.PLA_h_ini = val.PLA_h_ini : Me.PLA_h = val.PLA_h
            Me.PLA_b_ini = val.PLA_b_ini : Me.PLA_b = val.PLA_b
            Me.PLA_e_ini = val.PLA_e_ini : Me.PLA_e = val.PLA_e : Me.CAL_e = val.CAL_e
            Me.PRE_e = val.PRE_e
            Me.PRE_Pdia_tx = val.PRE_Pdia_tx
            Me.BCH = val.BCH
            Me.BET = val.BET
            Me.SML_h = val.SML_h : Me.SML_b = val.SML_b
            Me.PLA_fy = val.PLA_fy : Me.Tig_s1 = val.Tig_s1 : Me.Tig_a = val.Tig_a : Me.NjMax = val.NjMax
            Me.txtrv = val.txtrv : Me.nberr = val.nberr
            Me.MaxNb = val.MaxNb

            ' TIG is copied with its own setFrom rather than by plain assignment, so its inner
            ' data follow the same copy rules as this record.
            Me.TIG.setFrom(val.TIG)
            ReDim Me.lsterr(UBound(val.lsterr))
            ReDim Me.MaxNfo(UBound(val.MaxNfo)) : ReDim Me.MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
            For n As Integer = 0 To UBound(val.lsterr) : Me.lsterr(n) = val.lsterr(n) : Next n
            For n As Integer = 0 To UBound(val.MaxNfo) : Me.MaxNfo(n) = val.MaxNfo(n) : Next n
            For i As Int32 = 0 To UBound(val.MaxEff, 1)
                For j As Int32 = 0 To UBound(val.MaxEff, 2)
                    Me.MaxEff(i, j) = val.MaxEff(i, j)
                Next j
            Next i
        End Sub
    End Structure

    Public PiedR As t_PiedR
    '//----------------------------------------------

#End Region

#Region "//// ---- INITIALISATION --- ////"
    '//==============================================
    '//== INITIALISATION DES VARIABLES ==============
    '//----------------------------------------------
    Public Sub BL12_Data_Def()
        ' Dimensions the arrays before anything else, because setFrom and the error routines index
        ' them up to 20.
        With PiedR
            ReDim .lsterr(20)
            ReDim .MaxNfo(20)
            ReDim .MaxEff(20, 6)
            ' TIG must exist before TIG_Data_Def fills it further down.
            .TIG = New t_PiedTige(0)
        End With
        ' The tube's defaults come first; the plate's own fields are set after it.
        POT_Data_Def(PiedR.POT, e_JType.Base_RectTube)
        With PiedR
            ' A zero *_ini value is not empty: BL12_calcul turns zero plate sizes and thickness
            ' into derived defaults.
            .PLA_numat = numat_S235 : .PLA_nurev = 0 : .PLA_tx = 0 : .PLA_h_ini = 0 : .PLA_b_ini = 0
            .PLA_e_ini = 0 : .CAL_e = 0 : .PRE_e = GcfgSng(nprg, "PRE.E") : .PRE_Pdia_tx = 0

            BET_Data_Def(.BET, e_JType.Base_RectTube)
            TIG_Data_Def(.TIG, e_JType.Base_RectTube)
            BCH_Data_Def(.BCH, e_JType.Base_RectTube)

            ' Clears the result and error count, so a fresh joint shows no leftover ratio.
            .txtrv = 0 : .nberr = 0
        End With
    End Sub
    ''' <summary>
    ''' The checks of the circular tube base (BL13) on a rectangular tube h x b and a rectangular
    ''' plate PLA_h x PLA_b, with four rods, one in each corner of the plate. The entered plate
    ''' sizes are kept in the *_ini fields: a negative value is an overhang on each side of the
    ''' tube; a zero thickness is 10 mm and a negative one a multiple of the tube wall. Plate, rods, shear key and tube wall each give a ratio; txtrv is the largest.
    ''' </summary>
    Public Sub BL12_calcul()
        ' Working values for one run: tube h, b and wall, hole diameter, plate h and b, rod
        ' offsets from the plate centre, rod-to-tube gaps, and the cantilever length c.
        Dim hpot, bpot, tw, dtr, hp, bp, xt, zt, gx, gz, g, c As Single
        Dim effNy, effMx, effMy, effMz, effNt, effCic, Z0, Nj, pm As Single
        Dim nmx, nubou As Short
        Dim PlatD As New BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas(0)
        Dim PlatR As BL15_PlaqBou_NyMxMz.t_PiedPlat_Results
        Dim GrpBou As New BL16_GrpBou_Cis.t_GrpBou_Cis_Results(0)
        Dim TIGmax As New t_PiedTige(0)

        With PiedR
            ' Each run starts from zero ratios and an empty error list, so results never carry
            ' over from an earlier run.
            .txtrv = 0 : .nberr = 0
            .PRE_Pdia_tx = 0
            .PLA_tx = 0 : .POT.tx = 0 : .BCH.tx = 0
            .NjMax = 0

            hpot = .POT.sec.pro.h : bpot = .POT.sec.pro.b : tw = .POT.sec.pro.tw
            .POT.fy = Materiau(.POT.numat).fy
            ' A plate with no material of its own takes the tube's material.
            If .PLA_numat = 0 Then .PLA_numat = .POT.numat
            .PLA_fy = Materiau(.PLA_numat).fy

            ' The concrete data are prepared first, because TIG_ini_nfo reads them, and DiaTrou,
            ' the hole diameter, is needed for the default plate sizes below.
            BET_ini_nfo(.BET, .TIG.coefadh)
            TIG_ini_nfo(.TIG, .BET)
            dtr = .TIG.dia_nfo.DiaTrou

            ' A zero size is an overhang of four hole diameters, so that the corner rods clear the
            ' tube's corner.
            .PLA_h = .PLA_h_ini
            ' Example: with a tube depth of 0.2 and a hole diameter of 0.022, a zero becomes
            ' -0.088, which gives a plate depth of 0.2 + 2 × 0.088 = 0.376.
            If .PLA_h = 0 Then .PLA_h = -4 * dtr
            If .PLA_h < 0 Then .PLA_h = hpot - 2 * .PLA_h
            .PLA_b = .PLA_b_ini
            If .PLA_b = 0 Then .PLA_b = -4 * dtr
            If .PLA_b < 0 Then .PLA_b = bpot - 2 * .PLA_b
            .PLA_e = .PLA_e_ini
            If .PLA_e = 0 Then .PLA_e = 0.01
            ' Example: -2 with a wall of 0.008 gives a plate 0.016 thick.
            If .PLA_e < 0 Then .PLA_e = -.PLA_e * tw
            hp = .PLA_h : bp = .PLA_b

            ' The rods stand 1.5 hole diameters from both edges of the plate.
            .Tig_s1 = 1.5 * dtr
            ' Continuing the example, s1 = 0.033 and xt = 0.188 - 0.033 = 0.155, measured from the
            ' plate centre.
            xt = hp / 2 - .Tig_s1
            zt = bp / 2 - .Tig_s1
            ' Clear distance between a rod and the tube, which needs 1.5 hole diameters too.
            gx = Math2d.maxi(xt - hpot / 2, 0)
            gz = Math2d.maxi(zt - bpot / 2, 0)
            g = Math.Sqrt(gx * gx + gz * gz)
            .Tig_a = g
            ' The 0.0001 tolerance keeps a plate sized exactly to the limit from being rejected by
            ' rounding.
            If g < 1.5 * dtr - 0.0001 Then
                BL12_AjErr("#-896#", "#-740# #-645#=" & Format_DIM(g) & "<1.5*dtr=" & Format_DIM(1.5 * dtr))
            End If
            ' A plate smaller than the tube in either direction is recorded as an error, but the
            ' calculation goes on.
            If hp < hpot Or bp < bpot Then
                BL12_AjErr("#-656#", "#-715#=" & Format_DIM(hp) & "x" & Format_DIM(bp) & " < #-645#=" & Format_DIM(hpot) & "x" & Format_DIM(bpot))
            End If

            ' The shear key must not meet the rods.
            If .BCH.lng > 0 Then
                ' The shear key's contour is turned a quarter turn unless it is marked as turned,
                ' the same orientation the plan view draws. Only the rod at (+xt, +zt) is tested,
                ' with its shaft radius.
                Dim C0_ As GRAPH.t_contour = GRAPH.contour(.BCH.sec.pro, False)
                GRAPH.Contour_ChangeRepere(C0_, 0!, 0!, IIf(.BCH.tourne, 0, PI / 2))
                If GRAPH.PtsurContour(C0_, xt, zt, .TIG.dia / 2) <> Math2d.e_PosSurPoly2d.ext_Poly Then
                    BL12_AjErr("#-905#", "#-896#-#111#")
                End If
            End If

            ' Fills MaxNb, MaxNfo and MaxEff with the governing force sets; every check below
            ' loops over these rows.
            mdl_pieds.REA3D_CalculMAX(.MaxNb, .MaxNfo, .MaxEff)

            ' Sets the rod's bending lever arm: none, up to the top of the grout, or up to the top
            ' of the plate, with a label for the notes.
            Select Case .TIG.FlexionMode
                Case e_PiedFlexionMode.Non
                    .TIG.exc = 0 : .TIG.exc_F2 = ""
                Case e_PiedFlexionMode.DessusBéton
                    .TIG.exc = .CAL_e : .TIG.exc_F2 = "Ecal"
                Case e_PiedFlexionMode.DessusPlaque
                    .TIG.exc = .CAL_e + .PLA_e : .TIG.exc_F2 = "Ecal+Epla"
            End Select
            ' The rod length above the foundation: layers plus washer plus two nut diameters, with
            ' diabou divided by 1000. Example: 0.05 + 0.03 + 0.02 + 0.01 + 2 × 20 / 1000 = 0.15.
            .TIG.Lsup = .PRE_e + .CAL_e + .PLA_e + .TIG.Plaquette_e + 2 * .TIG.dia_nfo.diabou / 1000

            ' shear key, as for the circular base
            BCH_calcul_ini(.BCH)
            For nmx = 1 To .MaxNb
                effNy = .MaxEff(nmx, 1) : effCic = .MaxEff(nmx, 3)
                ' A turned key takes the two shear components the other way round, so the forces
                ' are swapped into its axes.
                If .BCH.tourne Then Swap(effNy, effCic)
                ' BCH_Calcul is called for every force set and keeps the key's governing ratios
                ' across the loop; the limits are tested only once, after the loop.
                BCH_Calcul(.BCH, .BET, False, False, effNy, effCic, BOLERO1.CasMax_Libellé(.MaxNfo(nmx).nucmb), True)
            Next
            If .BCH.tx1A > 1 Or .BCH.tx2A > 1 Then BL12_AjErr("#111#", "section trop faible")
            If .BCH.tx1B > 1 Or .BCH.tx2B > 1 Then BL12_AjErr("#111#", "section ou longueur trop faible")

            ' plate and rods: the four rods make one bolt group for the shear and torsion, and
            ' the plate a plane of pressure under the axial force and moments.
            PlatD.Lx = hp : PlatD.Lz = bp
            PlatD.dia = .TIG.dia : PlatD.dtr = dtr
            PlatD.eAB = 1
            PlatD.Nb = 0
            ' The two ±1 loops number the rods 1 to 4 at (-xt,-zt), (-xt,+zt), (+xt,-zt) and
            ' (+xt,+zt), the same order used for Btx and Btz later.
            For no1 As Short = -1 To 1 Step 2
                For no2 As Short = -1 To 1 Step 2
                    PlatD.Nb += 1
                    PlatD.bX(PlatD.Nb) = xt * no1
                    PlatD.bZ(PlatD.Nb) = zt * no2
                    PlatD.Bgrp(PlatD.Nb) = 1
                    PlatD.Bndx(PlatD.Nb) = PlatD.Nb
                Next
            Next
            ' pm starts at zero, so a plate that is nowhere under pressure gives no cantilever
            ' ratio.
            pm = 0
            For nmx = 1 To .MaxNb
                effNy = .MaxEff(nmx, 1) : effMx = .MaxEff(nmx, 2) : effCic = .MaxEff(nmx, 3)
                effNt = .MaxEff(nmx, 4) : effMy = .MaxEff(nmx, 5) : effMz = .MaxEff(nmx, 6)
                ' The shear and torsion are shared out among the rods into GrpBou.Btx and Btz. The
                ' axial force and moments give a pressure plane Z = cx·x + cz·z + c0 in PlatR.
                BL16_GrpBou_Cis.calcul_GrpBou_Cis(PlatD, GrpBou, effNy, effCic, effMy)
                BL15_PlaqBou_NyMxMz.Calcul_Plaq3D(PlatD, effMx, effNt, effMz, PlatR)
                For nubou = 1 To PlatD.Nb
                    ' The plane's value at the rod. A negative value (uplift) becomes a positive
                    ' pull in the next line.
                    Z0 = PlatR.cx * PlatD.bX(nubou) + PlatR.cz * PlatD.bZ(nubou) + PlatR.c0
                    ' tension positive: the pressure at the rod times its section
                    Nj = -Z0 * .TIG.dia_nfo.surf
                    .NjMax = Math2d.maxi(.NjMax, Nj)
                    ' The rod's ratios are cleared before each check, so TIG.tx holds this rod
                    ' under this force set alone. The resultant of Btx and Btz is passed as its
                    ' shear.
                    .TIG.tx = 0 : .TIG.txA = 0 : .TIG.txB = 0 : .TIG.nberr = 0
                    TIG_verif(.TIG, .BET, Nj, Math2d.GetRayon0(GrpBou.Btx(nubou), GrpBou.Btz(nubou)), "")
                    ' .TIG is overwritten on every rod, so the worst state so far is copied out to
                    ' TIGmax.
                    If .TIG.tx > TIGmax.tx Then TIGmax.setFrom(.TIG)
                Next
                ' largest pressure under the plate, at its corners
                For no1 As Short = -1 To 1 Step 2
                    For no2 As Short = -1 To 1 Step 2
                        ' The plane is linear, so its highest value over the rectangle lies at one
                        ' of the four corners tested here.
                        pm = Math2d.maxi(pm, PlatR.cx * hp / 2 * no1 + PlatR.cz * bp / 2 * no2 + PlatR.c0)
                    Next
                Next
            Next
            ' The governing rod's results are kept in TIG.
            If TIGmax.tx > 0 Then .TIG.setFrom(TIGmax)

            ' The plate outstands beyond the tube faces are cantilevers: pm·c²/2 against fy·t²/6.
            c = Math2d.maxi((hp - hpot) / 2, (bp - bpot) / 2)
            If .PLA_fy > 0 And .PLA_e > 0 Then
                ' This is (pm·c²/2)/(fy·t²/6). Example: pm = 5E6, c = 0.1, fy = 235E6 and t = 0.02
                ' give 1.5E5 / 9.4E4 ≈ 1.6, which records a thickness error.
                .PLA_tx = 3 * pm * c ^ 2 / (.PLA_fy * .PLA_e ^ 2)
                ' A rod's pull bends the plate over a width of twice its distance to the tube:
                ' Nj·a against fy·2a·t²/6.
                .PLA_tx = Math2d.maxi(.PLA_tx, 3 * .NjMax / (.PLA_fy * .PLA_e ^ 2))
            End If
            If .PLA_tx > 1 Then BL12_AjErr("Platine", "épaisseur insuffisante=" & valDIM(.PLA_e))
            ' The tube wall takes the pull over the same width.
            If g > 0 And tw > 0 And .POT.fy > 0 Then .POT.tx = .NjMax / (2 * g * tw * .POT.fy)

            ' The joint's ratio is the largest of the four parts; values above 1 mark a failing
            ' part.
            .txtrv = Math2d.maxis(.BCH.tx, .TIG.tx, .PLA_tx, .POT.tx)
        End With
    End Sub

    ''' <summary>
    ''' Every error goes through here, so it lands in PiedR's list and its count.
    ''' </summary>
    Private Sub BL12_AjErr(ByRef lieu As String, ByVal msgerr As String)
        BL_AjErr(lieu, msgerr, PiedR.nberr, PiedR.lsterr)
    End Sub
#End Region

#Region "//// ---- GESTION DES FICHIERS --- ////"
    '//==============================================
    '//== CHARGEMENT DES DONNEES ====================
    '//----------------------------------------------
    ''' <summary>
    ''' Reads a file written by BL12_Save: blocks GEN, POT, PLA, TIG, BCH and SML, each closed by
    ''' FIN, the forces (REA, EFF1 after ATT.NUM) and the combinations. Merge lays the file over
    ''' the joint in memory (presets).
    ''' </summary>
    Public Sub BL12_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)
        ' xc, ficdon and DemAuCalcul only receive the header; nu is the current support number,
        ' set by ATT.NUM lines and used by later force blocks.
        Dim xc As String = "", ficdon As String = "", nul As String = "", a As String = "", ndic As String = ""
        Dim nufichi, dcp, nu As Short
        Dim DemAuCalcul As Single
        Dim bloc As String

        If Not FichierExiste(f, True) Then Exit Sub
        ' A merge keeps the joint in memory and only overwrites the keys the file holds.
        If Not Merge Then
            init_données_prog(True)
            BL12_Data_Def()
        End If
        ATT_typ = e_JType.Base_RectTube
        ATT_nbbar = 1
        If nbAtt = 0 Then nbAtt = 1
        SetCurrentCursor(Windows.Forms.Cursors.WaitCursor)
        nu = 1
        nufichi = FreeFile()
        FileOpen(nufichi, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' On any error the cursor is restored and the error is passed on. Finally always closes
        ' the file.
        Try
        InputLine1(nufichi, xc, ficdon, DemAuCalcul)
        Input(nufichi, TitreAttache)
        bloc = ""
        Do While Not EOF(nufichi)
            LectDecode(nufichi, True, False)
            ' Lines starting with an apostrophe, such as the saved 'TX and 'NBERR, are skipped,
            ' along with empty lines.
            If StrLeft(xac(1), "'") Or xac(1) = "" Then Continue Do
            ' Outside a block, a keyword either opens a block, which later lines belong to until
            ' FIN, or is handled at once.
            If bloc = "" Then
                Select Case xac(1)
                    Case "GEN", "POT", "PLA", "TIG", "BCH", "SML" : bloc = xac(1)
                    Case "ATT.NUM" : nu = xai(2)
                    Case "REA", "EFF1"
                        ' nbAtt grows to the highest support number met, capped at 40; force lines
                        ' for numbers outside 1 to 40 are ignored.
                        nbAtt = Mini(Maxi(nu, nbAtt), 40)
                        If 0 < nu And nu <= 40 Then ATT_Load_eff(nu, 1)
                    Case "CMB"
                        ' The combination readers take their own lines up to FIN. With NoLoad_All
                        ' these lines are skipped instead, so the reading position stays in step
                        ' either way.
                        If Not NoLoad_All Then CBU_Module.CBU_InputFile(nufichi, dcp) Else PasserLignes_JusquA(nufichi, "FIN")
                    Case "CBA"
                        If Not NoLoad_All Then CmbAuto_Module.CmbAuto_InputFile(nufichi) Else PasserLignes_JusquA(nufichi, "FIN")
                    Case Else
                        If wStrLeft(xac(1), "ATT.") Then ATT_Load_INFO(xac(1), nu)
                End Select
                Continue Do
            End If
            If xac(1) = "FIN" Then bloc = "" : Continue Do
            With PiedR
                Select Case bloc
                    Case "GEN"
                        a = xac(1)
                        ' GEN lines with an ATT. prefix are support information; all others go to
                        ' the loader shared by the joint types.
                        If wStrLeft(a, "ATT.") Then ATT_Load_INFO(a, nu) Else BL_LoadGen_Cmn(NoLoad_All, e_JType.Base_RectTube)
                    Case "POT"
                        ' POT_Save writes its keys without the POT. prefix; both forms are read.
                        wStrLeft(xac(1), "POT.")
                        POT_Load(.POT)
                    Case "PLA"
                        Select Case xac(1)
                            ' Plate sizes go into the *_ini fields, so sign codes such as negative
                            ' overhangs survive the round trip through BL12_Save.
                            Case "MAT" : .PLA_numat = NuMaterio(xac(2), True, -2147484)
                            Case "REV" : .PLA_nurev = METAL.REV_Name2nu(xac(2), True)
                            Case "H" : .PLA_h_ini = xad(2)
                            Case "B" : .PLA_b_ini = xad(2)
                            Case "E" : .PLA_e_ini = xad(2)
                            Case "PRE.E" : .PRE_e = xad(2)
                            Case "CAL.E" : .CAL_e = xad(2)
                        End Select
                    Case "TIG"
                        ' Only keys carrying the TIG. prefix are passed on; wStrLeft removes the
                        ' prefix before TIG_Load reads the line.
                        If wStrLeft(xac(1), "TIG.") Then TIG_Load(.TIG)
                    Case "BCH"
                        wStrLeft(xac(1), "BCH.")
                        BCH_Load(.BCH)
                    Case "SML"
                        ' The foundation block mixes concrete keys (BET. prefix) with the
                        ' foundation's own B and H.
                        If wStrLeft(xac(1), "BET.") Then
                            BET_Load(.BET)
                        Else
                            Select Case xac(1)
                                Case "B" : .SML_b = xas(2)
                                Case "H" : .SML_h = xas(2)
                            End Select
                        End If
                End Select
            End With
        Loop
        Catch
            SetCurrentCursor(Windows.Forms.Cursors.Default)
            Throw
        Finally
            FileClose(nufichi)
        End Try
        ' dcp is set by the combination reader; a positive count is reported once the file is
        ' closed.
        If Not Merge And dcp > 0 Then affmsg(-300, CStr(dcp))

        ' The recent-file list, window caption and working folder are updated only for a real
        ' .BLF12 load and not for a merge. Floppy drives and the standard folder never become the
        ' working folder.
        If StrRight(f, ".BLF12") And Not Merge Then
            fic = f
            DecompNomFic(f, nul, a, ficref, ndic)
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)
                If nul <> "A:" And nul <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                    disc = nul & a
                    savDisc("")
                End If
            End If
            If OptAffAtt(attTYP).AutoLoad Then
                ' Dropping the five letters BLF12 and adding BLG12 gives the matching
                ' display-options file, which is loaded if it exists.
                xc = StrDelRight(f, 5) & "BLG12"
                If FichierExiste(xc) Then BL12_OPTGRA_Load(xc)
            End If
        End If
        SetCurrentCursor(Windows.Forms.Cursors.Default)
    End Sub
    '//----------------------------------------------
    Public Sub A12_Métré_LstBou()
        ATT_Métré_LstBou_ini()
    End Sub
    Public Sub A12_Métré_LstSec()
        ' The plate, as for the circular base.
        ATT_Métré_LstSec_ini()
        ' The plate is listed as one section of thickness PLA_e by width PLA_b and length PLA_h,
        ' using the sizes derived by the last calculation.
        ATT_Métré_LstSec_add(BL_Liaison_UTI.UTI_pl2sec(PiedR.PLA_e, PiedR.PLA_b), PiedR.PLA_numat, PiedR.PLA_nurev, PiedR.PLA_h, 1, 0.001)
    End Sub
#End Region

#Region "//// ---- TRAITEMENT DES DONNEES --- ////"
    '//==============================================
    '//== MODIFICATION de VARIABLES  ================
    '//----------------------------------------------
    '//----------------------------------------------
    Public Sub BL12_Predim_Epla()
        ' If no thickness passes, MinEpla stays at the entered value, and that value is restored
        ' at the end.
        Dim ep, Qtx, MaxQtx, MinEpla As Single : MaxQtx = 0 : MinEpla = PiedR.PLA_e_ini
        For i As Short = 1 To nepl
            ' Every candidate from the EPLAQ table, divided by 1000, runs a full calculation.
            ep = CSng(EPLAQ(i) / 1000) : PiedR.PLA_e_ini = ep : BL12_calcul()
            ' Among the thicknesses that give no error and a ratio below 1, the highest ratio
            ' wins, and a tie goes to the thinner plate. Example: 10, 12 and 15 giving 1.2, 0.9
            ' and 0.7 select 12.
            If PiedR.nberr = 0 And PiedR.txtrv < 1 Then
                Qtx = PiedR.txtrv
                If Qtx > MaxQtx Then MaxQtx = Qtx : MinEpla = ep
                If Qtx = MaxQtx Then MinEpla = Math2d.mini(MinEpla, ep)
            End If
        Next i
        ' Recomputes with the chosen thickness, so PiedR holds that thickness's results rather
        ' than those of the last candidate, and then redraws.
        PiedR.PLA_e_ini = MinEpla : BL12_calcul() : redess()
    End Sub
#End Region

#Region "//// ---- GESTION DU GRAPHIQUE --- ////"
    '//==============================================
    '//== PARAMETRAGE ET REDESSIN DE LA PIECE =======
    '//----------------------------------------------
    '//----------------------------------------------

    Private Sub ini_OA()
        ' The shared options must be reset before the copy is taken.
        BL_ini_OA(e_JType.Base_RectTube)
        OA = OptAffAtt(attTYP)
        ' A zero stub length is 0.5; a negative one a multiple of the tube depth.
        OA.BarP_amorce = OA.BarP_amorceINI
        Select Case OA.BarP_amorce
            Case 0 : OA.BarP_amorce = 1 / 2
            ' Example: -2 on a tube 0.3 deep gives a stub 0.6 long.
            Case Is < 0 : OA.BarP_amorce = -OA.BarP_amorce * PiedR.POT.sec.pro.h
        End Select
    End Sub
    ''' <summary>
    ''' Elevation (view 1: foundation, grout, plate, tube walls, rods and shear key) and, when the
    ''' options place it, the plan of the plate (view 2: tube, rods and shear key), as the
    ''' circular base draws them.
    ''' </summary>
    Public Sub BL12_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        ' h2 and b2 are the plate's half sizes, rtr the rod radius, and the y values are the
        ' plate's and stub's levels above the foundation top.
        Dim xv, yv, h2, b2, X, rtr, yPLAinf, yPLAsup, yPOTsup, xt, zt As Single
        Dim i, ix, Iz As Short
        ' Recalculates first, so the drawing and its failure colours match the current data; the
        ' view origins are read from Vue as BL12_limstr last set them.
        BL12_calcul()
        ini_OA()
        VuePers = False
        MiseEnPage_MargeDEF(e_JType.Base_RectTube)
        G_Gzon = False
        GRAPH.Ginit(qtyp, qfic)
        If qtyp = GRAPH.e_Periph_graph.ecran Then GRAPH.Gclear()
        LicenseEDU_GraphicMSG()
        GRAPH.Gdegre()
        MsgAssOK(Math.Round(PiedR.txtrv * 100), (PiedR.nberr = 0))
        G_Gzon = False
        ' Title block and notes are drawn for every output except DXF.
        If Math.Abs(qtyp) <> e_Periph_graph.fic_dxf Then
            Select Case template.Aff_Tpl(template.nutpl)
                Case e_tpl_type.BA_Norm : template.TPL_draw(qtyp)
                Case e_tpl_type.ML_Norm : BL_GRAPH.MLcartouche(qtyp)
                Case e_tpl_type.Auc : Aff_Titre_Graphique(qtyp)
            End Select
            If template.Aff_Tpl(template.nutpl) <> e_tpl_type.BA_Norm Then
                GRAPH.Gpoint(0, 99)
                GRAPH.glorg(e_lorg.sup_gauche)
                GRAPH.FNT_set(fntNOTA)
                ' The error list takes the place of the notes when there are errors and the option
                ' allows them.
                If OA.Aff_NbErr > 0 And PiedR.nberr > 0 Then
                    BL12_Graph_LstErr()
                ElseIf OA.notas Then
                    BL12_Graph_Notas()
                End If
            End If
        End If
        If Not NoZoomAuto Then BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        GRAPH.Gcsize(8 * taille, 0.6)

        With PiedR
            ' Recomputes the rod offsets the same way BL12_calcul does, so the drawn rods sit
            ' where they were checked.
            h2 = .PLA_h / 2 : b2 = .PLA_b / 2
            rtr = .TIG.dia_nfo.diabou / 2 / 1000
            xt = h2 - .Tig_s1 : zt = b2 - .Tig_s1
            yPLAinf = .CAL_e : yPLAsup = .CAL_e + .PLA_e
            yPOTsup = yPLAsup + OA.BarP_amorce

            ' elevation
            xv = Vue(1).X : yv = Vue(1).Y
            GRAPH.Gtrait(PlaTrait)
            ' The layer of thickness PRE_e is drawn below the view origin, and the plate from
            ' CAL_e upward.
            If .PRE_e > 0 Then GRAPH.Grectangle(xv - h2, xv + h2, yv, yv - .PRE_e)
            ' Each part switches to TraitRuin when its ratio exceeds 1, so failing parts stand
            ' out.
            If .PLA_tx > 1 Then GRAPH.Gtrait(TraitRuin)
            GRAPH.Grectangle(xv - h2, xv + h2, yv + yPLAinf, yv + yPLAsup)
            If Not OA.Elev_mskBAR_P Then
                GRAPH.Gtrait(BarTrait)
                If .POT.tx > 1 Then GRAPH.Gtrait(TraitRuin)
                ' Draws the outer and inner face lines of both tube walls, from the plate top to
                ' the end of the stub.
                For i = -1 To 1 Step 2
                    X = xv + i * .POT.sec.pro.h / 2
                    GRAPH.GLine(X, yv + yPLAsup, X, yv + yPOTsup)
                    X = xv + i * (.POT.sec.pro.h / 2 - .POT.sec.pro.tw)
                    GRAPH.GLine(X, yv + yPLAsup, X, yv + yPOTsup)
                Next
            End If
            If OA.Elev_NomSec_P Then
                GRAPH.Gtrait(TxtTrait)
                GRAPH.glorg(e_lorg.inf_milieu)
                GRAPH.gmove(xv, yv + yPOTsup)
                GRAPH.glabel(LibelléSection(.POT.sec))
            End If
            ' the rods, from their top down to their anchorage
            GRAPH.Gtrait(PlaTrait)
            If .TIG.tx > 1 Then GRAPH.Gtrait(TraitRuin)
            For ix = -1 To 1 Step 2
                X = xv + xt * ix
                ' Each rod runs from its anchorage depth TIG.h below the layer up to Lsup above
                ' it.
                GRAPH.Grectangle(X - rtr, X + rtr, yv - .PRE_e - .TIG.h, yv + .TIG.Lsup - .PRE_e)
            Next
            ' the shear key
            If .BCH.lng > 0 Then
                GRAPH.Gtrait(PlaTrait)
                If .BCH.tx > 1 Then GRAPH.Gtrait(TraitRuin)
                ' A turned key shows its b side in elevation and an unturned one its h side,
                ' matching the quarter turn used in plan and in the check.
                X = IIf(.BCH.tourne, .BCH.sec.pro.b, .BCH.sec.pro.h) / 2
                GRAPH.Grectangle(xv - X, xv + X, yv - .PRE_e - .BCH.lng, yv - .PRE_e)
            End If

            ' plan of the plate
            If OA.VPLA_Pos <> 0 Then
                xv = Vue(2).X : yv = Vue(2).Y
                GRAPH.Gtrait(BarTrait)
                If .POT.tx > 1 Then GRAPH.Gtrait(TraitRuin)
                GRAPH.Grectangle(xv - .POT.sec.pro.h / 2, xv + .POT.sec.pro.h / 2, yv - .POT.sec.pro.b / 2, yv + .POT.sec.pro.b / 2)
                X = .POT.sec.pro.tw
                GRAPH.Grectangle(xv - .POT.sec.pro.h / 2 + X, xv + .POT.sec.pro.h / 2 - X, yv - .POT.sec.pro.b / 2 + X, yv + .POT.sec.pro.b / 2 - X)
                GRAPH.Gtrait(PlaTrait)
                If .PLA_tx > 1 Then GRAPH.Gtrait(TraitRuin)
                GRAPH.Grectangle(xv - h2, xv + h2, yv - b2, yv + b2)
                If .TIG.tx > 1 Then GRAPH.Gtrait(TraitRuin) Else GRAPH.Gtrait(PlaTrait)
                For ix = -1 To 1 Step 2
                    For Iz = -1 To 1 Step 2
                        ' Two circles per corner: the rod's shaft and its hole.
                        GRAPH.Gcercle(xv + xt * ix, yv + zt * Iz, rtr)
                        GRAPH.Gcercle(xv + xt * ix, yv + zt * Iz, .TIG.dia_nfo.DiaTrou / 2)
                    Next
                Next
                If .BCH.lng > 0 Then
                    Dim con As GRAPH.t_contour = GRAPH.contour(.BCH.sec.pro, False)
                    GRAPH.Contour_ChangeRepere(con, xv, yv, IIf(.BCH.tourne, 0, PI / 2))
                    GRAPH.Gtrait(PlaTrait)
                    If .BCH.tx > 1 Then GRAPH.Gtrait(TraitRuin)
                    ' The shear key lies under the plate, so it is drawn dashed, and the solid
                    ' style is restored afterwards.
                    GRAPH.GDrawStyle(e_drawstyle.Tiret)
                    GRAPH.Gcontour(con)
                    GRAPH.GDrawStyle(e_drawstyle.plein)
                End If
            End If
        End With
        ' File and printer outputs are closed here; the screen is left open.
        If qtyp <> GRAPH.e_Periph_graph.ecran Then GRAPH.galpha()
    End Sub
    Public Sub BL12_Graph_LstErr()
        BL_Graph_LstErr(PiedR.nberr, PiedR.lsterr, OptAffAtt(attTYP).Aff_NbErr)
    End Sub
    Public Sub BL12_Graph_Notas()
        ' BL12_Lin_Notas writes at most four lines, well within the 100 slots.
        Dim Lin(100) As String : Dim flag(100) As Short : Dim nlin As Short
        BL12_Lin_Notas(nlin, Lin, flag) : BL_G_Notas(nlin, Lin, flag)
    End Sub
    '//----------------------------------------------
    ''' <summary>
    ''' One note line per part: its ratio, flagged when above 1.
    ''' </summary>
    Private Sub BL12_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)
        With PiedR
            ' Lines are added after the caller's nlin, and flag 1 marks a ratio above 1 for
            ' highlighting.
            nlin += 1 : Lin(nlin) = "Platine " & valDIM(.PLA_h) & "x" & valDIM(.PLA_b) & "x" & valDIM(.PLA_e) & " : " & FormatTX(.PLA_tx) : flags(nlin) = IIf(.PLA_tx > 1, 1, 0)
            nlin += 1 : Lin(nlin) = "Tiges : " & FormatTX(.TIG.tx) : flags(nlin) = IIf(.TIG.tx > 1, 1, 0)
            ' The shear-key line appears only when a key exists.
            If .BCH.lng > 0 Then
                nlin += 1 : Lin(nlin) = "Bêche : " & FormatTX(.BCH.tx) : flags(nlin) = IIf(.BCH.tx > 1, 1, 0)
            End If
            nlin += 1 : Lin(nlin) = "Poteau : " & FormatTX(.POT.tx) : flags(nlin) = IIf(.POT.tx > 1, 1, 0)
        End With
    End Sub
    '//----------------------------------------------
    ''' <summary>
    ''' Places the elevation (view 1) at the origin and the plan (view 2) beside it where the
    ''' options put it, then takes the extents of both with the margins.
    ''' </summary>
    Public Sub BL12_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim nbvue As Short = 1
        MiseEnPage_MargeDEF(e_JType.Base_RectTube)
        ini_OA()
        With PiedR
            Vue(1).X = 0 : Vue(1).Y = 0
            ' The elevation is as wide as the plate's depth; above the foundation it reaches the
            ' stub top, and below it the deepest of the layer, the key and the rods.
            Vue(1).DxD = .PLA_h / 2 : Vue(1).dxg = .PLA_h / 2
            Vue(1).DySup = .CAL_e + .PLA_e + OA.BarP_amorce
            Vue(1).DyInf = Maxis(.PRE_e, .PRE_e + .BCH.lng, .PRE_e + .TIG.h)
            ' The plan is the plate itself: PLA_h across and PLA_b up.
            Vue(2).DxD = .PLA_h / 2 : Vue(2).dxg = .PLA_h / 2
            Vue(2).DySup = .PLA_b / 2 : Vue(2).DyInf = .PLA_b / 2
        End With
        If OA.VPLA_Pos <> 0 Then
            nbvue = 2
            ' Moves view 2 beside view 1 according to the position and spacing options.
            BL13_PiedCirc_PLA.MiseEnPage_VuePLAT(Vue(1), Vue(2), OA.VPLA_Pos, OA.VPLA_Dis)
        End If
        ' The extents returned cover every placed view plus the page margins.
        BL13_PiedCirc_PLA.MiseEnPage_Marges(nbvue, Vue, OA, Xmin, Xmax, Ymin, Ymax)
    End Sub
#End Region

#Region "//// ---- AFFICHAGE DES OPTIONS GRAPHIQUES --- ////"
    '//==============================================
    '//== PARAMETRAGE D'AFFICHAGE  =================
    '//----------------------------------------------
    Public Sub BL12_Load_Cfg()
        OptAffAtt_Gcfg(e_JType.Base_RectTube)
    End Sub
    ''' <summary>
    ''' The blocks BL12_Load reads, in the layout of the circular base (BL13_Save).
    ''' </summary>
    Public Sub BL12_Save(ByRef fx As String)
        Dim I As Short
        Dim OnSavFicBLF, Dsav As Boolean
        ' ATT_Save_Deb opens nusav and reports whether this is a full .BLF file and whether it is
        ' a design save.
        ATT_Save_Deb(fx, e_JType.Base_RectTube, OnSavFicBLF, nusav, Dsav, False)
        ' The result block (ratio, error count and error list) is written only under the sys(20)
        ' setting and not for a design save.
        If sys(20) = 1 And Not Dsav Then
            BL_Save_taux(nusav, PiedR.txtrv, "")
            PrintLine(nusav, "   'NBERR " & CStr(PiedR.nberr))
            If PiedR.nberr > 0 Then BL_SavBlkERR(nusav, PiedR.nberr, PiedR.lsterr)
        End If
        PrintLine(nusav, "FIN")
        ' The tube and the per-support forces are written only into full .BLF files.
        If OnSavFicBLF Then
            PrintLine(nusav, "")
            PrintLine(nusav, "POT")
            POT_Save(nusav, PiedR.POT)
            PrintLine(nusav, "FIN")
            For I = 1 To nbAtt
                PrintLine(nusav, "")
                PrintLine(nusav, "  ATT.NUM " & CStr(I))
                ATT_Save_Rea3D(nusav, I)
                PrintLine(nusav, "")
            Next
        End If
        PrintLine(nusav, "")
        PrintLine(nusav, "PLA")
        If PiedR.PLA_numat > 0 Then PrintLine(nusav, "  MAT   " + NomMateriau(PiedR.PLA_numat))
        If PiedR.PLA_nurev > 0 Then PrintLine(nusav, "  REV   " & rev(PiedR.PLA_nurev).nom)
        ' The saved H, B and E come from the entered *_ini values together with the derived sizes.
        PrintLine(nusav, "  H     " + ChgComma(PiedR.PLA_h_ini, PiedR.PLA_h))
        PrintLine(nusav, "  B     " + ChgComma(PiedR.PLA_b_ini, PiedR.PLA_b))
        PrintLine(nusav, "  E     " + ChgComma(PiedR.PLA_e_ini, PiedR.PLA_e))
        PrintLine(nusav, "  'TX   " + ChgComma(PiedR.PLA_tx))
        PrintLine(nusav, "  PRE.E " + ChgComma(PiedR.PRE_e))
        PrintLine(nusav, "  CAL.E " + ChgComma(PiedR.CAL_e))
        PrintLine(nusav, "FIN")
        PrintLine(nusav, "")
        PrintLine(nusav, "TIG")
        TIG_save(nusav, PiedR.TIG)
        PrintLine(nusav, "FIN")
        PrintLine(nusav, "")
        PrintLine(nusav, "BCH")
        BCH_save(nusav, PiedR.BCH)
        PrintLine(nusav, "FIN")
        PrintLine(nusav, "")
        PrintLine(nusav, "SML")
        BET_save(nusav, PiedR.BET)
        PrintLine(nusav, "  B   " + ChgComma(PiedR.SML_b))
        PrintLine(nusav, "  H   " + ChgComma(PiedR.SML_h))
        PrintLine(nusav, "FIN")
        ' Combinations are saved only in full files, so BL12_Load meets CMB and CBA only there.
        If OnSavFicBLF Then
            CBU_Module.CBU_PrintFile(nusav, True)
            CmbAuto_Module.CmbAuto_PrintFile(nusav)
        End If
        If Not Dsav Then
            ' The bolt and section lists are rebuilt from PiedR before they are saved, so they
            ' follow the last calculation.
            A12_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nusav)
            A12_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nusav)
        End If
        FileClose(nusav)
        affmsg(-17, fx)
        If OnSavFicBLF Then OnSaveBLF(fx)
    End Sub
    Public Function BL12_TplCodes(ByRef c As String) As String
        ' An unknown code is returned unchanged.
        BL12_TplCodes = c
        ' After a matching wStrLeft, c is compared without its prefix ('H', not 'PLA.H'), so the
        ' call has removed it.
        If wStrLeft(c, "POT.") Then BL12_TplCodes = POT_TplCodes(c, PiedR.POT) : Exit Function
        If wStrLeft(c, "PLA.") Then
            Select Case c
                Case "H" : BL12_TplCodes = valDIM(PiedR.PLA_h)
                Case "B" : BL12_TplCodes = valDIM(PiedR.PLA_b)
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.PLA_e)
                Case "TX" : BL12_TplCodes = valDIM(PiedR.PLA_tx)
                Case "MAT" : BL12_TplCodes = NomMateriau(PiedR.PLA_numat)
                Case Else
                    If wStrLeft(c, "MAT.") Then
                        BL12_TplCodes = TplCode_Mat(c, PiedR.PLA_numat)
                    End If
            End Select
            Exit Function
        End If
        If wStrLeft(c, "PRE.") Then
            Select Case c
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.PRE_e)
            End Select
            Exit Function
        End If
        If wStrLeft(c, "SML.") Then
            ' Inside SML., a further MAT. prefix goes to the concrete material's codes.
            If wStrLeft(c, "MAT.") Then
                BL12_TplCodes = TplCode_Mat(c, PiedR.BET.numat)
            Else : Select Case c
                    Case "MAT" : BL12_TplCodes = NomMateriau(PiedR.BET.numat)
                    Case "H" : BL12_TplCodes = valDIM(PiedR.SML_h)
                    Case "B" : BL12_TplCodes = valDIM(PiedR.SML_b)
                End Select
            End If : Exit Function
        End If
        If wStrLeft(c, "CAL.") Then
            Select Case c
                Case "E", "T" : BL12_TplCodes = valDIM(PiedR.CAL_e)
            End Select
            Exit Function
        End If
        If wStrLeft(c, "TIG.") Then
            BL12_TplCodes = TIG_TplCodes(c, PiedR.TIG) : Exit Function
        End If
        If wStrLeft(c, "BCH.") Then
            BL12_TplCodes = BCH_TplCodes(c, PiedR.BCH) : Exit Function
        End If
        ' The prefix tests come first, so a code such as TIG.TX never reaches the final Select.
        If wStrLeft(c, "OPT.AFF_") Then BL12_TplCodes = OptAffAtt_TplCodes(c) : Exit Function
        If wStrLeft(c, "MAXREA.") Then BL12_TplCodes = REA3D_MAX_TplCodes(c, PiedR.MaxNb, PiedR.MaxEff) : Exit Function
        Select Case c
            ' The rod count is fixed: one in each corner.
            Case "TIG_N" : BL12_TplCodes = CStr(4) ' NOMBRE DE TIGES, one in each corner of the plate
            Case "TITRE_STRUCTURE" : BL12_TplCodes = TitreStructure
            Case "TITRE_ATTACHE" : BL12_TplCodes = TitreAttache
            Case "NBERR" : BL12_TplCodes = CStr(PiedR.nberr)
            Case "TXTRV", "TX" : BL12_TplCodes = FormatTX(PiedR.txtrv)
        End Select
    End Function
#End Region

#Region "//// ---- SAUVEGARDE DES PARAMETRES D'AFFICHAGE GRAPHIQUE DANS UN FICHIER --- ////"
    '//==============================================
    '//== SAUVEGARDE  ===============================
    '//----------------------------------------------
    Public Sub BL12_OPTGRA_save(ByRef f As String)
        ' Saves only the display options of this joint type.
        Dim ff As Short = FreeFile() : FileOpen(ff, f, OpenMode.Output) : OPTGRA_Save_Cmn(ff, attTYP, "") : FileClose(ff)
    End Sub
    '//----------------------------------------------
    Public Sub BL12_OPTGRA_Load(ByVal f As String)
        ' A bare file name that is not found is looked for in the standard folder, and otherwise
        ' in the program folder.
        If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then If Not FichierExiste(dSTANDARD & f) Then f = dprg & f Else f = dSTANDARD & f
        If Not FichierExiste(f) Then affmsg(-19, f, "", "", "") : Exit Sub
        Dim ff As Short = FreeFile() : FileOpen(ff, f, OpenMode.Input)
        Dim Lin, l As String : Dim div As Boolean : Dim nv, fnot As Short
        While Not EOF(ff)
            ' Commas become points before decoding, so decimal values read the same whatever
            ' separator the file uses.
            Lin = LineInput(ff) : remplace(Lin, ",", ".") : Lin = Trim(Lin)
            If Not StrLeft(Lin, "'", False) And Lin > "" Then
                DecompLineInput(Lin)
                ' A key ending in '*' has the star removed, and the stars inside its value become
                ' spaces.
                If StrRight(xac(1), "*", False) Then remplace(xac(2), "*", " ") : xac(1) = Left(xac(1), Len(xac(1)) - 1)
                xac(1) = UCase(xac(1))
                nv = 10
                Select Case xac(1)
                    Case "MISEPAGE"
                    ' The DIV line records in div whether the layout must be rebuilt; the redraw
                    ' and zoom reset then run once after the loop.
                    Case "DIV" : OPTGRA_Load_LineDiv(div)
                    Case "PEN" : OPTGRA_Load_LinePen()
                    Case "NOTAS" : l = xac(2)
                    Case Else : OPTGRA_Load_Cmn(e_JType.Base_RectTube)
                End Select
            End If
        End While : OptAff_FileName = f : If MnuDer_FicAFF Then saveder(f)
        If div Then redess() : ZoomInit()
        FileClose(ff)
    End Sub
#End Region

#Region "//// ---- IMPRESSION / EDITION --- ////"
    '//==============================================
    '//== EDITION ===================================
    '//----------------------------------------------
    Public Sub BL12_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        ' effmax is cleared once the force data have been printed and is passed on to the
        ' maximum-force report.
        Dim aff(100) As Boolean : Dim effmax As Boolean = True : With AttOptED(attTYP)
            If .lieu Then BL_EdDon_Lieu(rtf)
            If .barSec AndAlso .barSecMat Then ImprMatSel(aff, rtf)
            If .CHAgen Then BL_Ed_CHAgen(e_JType.Base_RectTube, rtf)
            If .CHAeff1 Then REA3D_EdDon(rtf) : effmax = False
            ' The calculation runs before the maximum-force report, because that report reads
            ' MaxNb, MaxNfo and MaxEff as the calculation fills them.
            BL12_calcul()
            If .CmbAuto Then ATT_EdCmbAuto(rtf)
            If .CmbPerso Then editRDMcmb(rtf, 0)
            ' The maximum-force table is skipped when there is only one load case and it is an ELU
            ' case.
            If .EffMax AndAlso Not (nbcas = 1 And nat(1) = e_CaseType.ELU) Then REA3D_EdMax(PiedR.MaxNb, PiedR.MaxNfo, PiedR.MaxEff, rtf, effmax)
        End With
    End Sub
#End Region

#Region "//// ---- NOTES DE CALCUL --- ////"
    '//==============================================
    '//== NOTES DE CALCUL ===========================
    '//----------------------------------------------
    Public Sub BL12_NoteLoad(ByRef f As String)
        'ON OUVRE LE FICHIER DANS CET ETAT : "READ"
        Dim fs As Short = FreeFile() : FileOpen(fs, f, OpenMode.Input) : Dim t As String
        Dim ix, nc As Short : Dim c As String : Dim v(30) As String : Dim vals(30) As Single
        While Not EOF(fs)
            ' c, the line after its first word, is set for each line, and vals holds the numeric
            ' value of every word.
            t = LineInput(fs) : t = Trim(t) : ix = InStr(t, " ") : If ix Then c = Trim(Mid(t, ix)) Else c = ""
            DecompString(t, " ", 30, v, nc)
            For i As Short = 1 To nc : vals(i) = Val(v(i)) : Next i : Dim opt As Single = vals(2)
            ' The first word picks the handler: RES lines are ignored, EDCMN_ lines go to the
            ' shared note options and ED. lines to this joint type's options.
            Select Case v(1)

                Case "RES"
                Case Else
                    If wStrLeft(v(1), "EDCMN_") Then
                        Note_Load_CMN(v, vals)
                    Else
                        If wStrLeft(v(1), "ED.") Then
                            Note_Load_ATTOPT(v, vals, e_JType.Base_RectTube)
                        End If
                    End If

            End Select
        End While
        FileClose(fs)
    End Sub
    '//----------------------------------------------
    Public Sub BL12_NoteSave(ByRef f As String)
        Dim fs As Short = FreeFile() : FileOpen(fs, f, OpenMode.Output)
        ' Writes this joint type's print options, then the page layout when that option is set.
        AttOptED_SaveNote(fs, e_JType.Base_RectTube)
        If EdSavMisePage Then SaveMisePage(fs)
        FileClose(fs)
    End Sub
#End Region

End Module
