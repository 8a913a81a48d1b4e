''' <summary>
''' Models a rectangular plate carrying groups of bolts under an axial force and two moments, with
''' all state held in the shared tool15 record. Inputs come from BL15_Data_Def defaults or from a
''' file read by BL15_Load, and BL15_Save writes the same keys back. BL15_calcul expands each group
''' into bolt coordinates, mirrors them when symmetry is set, then fills the stress plane and its
''' extremes through Calcul_Plaq3D. BL15_graph reruns that calculation before drawing a plan or 3D
''' view, BL15_limstr sizes the view from the same results, and BL15_Ed prints them as a report.
''' </summary>
Module BL15_PlaqBou_NyMxMz

    '-------- template ------
    Private Const attTYP As Short = 15
    ''' <summary>
    ''' Configuration section under which BL15_Data_Def reads every default value through GcfgSng
    ''' and GCfgInt.
    ''' </summary>
    Private Const nprg As String = "ML_ATT15"

    ''' <summary>
    ''' Plate inputs plus the generated bolt list. Bolts sit in slots 1 to Nb of the parallel arrays
    ''' bX, bZ, Bgrp and Bndx; ajout increments Nb before writing, so slot 0 is never filled. Lx and
    ''' Lz are the full plate sizes along X and Z, halved wherever an edge or a corner is needed.
    ''' </summary>
    Public Structure t_PiedPlat_Datas

        Public Lx As Single
        Public Lz As Single

        Public dia As Single
        Public dtr As Single

        ''' <summary>
        ''' Set by BL15_calcul from modeCALCUL, forced to 1 by Calcul_Plaq3D when zero or negative,
        ''' and printed in the report.
        ''' </summary>
        Public eAB As Single 'equivalence traction/compression

        ''' <summary>
        ''' Reset to 0 at the start of every BL15_calcul, so the list is rebuilt from the groups
        ''' each time rather than appended to.
        ''' </summary>
        Public Nb As Short
        ''' <summary>
        ''' bX and bZ hold the bolt centre coordinates on the plate, measured from the plate centre.
        ''' </summary>
        <VBFixedArray(100)> Public bX() As Single
        <VBFixedArray(100)> Public bZ() As Single

        ''' <summary>
        ''' Bgrp is the number of the group a bolt came from and Bndx its running index inside that
        ''' group. Both are stored as Single and read back into Short values by the symmetry pass
        ''' and ajout_ndx.
        ''' </summary>
        <VBFixedArray(100)> Public Bgrp() As Single
        <VBFixedArray(100)> Public Bndx() As Single

        <VBFixedArray(100)> Public Btaux() As Single


        ''' <summary>
        ''' ReDim x(100) gives bounds 0 to 100. BL15_calcul takes UBound(bX) = 100 as the bolt cap.
        ''' A structure cannot declare a parameterless Sub New, so the argument only selects this
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim bX(100)
            ReDim bZ(100)
            ReDim Bgrp(100)
            ReDim Bndx(100)
            ReDim Btaux(100)
        End Sub
        ''' <summary>
        ''' Copies into freshly sized arrays, element by element, because assigning one structure to
        ''' another would leave both sharing the same array objects. The target takes the source's
        ''' bounds, whatever they are.
        ''' </summary>
        Public Sub setFrom(val As t_PiedPlat_Datas)
            Lx = val.Lx
            Lz = val.Lz
            dia = val.dia
            dtr = val.dtr
            '
            eAB = val.eAB
            Nb = val.Nb

            ReDim bX(UBound(val.bX))
            ReDim bZ(UBound(val.bZ))

            ReDim Bgrp(UBound(val.Bgrp))
            ReDim Bndx(UBound(val.Bndx))
            ReDim Btaux(UBound(val.Btaux))

            For i As Integer = 0 To UBound(val.bX)
                bX(i) = val.bX(i)
            Next i
            For i As Integer = 0 To UBound(val.bZ)
                bZ(i) = val.bZ(i)
            Next i
            For i As Integer = 0 To UBound(val.Bgrp)
                Bgrp(i) = val.Bgrp(i)
            Next i
            For i As Integer = 0 To UBound(val.Bndx)
                Bndx(i) = val.Bndx(i)
            Next i
            For i As Integer = 0 To UBound(val.Btaux)
                Btaux(i) = val.Btaux(i)
            Next i
        End Sub
    End Structure

    ''' <summary>
    ''' Complete state of the tool: loads, group descriptions, symmetry flags, plate inputs, results
    ''' and error list. Groups use GRP slots 1 to NbGrp; MAXGRP15 = 3 gives bounds 0 to 3.
    ''' </summary>
    Public Structure t_tool15
        ''' <summary>
        ''' Value 1 makes BL15_calcul set eAB to 15, and any other value sets it to 1. Saved and
        ''' loaded as CAL.MODE, but BL15_Data_Def leaves it unchanged.
        ''' </summary>
        Public modeCALCUL As Short

        ''' <summary>
        ''' Passed to Calcul_Plaq3D as fNy, fMx and fMz. Note that EFF_MX goes in before EFF_MZ,
        ''' unlike the field order here.
        ''' </summary>
        Public EFF_NY As Single
        Public EFF_MZ As Single
        Public EFF_MX As Single

        Public NbGrp As Short
        <VBFixedArray(MAXGRP15)> Public GRP() As t15_grp
        ''' <summary>
        ''' symX mirrors every bolt across X = 0 (x becomes -x) and symZ across Z = 0. Both are
        ''' applied after all groups have been expanded.
        ''' </summary>
        Public symX As Boolean
        Public symZ As Boolean

        Public PlatD As t_PiedPlat_Datas
        Public PlatR As t_PiedPlat_Results

        ''' <summary>
        ''' Error count and messages. BL15_calcul resets the count, BL15_AjErr appends through
        ''' BL_AjErr, and BL15_Graph_LstErr draws them.
        ''' </summary>
        Public nberr As Short
        <VBFixedArray(20)> Public lsterr() As String

        ''' <summary>
        ''' The argument is not used: it sizes the arrays, PlatD's included, to the bounds declared above.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim GRP(MAXGRP15)
            ReDim lsterr(20)
            PlatD = New t_PiedPlat_Datas(0)
        End Sub

        ''' <summary>
        ''' PlatR and each GRP element hold only scalar fields, so plain assignment copies them
        ''' fully. PlatD goes through its own setFrom to get separate arrays.
        ''' </summary>
        Public Sub setFrom(val As t_tool15)
            modeCALCUL = val.modeCALCUL
            EFF_NY = val.EFF_NY
            EFF_MZ = val.EFF_MZ
            EFF_MX = val.EFF_MX
            NbGrp = val.NbGrp
            symX = val.symX
            symZ = val.symZ
            PlatR = val.PlatR
            nberr = val.nberr
            PlatD.setFrom(val.PlatD)
            ReDim lsterr(UBound(val.lsterr))
            ReDim GRP(UBound(val.GRP))
            For i As Integer = 0 To UBound(val.lsterr)
                lsterr(i) = val.lsterr(i)
            Next i
            For i As Integer = 0 To UBound(val.GRP)
                GRP(i) = val.GRP(i)
            Next i
        End Sub
    End Structure

    ''' <summary>
    ''' Upper bound of GRP and the largest group number BL15_Load accepts.
    ''' </summary>
    Public Const MAXGRP15 As Short = 3
    ''' <summary>
    ''' One rectangular grid of bolts. PointX and PointZ multiply the plate half-sizes to place the
    ''' anchor, and 0 centres the grid. The sense fields combine with the anchor to choose the
    ''' stepping direction. BOUdx and BOUdz offset the first bolt from the anchor, BOUnx and BOUnz
    ''' count bolts per direction, and BOUex and BOUez space them.
    ''' </summary>
    Public Structure t15_grp
        Public PointX As Short
        Public PointZ As Short
        Public sensx As Short
        Public BOUdx As Single
        Public BOUnx As Short
        Public BOUex As Single
        '
        Public SensZ As Short
        Public BOUdz As Single
        Public BOUnz As Short
        Public BOUez As Single
    End Structure

    ''' <summary>
    ''' cx, cz and c0 define the stress plane s(x,z) = cx*x + cz*z + c0, which the drawing, the view
    ''' limits and the report all evaluate. MaxTraction is the largest bolt value and MaxCompress
    ''' the lowest corner value. Both start from 0, so MaxTraction is never negative and MaxCompress
    ''' never positive.
    ''' </summary>
    Public Structure t_PiedPlat_Results
        Public cx, cz, c0 As Single
        Public er As Boolean

        Public MaxTraction As Single
        Public MaxCompress As Single

        Public rNy As Single
        Public rMx As Single
        Public rMy As Single
    End Structure

    ''' <summary>
    ''' Module-wide single instance. Constructing it with New(0) allocates every array at load time,
    ''' so BL15_Data_Def and BL15_Load can index GRP and the bolt arrays straight away.
    ''' </summary>
    Public tool15 As t_tool15 = New t_tool15(0)
    ''' <summary>
    ''' Display options copied from OptAffAtt(15) by ini_OA at the start of each BL15_graph.
    ''' BL15_limstr reads whatever the last copy left here.
    ''' </summary>
    Private OA As CMN_PTQ_ATT.t_OptAffAtt

    Public Sub BL15_Load_Cfg()

        OptAffAtt_Gcfg(e_JType.Tool_PlaqNyMxMy)

    End Sub

    ''' <summary>
    ''' Resets the inputs to configuration values, falling back on the literal in each call. With
    ''' those fallbacks the result is a 0.4 by 0.15 plate with one centred group of 4 by 2 bolts
    ''' spaced 0.12 and 0.1. Only group slots 1 to NbGrp are rewritten; modeCALCUL and the bolt list
    ''' keep their values.
    ''' </summary>
    Public Sub BL15_Data_Def()

        Dim p As String
        Dim g As Short

        With tool15.PlatD
            .Lx = GcfgSng(nprg, "PLA.LX", 0.4)
            .Lz = GcfgSng(nprg, "PLA.LY", 0.15)
            .dia = GcfgSng(nprg, "BOU.DIA", 0.012)
            .dtr = GcfgSng(nprg, "BOU.DTR", 0.013)
        End With

        'attention: appelé a partir du button clear of template ou nouveau
        'efforts
        tool15.NbGrp = GCfgInt(nprg, "BOU.NBGRP", 1)
        ' Configuration stores the flags as integers, and any nonzero value turns the symmetry on.
        tool15.symX = GCfgInt(nprg, "SYMX", 0) <> 0
        tool15.symZ = GCfgInt(nprg, "SYMZ", 0) <> 0
        tool15.EFF_NY = GcfgSng(nprg, "EFF.NY", 0)
        tool15.EFF_MZ = GcfgSng(nprg, "EFF.MZ", 0)
        tool15.EFF_MX = GcfgSng(nprg, "EFF.MX", 0)
        '
        For g = 1 To tool15.NbGrp
            ' Builds keys such as GRP1.NX for the configuration. Files written by BL15_Save
            ' separate the same parts with spaces instead, as in GRP 1 NX.
            p = "GRP" & g & "."
            With tool15.GRP(g)
                .PointX = GCfgInt(nprg, p & "POS.X", 0)
                .PointZ = GCfgInt(nprg, p & "POS.Z", 0)
                .sensx = GCfgInt(nprg, p & "SENS.X", 0)
                .SensZ = GCfgInt(nprg, p & "SENS.Z", 0)
                '=====
                .BOUdx = GcfgSng(nprg, p & "DX", 0)
                .BOUnx = GCfgInt(nprg, p & "NX", 4)
                .BOUex = GcfgSng(nprg, p & "EX", 0.12)
                .BOUdz = GcfgSng(nprg, p & "DZ", 0)
                .BOUnz = GCfgInt(nprg, p & "NZ", 2)
                .BOUez = GcfgSng(nprg, p & "EZ", 0.1)
            End With
        Next g

    End Sub

    ''' <summary>
    ''' Rebuilds the bolt list from the groups, then the stress plane. The sortie flag is shared
    ''' with ajout, ajout_ndx and fin_nugrp. Once it turns True the plane has already been computed,
    ''' and this routine must return at once.
    ''' </summary>
    Public Sub BL15_calcul()
        Dim i, ib2, jx, jz As Short
        Dim nugrp, IndeX As Short
        Dim nMAXBOU As Short
        '
        Dim sortie As Boolean = False
        '
        Dim l_bx, L_bz As Single
        '
        Dim Sx, SZ As Single
        Dim sensx, SensZ As Short
        Dim nx, nz As Short
        '
        Dim Xc, Zc As Single
        '
        With tool15
            ' Errors from a previous run are cleared first. The cap nMAXBOU is read from the array
            ' bound, so with New(0) it is 100 and ajout refuses a 101st bolt.
            .nberr = 0
            '
            nMAXBOU = UBound(.PlatD.bX)
            '
            l_bx = .PlatD.Lx / 2
            L_bz = .PlatD.Lz / 2
            '
            .PlatD.Nb = 0
            'coeff de conversion efp vers prs
            Select Case .modeCALCUL
                ' Example: modeCALCUL = 1 gives eAB = 15, while 0, 2 or any other value gives eAB
                ' = 1.
                Case 1 '
                    .PlatD.eAB = 15
                Case Else '
                    .PlatD.eAB = 1
            End Select
            '
            For nugrp = 1 To .NbGrp
                ' nugrp is passed ByRef to ajout below, which reads it but does not change it, so
                ' the With target stays on this group.
                With .GRP(nugrp)
                    '======
                    'calcul des sym par rapport au centre et au sens
                    '-------
                    IndeX = 0 'index des boulons
                    ' The step direction is minus the product of anchor and user sense. With the
                    ' anchor on the +X edge (PointX = 1) and sensx = 1, bolts step towards -X,
                    ' into the plate. A zero product, from a centred anchor or a zero sense, falls
                    ' back to +1.
                    sensx = (-.PointX * .sensx)
                    If sensx = 0 Then sensx = 1
                    SensZ = (-.PointZ * .SensZ)
                    If SensZ = 0 Then SensZ = 1
                    '--------
                    nx = .BOUnx
                    ' A count of 0 is treated as 1, so every group yields at least one row and one
                    ' column.
                    If nx = 0 Then nx = 1
                    nz = .BOUnz
                    If nz = 0 Then nz = 1
                    '

                    'Sx et Sz donne centre du 1er boulon
                    Sx = .PointX * l_bx + .BOUdx * (sensx)
                    ' Example: PointX = 1, Lx = 0.4, BOUdx = 0.05 and step -1 give Sx = 0.2 - 0.05
                    ' = 0.15, then 0.03 and -0.09 with BOUex = 0.12.
                    SZ = .PointZ * L_bz + .BOUdz * (SensZ)
                    '
                    If .PointX = 0 Then Sx = Sx - (nx - 1) * .BOUex / 2
                    ' A centred grid is shifted back by half its span. With the defaults nx = 4
                    ' and ex = 0.12, Sx = -0.18 and the bolts fall at -0.18, -0.06, 0.06 and 0.18.
                    ' With nz = 2 and ez = 0.1 they fall at Z = -0.05 and 0.05, giving eight
                    ' bolts.
                    If .PointZ = 0 Then SZ = SZ - (nz - 1) * .BOUez / 2
                    '
                    Xc = Sx
                    ' X is the outer loop and Z the inner one, so bolts are stored column by
                    ' column: (-0.18,-0.05), (-0.18,0.05), (-0.06,-0.05) and so on.
                    For jx = 1 To nx
                        Zc = SZ
                        For jz = 1 To nz
                            ajout(sortie, IndeX, ib2, Xc, nMAXBOU, nugrp, Zc) 'IP, VF
                            ' A full table has already made ajout compute the plane through
                            ' fin_nugrp, so nothing more may be added.
                            If sortie Then Exit Sub
                            Zc = Zc + .BOUez * SensZ
                        Next jz
                        Xc = Xc + .BOUex * (sensx)
                    Next jx
                End With
                '----
            Next nugrp    'boucle sur groupes de boulons
            '------------- Symetrie --
            If .symX Then
                ' The For bounds are fixed when the loop starts, so only bolts that existed before
                ' this pass are visited and the appended mirrors are not mirrored again. A bolt on
                ' X = 0 maps onto itself, and ajout drops it as a duplicate.
                For i = .PlatD.Nb To 1 Step -1
                    Xc = -.PlatD.bX(i)
                    Zc = .PlatD.bZ(i)
                    nugrp = .PlatD.Bgrp(i)
                    ajout_ndx(sortie, IndeX, ib2, nugrp, Xc, nMAXBOU, Zc) 'IP, VF
                    If sortie Then Exit Sub
                Next i    'bou
            End If
            ''
            If .symZ Then
                ' This pass runs after the X mirror and includes its output. With both flags, a
                ' bolt at (0.1, 0.05) yields four: (0.1,0.05), (-0.1,0.05), (-0.1,-0.05) and
                ' (0.1,-0.05).
                For i = .PlatD.Nb To 1 Step -1
                    Xc = .PlatD.bX(i)
                    Zc = -.PlatD.bZ(i)
                    nugrp = .PlatD.Bgrp(i)
                    ajout_ndx(sortie, IndeX, ib2, nugrp, Xc, nMAXBOU, Zc) 'IP, VF
                    If sortie Then Exit Sub
                Next i    'bou
            End If
            ' Normal completion: sortie is still False here, so fin_nugrp computes the plane from
            ' the finished list.
            fin_nugrp(sortie)
        End With 'tool15
        '
    End Sub
    ''' <summary>
    ''' Reached at the end of BL15_calcul, or from ajout when the bolt table is full. It computes
    ''' the plane once if sortie was still False, then sets sortie so callers stop adding.
    ''' </summary>
    Public Sub fin_nugrp(ByRef sortie As Boolean)
        ' This guard stops a second computation when ajout has already called this routine on an
        ' overflow.
        If sortie = False Then
            'sortie =true calcul non demarré
            Calcul_Plaq3D(tool15.PlatD, tool15.EFF_NY, tool15.EFF_MX, tool15.EFF_MZ, tool15.PlatR)
        End If
        sortie = True

    End Sub
    '
    Public Sub ajout_ndx(ByRef sortie As Boolean, ByRef IndeX As Short, ByRef ib2 As Short, ByRef nugrp As Short, ByRef X As Single, ByRef nMAXBOU As Short, ByRef Z As Single)
        'ajoute le point(s,t) au tableau BOU
        'Verifie si le point(x,z) n'est pas deja présent
        'MODE Pt 3D en entrée
        '

        IndeX = 0
        'calcul de l'index du groupe
        With tool15.PlatD
            ' Entry point for mirrored bolts, which keep the group of their source. The new index
            ' is one more than the largest Bndx already stored for that group, found by scanning
            ' the whole list; a group holding indices 1 to 8 gives its first mirror index 9. ajout
            ' performs the increment.
            For ib2 = 1 To .Nb
                If nugrp = .Bgrp(ib2) Then
                    IndeX = maxi(IndeX, .Bndx(ib2))
                End If
            Next ib2
        End With

        ajout(sortie, IndeX, ib2, X, nMAXBOU, nugrp, Z) 'IP, VF
    End Sub
    '
    Public Sub ajout(ByRef sortie As Boolean, ByRef IndeX As Short, ByRef ib2 As Short, ByRef X As Single, ByRef nMAXBOU As Short, ByRef nugrp As Short, ByRef Z As Single)
        '
        IndeX = IndeX + 1
        'si le point existe dejà on l'elimine
        With tool15.PlatD
            ' Appends (X, Z) with group nugrp and index IndeX + 1 unless a bolt with exactly equal
            ' Single coordinates already exists. Positions differing only by rounding are both
            ' kept. IndeX is incremented before the duplicate test, so a dropped bolt still uses
            ' up an index number.
            For ib2 = 1 To .Nb
                If X = .bX(ib2) And Z = .bZ(ib2) Then
                    Exit Sub
                End If
            Next ib2
            '
            If .Nb < nMAXBOU Then
                ' Nb can grow up to nMAXBOU, filling slots 1 to 100.
                .Nb = .Nb + 1
                .bX(.Nb) = X
                .bZ(.Nb) = Z
                .Bgrp(.Nb) = nugrp
                .Bndx(.Nb) = IndeX
            Else
                'max boulon dépassé
                BL15_AjErr("#-613#", "#-267#")
                fin_nugrp(sortie)
            End If
        End With

        '
    End Sub
    '
    Public Sub Calcul_Plaq3D(ByRef d As t_PiedPlat_Datas, ByRef fNy As Single, ByRef fMx As Single, ByRef fMz As Single, ByRef r As t_PiedPlat_Results)
        'convertir en prs
        Dim i, jx, jz As Short
        ' Fills r from the bolt list and fNy. Surf is one bolt's cross-section, pi*dia^2/4, which
        ' is about 1.131e-4 for dia = 0.012. Because d is ByRef, resetting eAB writes back into
        ' tool15.PlatD. cx and cz are set to 0, so c0 alone fixes the stress everywhere.
        Dim nb As Short
        Dim Surf, surfp As Single
        Dim lx, lz As Single
        Dim x, z As Single
        Dim l_bx, L_bz As Single
        Dim xx, zz As Single
        Dim qq As Single
        '
        Surf = (3.14159265358979 * ((d.dia) ^ 2) / 4)

        nb = d.Nb
        surfp = (3.14159265358979 * ((d.dtr) ^ 2) / 4)
        '**********************************************
        'coefficient d'equivalence
        If d.eAB <= 0 Then d.eAB = 1
        '
        lx = d.Lx
        lz = d.Lz
        '
        l_bx = d.Lx / 2
        L_bz = d.Lz / 2
        '
        r.cx = 0
        r.cz = 0
        'c0
        Select Case Math.Sign(fNy)
            ' Math.Sign returns -1, 0 or 1, so exactly one case runs.
            Case 0
                r.c0 = 0
            Case Is > 0
                ' Example: fNy = 10 on a 0.4 by 0.15 plate gives c0 = 10 / 0.06, about 166.7.
                r.c0 = fNy / (lx * lz)
            Case Is < 0
                ' Example: fNy = -10 on 8 bolts of diameter 0.012 gives c0 = -10 / 8 / 1.131e-4,
                ' about -11052.
                r.c0 = fNy / nb / Surf
        End Select
        '
        r.MaxTraction = 0
        r.MaxCompress = 0
        ' Each bolt's plane value is taken against a starting 0. With no bolts, MaxTraction stays
        ' 0.
        For i = 1 To d.Nb
            xx = d.bX(i)
            zz = d.bZ(i)
            qq = xx * r.cx + zz * r.cz + r.c0
            r.MaxTraction = maxi(r.MaxTraction, qq)
        Next i
        '
        For jx = -1 To 1 Step 2
            ' jx and jz take only -1 and +1, so the four plate corners (±Lx/2, ±Lz/2) are tested.
            ' A positive c0 leaves MaxCompress at 0.
            x = jx * l_bx
            For jz = -1 To 1 Step 2
                z = jz * L_bz
                qq = x * r.cx + z * r.cz + r.c0
                r.MaxCompress = mini(r.MaxCompress, qq)
            Next jz
        Next jx
        '------------
    End Sub
    ''' <summary>
    ''' Must run before OA is read. BL15_graph calls it first, and BL15_limstr relies on the copy it
    ''' leaves.
    ''' </summary>
    Private Sub ini_OA()
        OA = OptAffAtt(15)
        BL_ini_OA(e_JType.Tool_PlaqNyMxMy)
    End Sub

    ''' <summary>
    ''' Recomputes bolts and plane, prepares the device and title block, sets the view window, then
    ''' draws one of two views. Mode 0 draws the plan with bolt circles and optional dimension
    ''' chains. Mode 1 draws the 3D view, where plane values are scaled and drawn as heights over
    ''' the plate outline.
    ''' </summary>
    Public Sub BL15_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        Dim Cota As New t_NewCotation(0)
        Dim lstP00() As g3d.point3d
        Dim n00 As Short
        ' Sized 0 to 102 so the dimension routines can hold up to 100 bolt coordinates plus the
        ' two plate edges.
        Dim lstPcota(102) As Math2d.point2D
        Dim xy(102) As Single
        Dim lstPLAC() As g3d.point3d
        Dim L_cota As Math2d.t_line2d
        Dim nbPcota As Short
        Dim x1, y1 As Single
        Dim x2, y2, xv, yv As Single
        Dim z1, z2 As Single
        Dim decalageCota As Single
        Dim xcot, ycot As Single
        Dim r As Single
        Dim ib2 As Short
        Dim pp As g3d.point3d
        Dim ppMin As g3d.point3d
        Dim v1 As Single
        Dim Fmini, Xmini As Single
        Dim P_H, P_B, P_1v As g3d.point3d

        ' Distance from the plate edge to the dimension lines, passed to every VPLA_ routine.
        decalageCota = 0.05

        ini_OA()

        ' Recomputing here keeps the picture in step with the inputs. It also rebuilds Nb and
        ' clears the error list on every drawing.
        BL15_calcul() 'calcul des moments dans les boulons

        G_Gzon = False
        Ginit(qtyp, qfic)

        If qtyp = e_Periph_graph.ecran Then Gclear()
        LicenseEDU_GraphicMSG()
        Select Case OA.ModeDessin
            Case 0
                VuePers = False
                MiseEnPage_MargeDEF(e_JType.Tool_PlaqNyMxMy)
            Case 1
                VuePers = True
                G3D_InitCoefView()
        End Select
        Gdegre()
        G_Gzon = False
        '=========================
        If Math.Abs(qtyp) <> e_Periph_graph.e_minigr Then
            ' The title block, header text and error list are skipped for the mini view.
            Select Case Template.Aff_Tpl(nutpl)
                Case e_tpl_type.BA_Norm
                    TPL_draw(qtyp)
                Case e_tpl_type.ML_Norm
                    MLcartouche(qtyp)
                Case e_tpl_type.Auc
                    Aff_Titre_Graphique(qtyp)
            End Select
            If Template.Aff_Tpl(nutpl) <> e_tpl_type.BA_Norm Then
                Gpoint(0, 99)
                glorg(e_lorg.sup_gauche)
                Gtrait(TPLtxt)
                Gcsize(3, 0.6)
                ' Errors are listed only when the display option allows some and BL15_calcul
                ' logged at least one.
                If OA.Aff_NbErr > 0 And tool15.nberr > 0 Then BL15_Graph_LstErr()
            End If
        End If
        '====================
        'Calcul des limites
        If NoZoomAuto = False Then BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        ' Automatic limits are recomputed unless NoZoomAuto is set; otherwise the current zoom
        ' window is kept.
        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        '====================

        x1 = tool15.PlatD.Lx / 2
        ' x1 and z1 are the plate half-sizes. The 3D branch later reuses them for corner and bolt
        ' coordinates, so read them as half-sizes only before that point.
        z1 = tool15.PlatD.Lz / 2

        'boulon
        r = (tool15.PlatD.dia / 2)


        ' lstP00 uses slots 1 and 2 for zero crossings on the outline, and lstPLAC uses slots 1 to
        ' 4 for the plate corners.
        ReDim lstP00(2)
        ReDim lstPLAC(4)

        Select Case OA.ModeDessin
            Case 0 'Plan--------------------
                ' In the plan view, plate X runs across and plate Z runs up the page. Bolt circles
                ' are drawn with radius dia/2.
                Grectangle(-x1, x1, -z1, z1, 0, 0)

                For ib2 = 1 To tool15.PlatD.Nb
                    Gcercle(tool15.PlatD.bX(ib2), tool15.PlatD.bZ(ib2), r)
                Next ib2

                If OA.Axe Then
                    PEN_set(penAXE, False, False)
                    GLine(-x1, 0, x1, 0)
                    GLine(0, -z1, 0, z1)
                    GDrawStyle(e_drawstyle.plein)
                End If


                'COTA-------------------
                If OA.AffCota = False Then Exit Sub
                '/////////////////////////////
                '--------------------------------------
                If OA.VPLA_bou_CotH Then VPLA_bou_CotH(nbPcota, xy, x1, lstPcota, xv, ib2, ycot, yv, z1, decalageCota, L_cota, Cota)
                '---------------------------------------
                If OA.VPLA_bou_cotV Then VPLA_bou_cotV(nbPcota, xy, xcot, xv, x1, decalageCota, lstPcota, yv, L_cota, Cota, z1, ib2)
                '---------------------------------------
                If OA.VPLA_pla_CotV Then VPLA_pla_CotV(nbPcota, xcot, yv, z1, lstPcota, xv, x1, decalageCota, L_cota, Cota)
                '
                '---------------------------------------
                If OA.VPLA_pla_CotH Then VPLA_pla_CotH(ycot, yv, z1, decalageCota, lstPcota, xv, x1, L_cota, Cota, nbPcota)


            ' 3D view: the plate lies at height 0, and plane values become vertical offsets scaled
            ' by v1.
            Case 1 '3D--------------------
                '-----------------------
                If OA.Pers_RepereXYZ Then ATT_AffRepereXYZ(1)
                ' ajout des Axes---
                If OA.Axe Then
                    PEN_set(penAXE, False, False)
                    Gmove3D(-x1, 0, 0) : Gdraw3D(x1, 0, 0)
                    Gmove3D(0, 0, -z1) : Gdraw3D(0, 0, z1)
                    GDrawStyle(e_drawstyle.plein)
                End If
                '--------------------
                Gtrait(PlaTrait)
                ' Fills lstPLAC with the four corners, which the loops below walk in order.
                LstP3D_RECTxz_y(0, -x1, -z1, x1, z1, lstPLAC, 0)
                GdrawLstP3D(4, lstPLAC)
                'BLOCAGE-------------------
                PEN_set(penBOU, False, False)
                For ib2 = 1 To tool15.PlatD.Nb
                    Gcercle3D_y(tool15.PlatD.bX(ib2), 0, tool15.PlatD.bZ(ib2), r, 24)
                Next ib2

                'PLAN EFP - visible ou caché----------------
                'Echelle
                v1 = maxi(tool15.PlatR.MaxTraction, Math.Abs(tool15.PlatR.MaxCompress))
                ' When both extremes are 0, the divisor 1 avoids a division by zero.
                If v1 = 0 Then v1 = 1
                ' The scale makes the largest extreme as tall as the plate's smaller side.
                ' Example: half-sizes 0.2 and 0.075 give 0.15; with c0 = 166.7, v1 = 0.15 / 166.7
                ' = 0.0009, and the ordinate is 166.7 * 0.0009 = 0.15.
                v1 = mini(x1, z1) * 2 / v1

                PEN_set(penEFP, False, False)

                ' Corner ordinates: negative values are drawn solid, and positive ones only dashed
                ' when hidden lines are enabled.
                For ib2 = 1 To 4
                    x1 = lstPLAC(ib2).x
                    z1 = lstPLAC(ib2).Z
                    y1 = x1 * tool15.PlatR.cx + z1 * tool15.PlatR.cz + tool15.PlatR.c0
                    '-
                    Select Case Math.Sign(y1)
                        Case Is < 0 'on trace l'ep
                            GlineXZ_z01(x1, z1, 0, y1 * v1)
                        Case Is > 0 'point cote
                            'surf cachee---
                            If OA.Pers_LigneCaché Then
                                GDrawStyle(e_drawstyle.Tiret)
                                GlineXZ_z01(x1, z1, 0, y1 * v1)
                                GDrawStyle(e_drawstyle.plein)
                            End If
                    End Select
                Next ib2

                'EFP------
                'ep max
                Fmini = 0
                ' Positive values are drawn at each bolt. Fmini ends up holding the largest of
                ' them and pp the top of that ordinate, where the label goes.
                PEN_set(penEFP, False, False)
                For ib2 = 1 To tool15.PlatD.Nb
                    x1 = tool15.PlatD.bX(ib2)
                    z1 = tool15.PlatD.bZ(ib2)
                    y1 = x1 * tool15.PlatR.cx + z1 * tool15.PlatR.cz + tool15.PlatR.c0
                    '-
                    If y1 > 0 Then 'point cote
                        GlineXZ_z01(x1, z1, 0, y1 * v1)
                        If y1 > Fmini Then
                            Fmini = y1
                            pp = XYZ_Point3D(x1, y1 * v1, z1)
                        End If
                    End If
                Next ib2

                If Fmini > 0 Then
                    GmoveP3D(pp)
                    glorg(e_lorg.inf_milieu)
                    gldir(0)
                    Gtrait(TxtTrait)
                    ' Multiplying by the bolt area turns the largest bolt stress into a force. For
                    ' example, 166.7 times 1.131e-4 is about 0.0189.
                    glabel(Format_EFP(Fmini * (3.14159265358979 * tool15.PlatD.dia ^ 2 / 4), False, e_ZeroMode.formated))
                End If

                'afficher le diagramme du tiers sup / plan
                PEN_set(penEFP, False, False)
                ' Walks the outline edges 1-2, 2-3, 3-4, then 4-1 to close it.
                For ib2 = 1 To 4


                    If ib2 < 4 Then
                        x1 = lstPLAC(ib2).x
                        z1 = lstPLAC(ib2).Z
                        x2 = lstPLAC(ib2 + 1).x
                        z2 = lstPLAC(ib2 + 1).Z
                    Else
                        x1 = lstPLAC(4).x
                        z1 = lstPLAC(4).Z
                        x2 = lstPLAC(1).x
                        z2 = lstPLAC(1).Z
                    End If

                    y1 = x1 * tool15.PlatR.cx + z1 * tool15.PlatR.cz + tool15.PlatR.c0
                    y2 = x2 * tool15.PlatR.cx + z2 * tool15.PlatR.cz + tool15.PlatR.c0

                    ' Xmini starts at 0 by default initialisation, so only negative corner values
                    ' are tracked, together with the drawn point for the label.
                    If y1 < 0 And y1 < Xmini Then
                        Xmini = y1
                        ppMin = XYZ_Point3D(x1, y1 * v1, z1)
                    End If
                    P_H = XYZ_Point3D(x1, y1 * v1, z1)
                    If y2 < 0 And y2 < Xmini Then
                        Xmini = y2
                        ppMin = XYZ_Point3D(x2, y2 * v1, z2)
                    End If
                    P_B = XYZ_Point3D(x2, y2 * v1, z2)
                    '---
                    If y1 <= 0 And y2 <= 0 Then
                        'les 2 points sont dessous le plan
                        GlineP3D(P_H, P_B)
                    ElseIf y1 >= 0 And y2 >= 0 Then
                        'les 2 points sont au dessus du plan
                        If OA.Pers_LigneCaché Then
                            ' An edge entirely on the positive side shows only as a dashed line,
                            ' and only when hidden lines are enabled.
                            GDrawStyle(e_drawstyle.Tiret)
                            GlineP3D(P_H, P_B)
                            GDrawStyle(e_drawstyle.plein)
                        End If
                    ElseIf y1 * y2 <> 0 Then
                        'on recherche le 3ème point
                        'les 2 points sont de part et d'autre du  plan
                        If y1 > y2 Then
                            ' Swapping by value puts the negative end first, so P_H to the
                            ' crossing is the solid part and the crossing to P_B the dashed part.
                            swap(y1, y2)
                            swapP3D(P_H, P_B)
                        End If
                        'le point de cote 0 est 1er
                        P_1v = Line2P3D_PY0(P_H, P_B)
                        ' The crossing point is kept for the neutral line drawn after the loop.
                        add_p00(n00, lstP00, P_1v) 'n00 +1 et si=1 alors n00 = 2 donc VF
                        'partie dessous
                        GlineP3D(P_H, P_1v)
                        'partie dessus
                        If OA.Pers_LigneCaché Then
                            GDrawStyle(e_drawstyle.Tiret)
                            GlineP3D(P_1v, P_B)
                            GDrawStyle(e_drawstyle.plein)
                        End If

                    End If
                Next ib2    'sur lstPLAC

                ' When exactly two edges were crossed, joining the two points draws the zero line
                ' across the plate.
                If n00 = 2 Then
                    GlineP3D(lstP00(1), lstP00(2))
                End If

                'EFP max traction
                If Xmini < 0 Then
                    ' The label shows -Xmini, the largest compression magnitude, as a pressure.
                    GmoveP3D(ppMin)
                    glorg(e_lorg.sup_milieu)
                    gldir(0)
                    Gtrait(TxtTrait)
                    glabel(Format_PRS(-Xmini, False))
                End If

                '///
        End Select
        '----------------

    End Sub

    ''' <summary>
    ''' Appends up to two points in slots 1 and 2 of lst00. Further points are ignored, so n00 never
    ''' exceeds 2.
    ''' </summary>
    Public Sub add_p00(ByRef n00 As Short, ByRef lst00() As g3d.point3d, ByRef p00 As g3d.point3d)
        'ajouter un pt
        If n00 = 2 Then Exit Sub
        n00 = n00 + 1
        lst00(n00) = p00
    End Sub

    ''' <summary>
    ''' Horizontal dimension chain above the plate. All bolt X coordinates plus the plate edges -x2
    ''' and x2 are sorted and placed on one line. Each segment then measures an edge-to-bolt or
    ''' bolt-to-bolt distance.
    ''' </summary>
    Public Sub VPLA_bou_CotH(ByRef nbPcota As Short, ByRef xy() As Single, ByRef x2 As Single, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef i As Short, ByRef ycot As Single, ByRef yv As Single, ByRef z2 As Single, ByRef decalageCota As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As t_NewCotation)
        'Cotation LARGEUR     PRS
        nbPcota = tool15.PlatD.Nb
        ' Nb copied values plus two edges reach at most 102, which matches the sizes of xy and
        ' Pcota in BL15_graph.
        Mat1S_Copy(nbPcota, tool15.PlatD.bX, xy)
        nbPcota = nbPcota + 1 : xy(nbPcota) = -x2
        nbPcota = nbPcota + 1 : xy(nbPcota) = x2
        ' Sorts the values ascending, with 0.0001 passed as a tolerance so the chain runs left to
        ' right.
        TriSng(nbPcota, xy, True, 0.0001)
        For i = 1 To nbPcota
            With Pcota(i)
                .x = xv + xy(i)
                .y = ycot
            End With
        Next i
        ' The line sits decalageCota above the top edge. With z2 = 0.075 and 0.05, that is yv +
        ' 0.125.
        ycot = yv + z2 + decalageCota
        L_cota.Deb = xy2p(0, ycot)
        L_cota.Fin = xy2p(1, ycot)
        '
        Cota.setFrom(pt_NewCotation(L_cota.Deb, L_cota.Fin, nbPcota, Pcota))
        Gcsize(4 * OA.Cota_Csize, 0.6)
        ' cota
        GNewCotation(Cota, decalageCota - 0.04, 0.01, -1, OA.LngCotaCourt, 4)
    End Sub
    ''' <summary>
    ''' Vertical chain to the right of the plate, built the same way from bZ and the edges -z2 and
    ''' z2.
    ''' </summary>
    Public Sub VPLA_bou_cotV(ByRef nbPcota As Short, ByRef xy() As Single, ByRef xcot As Single, ByRef xv As Single, ByRef x2 As Single, ByRef decalageCota As Single, ByRef Pcota() As Math2d.point2D, ByRef yv As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As t_NewCotation, ByRef z2 As Single, ByRef i As Short)
        'Cotation LHAUEUR      PRS
        nbPcota = tool15.PlatD.Nb
        Mat1S_Copy(nbPcota, tool15.PlatD.bZ, xy)
        nbPcota = nbPcota + 1 : xy(nbPcota) = -z2
        nbPcota = nbPcota + 1 : xy(nbPcota) = z2
        TriSng(nbPcota, xy, True, 0.0001)
        ' Placed decalageCota to the right of the edge, at xv + x2 + 0.05 with the defaults.
        xcot = xv + x2 + decalageCota
        For i = 1 To nbPcota
            With Pcota(i)
                .x = xcot
                .y = yv + xy(i)
            End With
        Next i
        '
        L_cota.Deb = xy2p(xcot, 0)
        L_cota.Fin = xy2p(xcot, 1)
        '
        Cota.setFrom(pt_NewCotation(L_cota.Deb, L_cota.Fin, nbPcota, Pcota))
        '
        Gcsize(4 * OA.Cota_Csize, 0.6)

        GNewCotation(Cota, decalageCota - 0.04, 0, -1, OA.LngCotaCourt, 2)

    End Sub
    '
    Public Sub VPLA_pla_CotV(ByRef nbPcota As Short, ByRef xcot As Single, ByRef yv As Single, ByRef z2 As Single, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef x2 As Single, ByRef decalageCota As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As t_NewCotation)
        'Cotation hauteur de plan          prs
        nbPcota = 2
        ' Overall plate height, from -z2 to z2, as a two-point chain.
        Pcota(1).x = xcot : Pcota(1).y = yv - z2
        Pcota(2).x = xcot : Pcota(2).y = yv + z2
        ' The chain line sits to the left of the plate, decalageCota beyond the edge.
        xcot = xv - x2 - decalageCota
        L_cota.Deb = xy2p(xcot, 0)
        L_cota.Fin = xy2p(xcot, 1)
        '
        Cota.setFrom(pt_NewCotation(L_cota.Deb, L_cota.Fin, nbPcota, Pcota))
        '
        Gcsize(4 * OA.Cota_Csize, 0.6)
        GNewCotation(Cota, decalageCota - 0.02, 0.01, -1, OA.LngCotaCourt, 8)
    End Sub
    '
    Public Sub VPLA_pla_CotH(ByRef ycot As Single, ByRef yv As Single, ByRef z2 As Single, ByRef decalageCota As Single, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef x2 As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As t_NewCotation, ByRef nbPcota As Short)
        'cotation longueur plan               prs
        ycot = yv - z2 - decalageCota
        ' Overall plate length, from -x2 to x2, on a line decalageCota below the bottom edge.
        Pcota(1).x = xv - x2 : Pcota(1).y = ycot
        nbPcota = 2
        Pcota(2).x = xv + x2 : Pcota(2).y = ycot
        '
        L_cota.Deb = xy2p(0, ycot)
        L_cota.Fin = xy2p(1, ycot)
        '
        Cota.setFrom(pt_NewCotation(L_cota.Deb, L_cota.Fin, nbPcota, Pcota))
        '
        Gcsize(4 * OA.Cota_Csize, 0.6)
        ' The two xy2p points only give the line its direction: (0,y) to (1,y) is horizontal at
        ' height ycot.
        GNewCotation(Cota, 0.01, 0.01, -1, OA.LngCotaCourt, 6)
        '
    End Sub

    '------------------------------
    Public Sub BL15_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        '
        Dim bo As Boolean
        Dim i, jx, jz As Short
        Dim x1, y1 As Single
        Dim l_bx, L_bz As Single
        Dim Xminv, Xmaxv, Yminv, Ymaxv As Single
        Dim Zminv, Zmaxv As Single
        Dim Px, Pz As Single
        Dim xx, zz As Single
        Dim cc As Single
        Dim qq As Single
        Dim v1 As Single
        Dim z As Single
        Dim Pplan As g3d.point3d
        ' Returns the drawing window for the current results. The height axis uses the same scale
        ' as BL15_graph, so the tallest ordinate equals the plate's smaller side. Plan mode uses
        ' plate and bolt extents. 3D mode projects the eight corners of the box spanning X, scaled
        ' height and Z, then takes their 2D bounds. OA margins are added last.
        l_bx = tool15.PlatD.Lx / 2
        L_bz = tool15.PlatD.Lz / 2
        '------ echelle
        v1 = maxi(tool15.PlatR.MaxTraction, Math.Abs(tool15.PlatR.MaxCompress))
        ' No results yet, or all zero, gives a scale of 1.
        If v1 > 0 Then
            cc = mini(l_bx, L_bz) * 2 / v1
        Else
            cc = 1
        End If
        '
        'Boulons
        With tool15.PlatD
            ' Limits start at the plate edges, and bolts placed beyond the plate widen them.
            Xmaxv = l_bx : Xminv = -Xmaxv
            Zmaxv = L_bz : Zminv = -Zmaxv
            '
            For jx = -1 To 1 Step 2
                ' Yminv and Ymaxv start at 0 by default initialisation, so the height range always
                ' includes the plate at 0.
                x1 = jx * l_bx
                For jz = -1 To 1 Step 2
                    y1 = jz * L_bz
                    qq = x1 * tool15.PlatR.cx + y1 * tool15.PlatR.cz + tool15.PlatR.c0
                    Yminv = mini(Yminv, qq) : Ymaxv = maxi(Ymaxv, qq)
                Next jz
            Next jx

            'limites des boulons
            For i = 1 To .Nb
                ' In plan mode, Z plays the role of the vertical page axis.
                Xminv = mini(Xminv, .bX(i)) : Xmaxv = maxi(Xmaxv, .bX(i))
                Zminv = mini(Zminv, .bZ(i)) : Zmaxv = maxi(Zmaxv, .bZ(i))
            Next i
        End With
        'Ep------------------------
        Ymaxv = maxi(Ymaxv, tool15.PlatR.MaxTraction)
        ' Heights are scaled here so they match the ordinates drawn by BL15_graph.
        Yminv = Yminv * cc : Ymaxv = Ymaxv * cc
        '
        Select Case OA.ModeDessin
            Case 0
                Xmax = Xmaxv : Xmin = Xminv
                Ymax = Zmaxv : Ymin = Zminv
            Case 1
                ' Px and Pz are half-spans and xx and zz are centres, so xx ± Px and zz ± Pz reach
                ' the box faces.
                Px = (Xmaxv - Xminv) / 2
                xx = (Xmaxv + Xminv) / 2
                Pz = (Ymaxv - Yminv) / 2
                zz = (Ymaxv + Yminv) / 2
                z = (Zmaxv - Zminv) / 2
                cc = (Zminv + Zmaxv) / 2
                bo = False
                For jx = -1 To 1 Step 2
                    For jz = -1 To 1 Step 2
                        For i = -1 To 1 Step 2
                            Pplan = XYZ_Point3D(xx + Px * jx, zz + Pz * jz, z * i)
                            With G3D_Point3DtoPoint2D(Pplan)
                                ' The first projected corner seeds all four bounds, and the others
                                ' widen them through maxmin.
                                If bo = False Then
                                    Xmin = .x : Xmax = .x
                                    Ymin = .y : Ymax = .y
                                    bo = True
                                Else
                                    maxmin(.x, Xmax, Xmin, True)
                                    maxmin(.y, Ymax, Ymin, True)
                                End If
                            End With
                        Next i
                    Next jz
                Next jx
        End Select
        ' Margins are applied after the choice of mode, so both views receive them.
        Xmax = Xmax + OA.MargeD : Xmin = Xmin - OA.MargeG
        Ymax = Ymax + OA.MargeS : Ymin = Ymin - OA.MargeI

    End Sub

    ''' <summary>
    ''' Selects this tool type and resets the inputs to configuration defaults.
    ''' </summary>
    Public Sub BL15_Init(Optional ByRef fRedess As Boolean = False)
        ATT_typ = e_JType.Tool_PlaqNyMxMy
        BL15_Data_Def()

        ' The zoom call runs only when the caller asks for a redraw.
        If fRedess Then cmdZoom(0, False)

    End Sub

    ''' <summary>
    ''' Writes the report into rtf: a table of plate, bolt and load inputs, a table of the stress
    ''' plane and its extremes, then one row per bolt. It reads PlatD and PlatR as the last
    ''' BL15_calcul left them and does not recompute.
    ''' </summary>
    Public Sub BL15_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim My, dia As Single
        Dim Fi, Mxi, ep, s1 As Single
        Dim s1max As Single
        Dim i As Short
        Dim colTrac, colNdx, colGrp As Short
        '-------------
        rtfPtitre(rtf, "#042#", "", False, False, False, False, False, False)
        rtfSTL(rtf, 1) 'normal
        'TAB-----------------
        '---------------
        RTFTab_LineStart(rtf, "#-518#", True, False, 7, 2, "-320", 7)
        RTFTab_Line(rtf, "#-656#", "", "", "", 0, "")
        '****-
        dia = (3.14159265358979 * tool15.PlatD.dia ^ 2 / 4)
        'TAB-----------------
        RTFTab_LineDIM(rtf, "- #-654#", tool15.PlatD.Lx, "", 0)
        RTFTab_LineDIM(rtf, "- #-715#", tool15.PlatD.Lz, "", 0)
        '---------------
        RTFTab_Line(rtf, "- équivalence traction/compression", CStr(tool15.PlatD.eAB), "", "", 0, "")
        '---------------
        RTFTab_Line(rtf, "#-613#", "", "", "", 0, "")
        RTFTab_LineDIM(rtf, "- #-732# #-613#", tool15.PlatD.dia, "", 0)
        RTFTab_LineDIM(rtf, "- #-732# #-735#", tool15.PlatD.dtr, "", 0)
        RTFTab_Line(rtf, "- #-473# #-456#", CStr(tool15.NbGrp), "", "", 0, "")
        RTFTab_Line(rtf, "#-477#", "", "", "", 0, "")
        '---------------
        RTFTab_LineEFP(rtf, "- #-737#", tool15.EFF_NY, "", 0)
        RTFTab_LineMOM(rtf, "- #-738# Z", tool15.EFF_MZ, "", 0)
        RTFTab_LineMOM(rtf, "- #-738# X", tool15.EFF_MX, "", 0)
        '---------------
        RTFtab_end(rtf, True)
        '
        RTFTab_LineStart(rtf, "Diagramme contrainte", True, False, 7, 2, "-320", 7)
        '
        Fi = tool15.PlatR.cx : My = tool15.PlatR.cz : Mxi = tool15.PlatR.c0
        ' Fi, My and Mxi hold cx, cz and c0. The variable dia holds the bolt cross-section area,
        ' not the diameter, so stress times dia is a force.
        RTFTab_Line(rtf, "\symbol s(x,z)=cx*x+cz*z+c0", "", "", "=" & Fi & "*x+" & My & "*z+" & Mxi, 0, "")
        '
        RTFTab_LinePRS(rtf, "contrainte maxi compression", tool15.PlatR.MaxCompress, "", 0)
        RTFTab_LinePRS(rtf, "contrainte maxi traction dans boulons", tool15.PlatR.MaxTraction, "", 0)
        ' The force equals the largest bolt stress times one bolt's area.
        RTFTab_LineEFP(rtf, "effort maxi traction dans boulons", tool15.PlatR.MaxTraction * dia, "", 0)

        RTFtab_end(rtf, True)
        '======================================

        RTFtab_Raz()
        RTFtab_inicol_num(1, "#-613#", 2, "C")
        RTFtab_inicol_DIM(2, "X", 2)
        RTFtab_inicol_DIM(3, "Z", 2)
        ' Group and index columns are added only when there is more than one group.
        If tool15.NbGrp > 1 Then
            RTFtab_inicol_num(colGrp, "groupes", 1.2, "C")
            RTFtab_inicol_num(colNdx, "index", 1.2, "C")
        End If
        RTFtab_inicol_EFP(colTrac, "traction", 0)
        '==========================
        RTFtab_Start(rtf, "#-519# - #-613#", True, True, True, 0)
        '
        For i = 1 To tool15.PlatD.Nb
            RTFtab_init_Text()
            RTFtab_val(1, i, 0, False, e_ZeroMode.formated)
            RTFtab_val(2, tool15.PlatD.bX(i), 0, False, e_ZeroMode.formated)
            RTFtab_val(3, tool15.PlatD.bZ(i), 0, False, e_ZeroMode.formated)
            RTFtab_val(colGrp, tool15.PlatD.Bgrp(i), 0, False, e_ZeroMode.formated)
            RTFtab_val(colNdx, tool15.PlatD.Bndx(i), 0, False, e_ZeroMode.formated)
            '
            ep = Fi * tool15.PlatD.bX(i) + My * tool15.PlatD.bZ(i) + Mxi
            ' Uses the same plane formula as the drawing. With a 0.012 bolt, a stress of 166.7
            ' gives about 0.0189.
            s1 = ep * dia
            ' Only tensile bolts get a value in the traction column.
            If ep > 0 Then
                RTFtab_val(colTrac, s1, 0, False, e_ZeroMode.formated)
                s1max = maxi(s1max, s1)
            End If
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Next i
        '-
        RTFtab_end(rtf, True)
        '
    End Sub

    ''' <summary>
    ''' Reads KEY value lines into tool15. Keys are compared in upper case, and lines starting with
    ''' an apostrophe are skipped. Nothing is reset first, so fields absent from the file keep their
    ''' current values. Group lines take the form GRP n KEY value, as BL15_Save writes them; n
    ''' outside 1 to MAXGRP15 is ignored.
    ''' </summary>
    Public Sub BL15_Load(ByRef f As String)

        Dim s, dossier, nom, s1 As String
        Dim uf As Short
        Dim s0 As String = ""
        Dim idx, ii As Short
        '
        dossier = ""
        nom = ""
        ATT_typ = e_JType.Tool_PlaqNyMxMy

        uf = FreeFile()
        ' Ouverture du fichier pour la lecture .
        FileOpen(uf, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' Finally closes the file whether reading ends normally or a conversion throws; an
        ' exception still propagates to the caller.
        Try
        'Modif 19-10-09
        s = LineInput(uf)
        ' The first two lines are read and discarded before the key lines.
        s = LineInput(uf)
        '-----
        Do While Not EOF(uf)
            ' LectDecode splits the current line into xac (text), xas (Single) and xai (integer)
            ' fields, used by position below.
            LectDecode(uf, True, False)
            'rappel:  nbval =>    xas(nbval)
            If StrLeft(xac(1), "'", False) = False Then
                Select Case UCase(xac(1))
                    Case "PLA.LX" : tool15.PlatD.Lx = xas(2)
                    Case "PLA.LZ" : tool15.PlatD.Lz = xas(2)
                    Case "BOU.DIA" : tool15.PlatD.dia = xas(2)
                    Case "BOU.DTR" : tool15.PlatD.dtr = xas(2)
                    Case "BOU.NBGRP" : tool15.NbGrp = xai(2)
                    Case "EFF.NY" : tool15.EFF_NY = xas(2)
                    Case "EFF.MZ" : tool15.EFF_MZ = xas(2)
                    Case "EFF.MX" : tool15.EFF_MX = xas(2)
                    Case "CAL.MODE" : tool15.modeCALCUL = xai(2)
                        '-
                    Case "SYMX" : tool15.symX = xai(2) <> 0
                    Case "SYMZ" : tool15.symZ = xai(2) <> 0
                    Case "GRP"
                        ii = xai(2)
                        ' A group number of 0, a negative one or one above 3 drops the whole line.
                        If 0 < ii And ii <= MAXGRP15 Then
                            idx = ii
                            Select Case UCase(xac(3))
                                'Position du Groupe
                                Case "POS.X" : tool15.GRP(idx).PointX = xai(4)
                                Case "POS.Z" : tool15.GRP(idx).PointZ = xai(4)
                                Case "SENS.X" : tool15.GRP(idx).sensx = xai(4)
                                Case "SENS.Z" : tool15.GRP(idx).SensZ = xai(4)
                                    'BOULONS
                                Case "DX" : tool15.GRP(idx).BOUdx = xas(4)
                                Case "NX" : tool15.GRP(idx).BOUnx = xai(4)
                                Case "EX" : tool15.GRP(idx).BOUex = xas(4)
                                Case "DZ" : tool15.GRP(idx).BOUdz = xas(4)
                                Case "NZ" : tool15.GRP(idx).BOUnz = xai(4)
                                Case "EZ" : tool15.GRP(idx).BOUez = xas(4)
                            End Select
                        End If
                End Select
            End If
        Loop
        Finally
            ' Closing here releases the file number before the name is recorded below.
            FileClose(uf)
        End Try
        '
        If StrRight(f, ".BLF15", False) Then
            ' Only files ending in .BLF15 become the current file and are recorded.
            fic = f
            DecompNomFic(f, dossier, nom, ficref, s0)
            '
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)
                ' The folder is remembered as disc only when it is not A: or B: and f does not lie
                ' under dSTANDARD.
                If dossier <> "A:" And dossier <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then disc = dossier & nom : savDisc("")
            End If
            '-- OPTGraf------------------------------
            If OptAffAtt(15).AutoLoad Then
                ' The option file name is f with its five-character extension replaced, so
                ' plate.BLF15 pairs with plate.BLG15.
                s1 = StrDelRight(f, 5) & "BLG15"
                If FichierExiste(s1, False) Then BL15_OPTGRA_Load(s1)
            End If
        End If

    End Sub
    '----- Sauvegarde
    Public Sub BL15_Save(ByRef f As String)
        Dim Phase, ii As Short
        Dim p As String
        Dim g As Short
        Dim x, y As Boolean

        ' Writes the inputs in the layout BL15_Load reads. ATT_Save_Deb opens the file and returns
        ' its number in Phase. Only groups 1 to NbGrp are saved; the bolt list and results are not
        ' stored, because BL15_calcul rebuilds them.
        ATT_Save_Deb(f, e_JType.Tool_PlaqNyMxMy, x, Phase, y, True)

        PrintLine(Phase, "PLA.LX    " & ChgComma(CStr(tool15.PlatD.Lx), "", "", "", "", "", ""))
        PrintLine(Phase, "PLA.LZ    " & ChgComma(CStr(tool15.PlatD.Lz), "", "", "", "", "", ""))
        'boulon
        PrintLine(Phase, "BOU.DIA   " & ChgComma(CStr(tool15.PlatD.dia), "", "", "", "", "", ""))
        PrintLine(Phase, "BOU.DTR   " & ChgComma(CStr(tool15.PlatD.dtr), "", "", "", "", "", ""))
        '------------
        PrintLine(Phase, "BOU.NBGRP " & tool15.NbGrp)
        PrintLine(Phase, "CAL.MODE  " & CStr(tool15.modeCALCUL))
        '-
        'efforts
        PrintLine(Phase, "EFF.NY    " & ChgComma(CStr(tool15.EFF_NY), "", "", "", "", "", ""))
        PrintLine(Phase, "EFF.MZ    " & ChgComma(CStr(tool15.EFF_MZ), "", "", "", "", "", ""))
        PrintLine(Phase, "EFF.MX    " & ChgComma(CStr(tool15.EFF_MX), "", "", "", "", "", ""))

        ' CShort(True) is -1 and CShort(False) is 0. BL15_Load treats any nonzero value as True,
        ' so the flags read back unchanged.
        PrintLine(Phase, "SYMX      " & CStr(CShort(tool15.symX)))
        PrintLine(Phase, "SYMZ      " & CStr(CShort(tool15.symZ)))
        '---------
        For g = 1 To tool15.NbGrp
            ' Spaces separate GRP, the group number and the key, so BL15_Load finds them in
            ' xac(1), xai(2) and xac(3), with the value in xas(4).
            p = "GRP " & g & " "
            ii = g
            With tool15.GRP(ii)
                PrintLine(Phase, p & "POS.X  " & .PointX)
                PrintLine(Phase, p & "POS.Z  " & .PointZ)

                PrintLine(Phase, p & "SENS.X " & .sensx)
                PrintLine(Phase, p & "SENS.Z " & .SensZ)

                'boulons
                PrintLine(Phase, p & "DX     " & .BOUdx)
                PrintLine(Phase, p & "NX     " & .BOUnx)
                PrintLine(Phase, p & "EX     " & .BOUex)
                PrintLine(Phase, p & "DZ     " & .BOUdz)
                PrintLine(Phase, p & "NZ     " & .BOUnz)
                PrintLine(Phase, p & "EZ     " & .BOUez)
            End With
        Next g

        FileClose(Phase)
        affmsg(-17, f, "", "", "")

        ' The flag x returned by ATT_Save_Deb decides whether OnSaveBLF runs.
        If x = True Then
            OnSaveBLF(f)
        End If

    End Sub
    '------ Erreurs------------------------------------------------
    Private Sub BL15_AjErr(ByRef lieu As String, ByVal msgerr As String)
        ' Delegates with tool15's counter and list, so errors accumulate until the next
        ' BL15_calcul resets nberr.
        BL_AjErr(lieu, msgerr, tool15.nberr, tool15.lsterr)
    End Sub
    Public Sub BL15_Graph_LstErr()
        ' The number of entries shown is limited by Aff_NbErr from the option set.
        BL_Graph_LstErr(tool15.nberr, tool15.lsterr, OptAffAtt(15).Aff_NbErr)
    End Sub
    '-----------------------------------------------------
    Public Sub BL15_OPTGRA_Load(f As String)

        Dim s As String
        Dim uf As Short
        Dim redess As Boolean
        Dim M As Short


        ' A bare name (no ':' or '\') that does not exist as given is looked for first under
        ' dSTANDARD. Otherwise dprg is prefixed without checking, and a missing file then shows
        ' message -19 and returns.
        If FichierExiste(f, False) = False And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f, False) Then
                f = dSTANDARD & f
            Else
                f = dprg & f
            End If
        End If

        If FichierExiste(f, False) = False Then affmsg(-19, f, "", "", "") : Exit Sub

        uf = FreeFile()
        ' Ouverture du fichier pour la lecture .
        FileOpen(uf, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do While Not EOF(uf)
            s = LineInput(uf)
            ' Commas become dots before parsing. Apostrophe comment lines and empty lines are
            ' skipped.
            remplace(s, ",", ".", -1)
            s = Trim(s)
            If StrLeft(s, "'", False) = False And s > "" Then

                DecompLineInput(s, " ")
                ' A trailing * on the keyword marks a value with spaces: stars in the second field
                ' become spaces, and the * is dropped from the keyword. KEY* a*b reads as KEY with
                ' value a b.
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If

                xac(1) = UCase(xac(1))
                M = 15
                ' DIV lines can set redess, and PEN lines and any other keyword go to their own
                ' loaders.
                Select Case xac(1)
                    Case "DIV" : OPTGRA_Load_LineDiv(redess)
                    Case "PEN" : OPTGRA_Load_LinePen()
                    Case Else : OPTGRA_Load_Cmn(e_JType.Tool_PlaqNyMxMy)
                End Select
            End If
        Loop

        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)
        ' The redraw runs once, after the whole file has been read, and only if a DIV line asked
        ' for it.
        If redess Then
            BL_GRAPH.redess()
            ZoomInit(False)
        End If
        FileClose(uf)
    End Sub

End Module
