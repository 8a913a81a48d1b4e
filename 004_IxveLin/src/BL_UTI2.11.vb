' Copies one joint from the shared joint table into the working structures of the matching joint
' type, then builds a title and an output file name for it. Extrait_Att picks a type-specific
' extractor from the joint type; an unknown type shows a message and stops. The welded-tube and
' tube-gusset extractors follow the same order of steps. They reset program data and read load
' blocks and combinations, then derive the primary bar's angle and section and fill one diagonal
' entry per secondary bar. Next they copy node data and per-case forces into BOLERO1.ATT_info, up
' to 40 entries. Last, they may reload saved "DON_ATT" and "AFF_ATT" blocks from the link file.
' All state is shared through module fields, so call order matters: section helpers leave their
' result in METAL.section_tmp, which is read straight after each call.
Partial Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tags assUTI with "A" plus the joint number, then lets the chosen extractor fill the working
    ''' data, and picks title, extension and retourUTI per case. retourUTI is 2 for every listed
    ''' type except the base joints, which set 4.
    ''' </summary>
    Public Sub Extrait_Att(ByVal nuatt As Short)

        Dim f As String = ""
        Dim fname As String = ""
        Dim path As String
        Dim extension As String
        Dim ext As String
        Dim title As String

        path = ""

        ' Counters are zeroed before any extractor runs, so data from a previously extracted joint
        ' cannot leak into this one.
        BOLERO1.NbPosG = 0
        BOLERO1.NbPosD = 0
        BOLERO1.nbAtt = 0
        COMMUN.assUTI = "A" & nuatt
        COMMUN.NoZoomAuto = False

        With CMN_PTQ_ATT.PtqAtt(nuatt)

            BOLERO1.ATT_nugrp = .NuGrp
            S1_ActiveJointType = .JType

            ' For grouped types, a joint with NuGrp > 0 is titled by its group number rather than
            ' its own number; for example joint 12 in group 3 gives "Groupe de Pieds 3". The
            ' welded-tube and tube-gusset titles always use the joint number.
            Select Case .JType

                Case COMMUN.e_JType.TubeSoudure
                    Extrait_Att11_TubeSoudés(nuatt)
                    title = "Noeud de tubes " & nuatt
                    extension = "BLF11"
                    BOLERO1.retourUTI = 2

                Case COMMUN.e_JType.TubeGusset
                    Extrait_Att10_TubeGousset(nuatt)
                    title = "Gousset de tubes " & nuatt
                    extension = "BLF10"
                    BOLERO1.retourUTI = 2

                Case COMMUN.e_JType.AngleGusset
                    Extrait_Att04_CornGousset(nuatt)
                    title = "Gousset de cornières " & nuatt
                    extension = "BLF04"
                    BOLERO1.retourUTI = 2

                Case COMMUN.e_JType.Enc_PouPou
                    Extrait_Att07_EncPOUPOU(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe d'encastrements poutre-poutre " & .NuGrp
                    Else
                        title = "Encastrement poutre-poutre " & nuatt
                    End If
                    extension = "BLF07"
                    BOLERO1.retourUTI = 2

                Case COMMUN.e_JType.Enc_PouPot

                    BOLERO1.retourUTI = 2
                    Extrait_Att08_EncPOUPOT(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe d'encastrements poutre-poteau " & .NuGrp
                    Else
                        title = "Encastrement poutre-poteau " & nuatt
                    End If
                    extension = "BLF01"


                Case COMMUN.e_JType.Clip_AngleSimple
                    Extrait_Att03_ArtPOUPOT(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe d'articulations " & .NuGrp
                    Else
                        title = "Articulation " & nuatt
                    End If
                    extension = "BLF03"
                    BOLERO1.retourUTI = 2

                Case COMMUN.e_JType.Splice1, COMMUN.e_JType.Splice2
                    Extrait_Att06_Eclissage(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe d'éclissages " & .NuGrp
                    Else
                        title = "éclissage " & nuatt
                    End If
                    extension = "BLF06"
                    BOLERO1.retourUTI = 2


                ' Base joints replace assUTI with "P" plus the node number of ATT_info(1). That
                ' entry is filled by Extrait_Att02_Pied, so the extractor must run first.
                Case COMMUN.e_JType.Base_Isection, COMMUN.e_JType.Base_Cut
                    Extrait_Att02_Pied(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe de Pieds " & .NuGrp
                    Else
                        title = "Pied " & nuatt
                    End If
                    extension = "BLF02"
                    BOLERO1.retourUTI = 4
                    COMMUN.assUTI = "P" & BOLERO1.ATT_info(1).noe_num

                Case COMMUN.e_JType.TubeBride
                    Extrait_Att09_TubeBride(nuatt)
                    If .NuGrp > 0 Then
                        title = "Groupe de brides " & .NuGrp
                    Else
                        title = "bride " & nuatt
                    End If
                    extension = "BLF09"
                    BOLERO1.retourUTI = 2

                ' Leaving here skips the file name step, so COMMUN.fic and COMMUN.ficref keep
                ' whatever values they held before.
                Case Else
                    MsgBox("Le type d'attaches n°" & .JType & "  est inconnu de MELODY Attaches")
                    Exit Sub

            End Select
        End With

        COMMUN.Etude = ""
        ' DecompNomFic returns the directory and name parts of the link file through its ByRef
        ' arguments. The output file goes in the same directory as "<title> de
        ' <fname>.<extension>"; for example, ungrouped TubeBride joint 5 with fname "Portique"
        ' gives "bride 5 de Portique.BLF09".
        COMMUN.DecompNomFic(COMMUN.ficlia, path, f, fname, "")
        f = path & f
        COMMUN.ficref = title & " de " & fname
        COMMUN.fic = f & COMMUN.ficref & "." & extension

    End Sub

    '*******************************************************************************************
    Public Sub Extrait_Att11_TubeSoudés(ByRef nuatt As Short)
        '*******************************************************************************************

        ' Attach type 11: tubes soudés

        Dim nubarG As Short
        Dim nubarD As Short
        Dim nubar0 As Short
        Dim nudiag As Short
        Dim ndgm As Single, a04 As Single, EX As Single, Ey As Single, a10 As Short(,)
        Dim effUTI As Double(,) = New Double(80, 3) {}
        Dim nuatt1 As Short, nb As Short
        Dim et10 As Boolean
        Dim att_type As COMMUN.e_JType
        Dim nunoeG As Short, nunoeD As Short, nunoe0 As Short
        Dim noeG As Math2d.point2D
        Dim noeD As Math2d.point2D
        Dim noe0 As Math2d.point2D
        Dim noeD_2nd As Math2d.point2D
        Dim noeTmp As Math2d.point2D
        Dim ret As Short

        ' Program data is reset and the welded-tube module is set up for an I-form primary. Load
        ' blocks and combinations are read before LectEff is used further down.
        BOLERO1.init_données_prog(True, True)

        BOLERO1.TitreStructure = StructureTitle

        BL11_Module_AttTUBE_Soudés.BL11_Init(METAL.e_SectionForm.I)

        readblockCHA()
        Call UTI_LireCMB(COMMUN.ficlia)

        With CMN_PTQ_ATT.PtqAtt(nuatt)
            att_type = .JType
            ' Slot 1 holds the primary bar and slot 2 the first secondary bar. Slot 3 holds an
            ' optional second secondary bar, where zero means none, so ATT_nbbar ends at 2 or 3.
            nubarG = .lstbar(1)
            nubarD = .lstbar(2)
            nubar0 = .lstbar(3)

            BOLERO1.ATT_nugrp = .NuGrp

            BOLERO1.ATT_nbbar = 2
            If nubar0 > 0 Then BOLERO1.ATT_nbbar += 1

            BOLERO1.Noe = .NuNoe
        End With

        ' noeG is the joint node itself. noeD is the far end of the primary bar and noeD_2nd the
        ' far end of the first secondary bar, so check the calls below before renaming or swapping
        ' them.
        noeG = CMN_PTQ_ATT.Noe2p(BOLERO1.Noe)

        nunoeG = CMN_PTQ_ATT.Noe_AutreExtrem(nubarG, BOLERO1.Noe, 0)
        noeD = CMN_PTQ_ATT.Noe2p(nunoeG)
        nunoeD = CMN_PTQ_ATT.Noe_AutreExtrem(nubarD, BOLERO1.Noe, 0)
        noeD_2nd = CMN_PTQ_ATT.Noe2p(nunoeD)
        If nubar0 > 0 Then
            nunoe0 = CMN_PTQ_ATT.Noe_AutreExtrem(nubar0, BOLERO1.Noe, 0)
            noe0 = CMN_PTQ_ATT.Noe2p(nunoe0)
        End If

        ' EX, Ey is the vector from the primary bar's far end to the joint node; angle_degré turns
        ' it into prim_angle.
        EX = CMN_PTQ_ATT.xzz(BOLERO1.Noe) - CMN_PTQ_ATT.xzz(nunoeG)
        Ey = CMN_PTQ_ATT.yzz(BOLERO1.Noe) - CMN_PTQ_ATT.yzz(nunoeG)

        COMMUN.assUTI = "A" & nuatt

        CMN_PTQ_ATT.ATT_typ = COMMUN.e_JType.TubeSoudure

        ' UTI_BL5_SEC sets et10 by reference and leaves the section in METAL.section_tmp. The
        ' copies below must come before any other call that could overwrite it.
        Call UTI_BL5_SEC(nubarG, et10, 1)

        BL11_Module_AttTUBE_Soudés.Att11.prim_angle = Math2d.angle_degré(EX, Ey)
        BL11_Module_AttTUBE_Soudés.Att11.sec_ini = METAL.section_tmp
        BL11_Module_AttTUBE_Soudés.Att11.P_SEC = BL11_Module_AttTUBE_Soudés.Att11.sec_ini
        BL11_Module_AttTUBE_Soudés.Att11.P_tourne = et10
        BL11_Module_AttTUBE_Soudés.Att11.P_numat = BL_Liaison_UTI.bar(nubarG).numat
        ' A material number of 0 falls back to COMMUN.nuMatAcier.
        If BL11_Module_AttTUBE_Soudés.Att11.P_numat = 0 Then BL11_Module_AttTUBE_Soudés.Att11.P_numat = COMMUN.nuMatAcier

        ' Attaches secondaires
        BL11_Module_AttTUBE_Soudés.Att11.nbdiag = 0
        ' Because nbdiag was just reset, the diagonals are numbered from 1: first the slot 2 bar,
        ' then the slot 3 bar if present. This matches the lstbar(M + 1) indexing used when
        ' reading forces.
        diag_Att11_TubeSoudes_gosub(nubarD, noeD_2nd, noeD, noeG)
        If nubar0 > 0 Then
            ' Attache secondaire 0
            diag_Att11_TubeSoudes_gosub(nubar0, noe0, noeD, noeG)

        End If
        BOLERO1.nbAtt = 0

        ' The selected joint is added first. If it is grouped, every other joint with the same
        ' group and type is then appended in table order until the 40-entry cap. nb counts the
        ' joints skipped by the cap, and nunoeG and noeTmp receive the last node the reader
        ' examined.
        nuatt1 = nuatt
        Lire_Att11_TubeSoudes_gosub(nunoeG, nuatt1, noeTmp, nb, nubarG, effUTI)
        If BOLERO1.ATT_nugrp > 0 Then
            For nuatt1 = 1 To CMN_PTQ_ATT.NbPtqAtt
                With CMN_PTQ_ATT.PtqAtt(nuatt1)
                    If .NuGrp = BOLERO1.ATT_nugrp And nuatt1 <> nuatt And .JType = att_type Then
                        Lire_Att11_TubeSoudes_gosub(nunoeG, nuatt1, noeTmp, nb, nubarG, effUTI)
                    End If
                End With
            Next nuatt1
        End If
        ' affectations éventuelles
        UTIRechbloc(COMMUN.ficlia, "DON_ATT", nuatt, ret, nlin, COMMUN.ncola, COMMUN.ncoln)
        ' ret is set only when the link file holds a "DON_ATT" block for this joint; saved data
        ' are then loaded over the extracted values.
        If ret Then
            BLUTI_Load11()
        End If

        COMMUN.NoZoomAuto = False
        ' The display block is searched only when auto-loading is enabled for type 11. ret is
        ' cleared first because it still holds the previous search result.
        If CMN_PTQ_ATT.OptAffAtt(11).AutoLoad Then
            ret = False
            UTIRechbloc(COMMUN.ficlia, "AFF_ATT", nuatt, ret, nlin, COMMUN.ncola, COMMUN.ncoln)
            If ret Then
                BLUTI_Load11_Aff()
            End If
        End If

        ' Closes file number 27 once every block search above has finished.
        COMMUN.FileClose(27)

    End Sub

    ''' <summary>
    ''' Appends one entry to Att11.diag with the bar's material, the angle in degrees from the three
    ''' points pn, p0 and p, and the bar's section. A turned K-form section is rotated only after
    ''' sec_ini is copied, so sec_ini keeps the unrotated form.
    ''' </summary>
    Private Sub diag_Att11_TubeSoudes_gosub(ByRef nubar As Short, ByRef p As Math2d.point2D, ByRef p0 As Math2d.point2D, ByRef pn As Math2d.point2D)
        ' Attaches secondaires

        BL11_Module_AttTUBE_Soudés.Att11.nbdiag += 1

        With BL11_Module_AttTUBE_Soudés.Att11.diag(BL11_Module_AttTUBE_Soudés.Att11.nbdiag)
            .numat = BL_Liaison_UTI.bar(nubar).numat
            .angle = Math2d.R2D(Math2d.AngRAD_3p(pn, p0, p))
            Call UTI_BL5_SEC(nubar, .tourne, 1)
            .sec_ini = METAL.section_tmp
            .sec = .sec_ini
            If .tourne And .sec.pro.typ = METAL.e_SectionForm.K Then
                METAL.Sec_tourne(.sec)
            End If
        End With

    End Sub

    ''' <summary>
    ''' When 40 entries already exist, only the ignored counter grows. Otherwise one ATT_info entry
    ''' is added for joint i. bar0 gets the joint's primary bar and, if one is found, the bar
    ''' continuing it straight through the node. Each diagonal then gets its bar number, end and
    ''' group.
    ''' </summary>
    Private Sub Lire_Att11_TubeSoudes_gosub(ByRef n0 As Short, ByRef i As Short, ByRef p As Math2d.point2D, ByRef NbItm_Ignoré As Short, ByRef b0 As Short, ByRef effUTI As Double(,))
        Dim Bar1 As Short, c As Short, d As Short
        Dim N2 As Short
        Dim Bar2 As Short, j As Short
        Dim nunoe As Short, M As Short, b As Short
        Dim nb0 As Short
        Dim p1 As Math2d.point2D, pn As Math2d.point2D
        Dim p0 As Math2d.point2D

        If BOLERO1.nbAtt = 40 Then
            NbItm_Ignoré += 1
            Exit Sub
        End If

        BOLERO1.nbAtt += 1
        nunoe = CMN_PTQ_ATT.PtqAtt(i).NuNoe
        With BOLERO1.ATT_info(BOLERO1.nbAtt)
            .att_num = i
            .auto = CMN_PTQ_ATT.PtqAtt(i).auto
            NOE_2_info(BOLERO1.nbAtt, nunoe)
            pn = CMN_PTQ_ATT.Noe2p(nunoe)
            ' Both force tables are zeroed first, so bars whose forces are not read keep zeros.
            COMMUN.Mat_raz(.eff0, 0)
            COMMUN.Mat_raz(.eff, 0)
            ' premiere barre secondaire
            nb0 = 0
            b0 = CMN_PTQ_ATT.PtqAtt(i).lstbar(1)
            b0_gosub(nb0, b0, nunoe, effUTI)
            N2 = CMN_PTQ_ATT.Noe_AutreExtrem(b0, nunoe, 0)
            p0 = CMN_PTQ_ATT.Noe2p(N2)
            Bar1 = b0
            ' Looks for a bar other than the primary with the same ngr value whose far end p gives
            ' an angle of ±180 with pn and p0 after rounding to two decimals. For example, 179.996
            ' counts but 179.99 does not. If none is found, b0 stays 0.
            b0 = 0
            For j = 1 To BL01_module.Nb
                If Not j = Bar1 And CMN_PTQ_ATT.ngr(j) = CMN_PTQ_ATT.ngr(Bar1) Then
                    n0 = CMN_PTQ_ATT.Noe_AutreExtrem(j, nunoe, 0)
                    p = CMN_PTQ_ATT.Noe2p(n0)
                    If Math.Abs(Math.Round(Math2d.R2D(Math2d.Angle_3points(pn, p, p0, True, 0, 0)), 2)) = 180 Then
                        b0 = j
                        Exit For
                    End If
                End If
            Next
            b0_gosub(nb0, b0, nunoe, effUTI)
            ' Diagonal M reads lstbar(M + 1), the same bar that diag_Att11 stored as diag(M).
            For M = 1 To BL11_Module_AttTUBE_Soudés.Att11.nbdiag
                b = CMN_PTQ_ATT.PtqAtt(i).lstbar(M + 1)
                With .bar(M)
                    .num = b
                    .ext = CMN_PTQ_ATT.Noe2ExtBar(b, nunoe)
                    .GRP = CMN_PTQ_ATT.ngr(b)
                End With
                ' Forces are read only when the value-4 bit of rslt is set and the bar number is
                ' positive. Components 1 to 3 of each case 1 to nbcas are copied from effUTI as
                ' filled by LectEff.
                If Not ((rslt And 4) > 0 And b > 0) Then

                Else
                    LectEff(COMMUN.ficlia, b, .bar(M).ext, effUTI)
                    For c = 1 To CMN_CM.nbcas
                        For d = 1 To 3
                            .eff(M, c, d) = effUTI(c, d)
                        Next
                    Next
                End If
            Next M

        End With
    End Sub
    ''' <summary>
    ''' Fills the next bar0 slot of the current ATT_info entry; once two slots are used, later calls
    ''' do nothing.
    ''' </summary>
    Private Sub b0_gosub(ByRef nb0 As Short, ByRef b0 As Short, ByRef nunoe As Short, ByRef effUTI As Double(,))

        Dim c As Short, d As Short

        If nb0 >= 2 Then Exit Sub

        ' The slot is counted before the zero test, so a missing continuation bar still takes slot
        ' 2 with number 0 and no group, end or forces.
        nb0 += 1
        With BOLERO1.ATT_info(BOLERO1.nbAtt)
            .bar0(nb0).num = b0
            If b0 = 0 Then Exit Sub
            .bar0(nb0).GRP = CMN_PTQ_ATT.ngr(b0)
            .bar0(nb0).ext = CMN_PTQ_ATT.Noe2ExtBar(b0, nunoe)
            If Not ((rslt And 4) > 0 And b0 > 0) Then

            Else
                LectEff(COMMUN.ficlia, b0, .bar0(nb0).ext, effUTI)

                For c = 1 To CMN_CM.nbcas
                    For d = 1 To 3
                        .eff0(nb0, c, d) = effUTI(c, d)
                    Next

                    ' Component 2 is cleared after the copy; a case row of (10, 3, 7) is stored as
                    ' (10, 0, 7).
                    .eff0(nb0, c, 2) = 0
                Next

            End If
        End With

    End Sub

    '*******************************************************************************************
    Public Sub Extrait_Att10_TubeGousset(ByRef nuatt As Short)
        '*******************************************************************************************

        ' Attaches type 10 = gousset d'attache par tube croisés

        Dim nubarG As Short
        Dim nubarD As Short
        Dim nubar0 As Short
        Dim nubar1 As Short
        Dim nubar As Short
        Dim att_typ As COMMUN.e_JType
        Dim nudiag As Short
        Dim ndgm As Single, a04 As Single, EX As Single, Ey As Single, a10 As Short(,)
        Dim effUTI As Double(,) = New Double(80, 3) {}
        Dim nuatt1 As Short, nb As Short
        Dim et10 As Boolean
        Dim j As Short
        Dim nunoeG As Short, nunoeD As Short, nunoe0 As Short, nunoe1 As Short, nunoe2 As Short
        Dim noeG As Math2d.point2D
        Dim noeD As Math2d.point2D
        Dim noe0 As Math2d.point2D
        Dim noe1 As Math2d.point2D
        Dim noe2 As Math2d.point2D
        Dim ret As Short
        Dim e As Single
        Dim a107 As Single

        Dim sl As Short
        Dim A As Short
        Dim Ag0 As Boolean
        Dim ag1 As Single
        Dim ag2 As Single
        Dim agn As Short

        ' Same setup order as type 11, but with BL10_Init(False) and up to four bars: the primary,
        ' one diagonal, and optional bars from slots 3 and 4, so ATT_nbbar ranges from 2 to 4.
        BOLERO1.init_données_prog(True, True)

        BOLERO1.TitreStructure = StructureTitle

        BL10_Module_AttTUBE_Gousset.BL10_Init(False)

        readblockCHA()
        Call UTI_LireCMB(COMMUN.ficlia)
        With CMN_PTQ_ATT.PtqAtt(nuatt)
            att_typ = .JType
            nubarG = .lstbar(1)
            nubarD = .lstbar(2)
            nubar0 = .lstbar(3)
            nubar1 = .lstbar(4)

            BOLERO1.ATT_nugrp = .NuGrp

            BOLERO1.ATT_nbbar = 2
            If nubar0 > 0 Then BOLERO1.ATT_nbbar += 1
            If nubar1 > 0 Then BOLERO1.ATT_nbbar += 1

            nunoeG = .NuNoe
        End With

        ' noeD is the primary bar's far end and noe0 the first diagonal's far end. noe1 and noe2
        ' are the far ends of the optional bars.
        BOLERO1.Noe = nunoeG
        noeG = CMN_PTQ_ATT.Noe2p(nunoeG)
        nunoeD = CMN_PTQ_ATT.Noe_AutreExtrem(nubarG, nunoeG, 0)
        noeD = CMN_PTQ_ATT.Noe2p(nunoeD)
        nunoe0 = CMN_PTQ_ATT.Noe_AutreExtrem(nubarD, nunoeG, 0)
        noe0 = CMN_PTQ_ATT.Noe2p(nunoe0)
        If nubar0 > 0 Then
            nunoe1 = CMN_PTQ_ATT.Noe_AutreExtrem(nubar0, nunoeG, 0)
            noe1 = CMN_PTQ_ATT.Noe2p(nunoe1)
        End If
        If nubar1 > 0 Then
            nunoe2 = CMN_PTQ_ATT.Noe_AutreExtrem(nubar1, nunoeG, 0)
            noe2 = CMN_PTQ_ATT.Noe2p(nunoe2)
        End If


        ' Only the sign of the angle returned through a107 is kept (-1, 0 or 1); it is passed to
        ' testSEC0_Gusset.
        Call Math2d.Angle_3points(noeG, noeD, noe0, False, 0, a107)
        agn = Math.Sign(a107)

        ' The vector from the primary's far end to the joint node is flipped when its x part is
        ' negative, for example (-3, 4) becomes (3, -4). A bar and its reverse thus give the same
        ' prim_angle, and an exact ±180 is also stored as 0.
        EX = CMN_PTQ_ATT.xzz(nunoeG) - CMN_PTQ_ATT.xzz(nunoeD)
        Ey = CMN_PTQ_ATT.yzz(nunoeG) - CMN_PTQ_ATT.yzz(nunoeD)
        If EX < 0 Then EX = -EX : Ey = -Ey

        ' BOLERO1.Noe is reset before the diagonals are read, because diag_Att10 compares bar end
        ' nodes with it.
        BOLERO1.Noe = CMN_PTQ_ATT.Att_nunoe(nuatt)
        COMMUN.assUTI = "A" & nuatt

        CMN_PTQ_ATT.ATT_typ = COMMUN.e_JType.TubeGusset

        ' When testSEC0_Gusset returns True, the primary counts as turned if e is nonzero;
        ' otherwise UTI_BL5_SEC sets et10. In both branches sec_ini is then read from
        ' METAL.section_tmp.
        If testSEC0_Gusset(nubarG, e, agn) Then
            et10 = e <> 0
        Else
            Call UTI_BL5_SEC(nubarG, et10, 1)
        End If

        BL10_Module_AttTUBE_Gousset.att10.prim_angle = Math2d.angle_degré(EX, Ey)
        If Math.Abs(BL10_Module_AttTUBE_Gousset.att10.prim_angle) = 180 Then BL10_Module_AttTUBE_Gousset.att10.prim_angle = 0
        BL10_Module_AttTUBE_Gousset.att10.sec_ini = METAL.section_tmp
        BL10_Module_AttTUBE_Gousset.att10.prim_tourne = et10
        BL10_Module_AttTUBE_Gousset.att10.P_numat = BL_Liaison_UTI.bar(nubarG).numat
        If BL10_Module_AttTUBE_Gousset.att10.P_numat = 0 Then BL10_Module_AttTUBE_Gousset.att10.P_numat = COMMUN.nuMatAcier

        ' nbre_diag is set or incremented before each call, because diag_Att10 uses it as the
        ' index of the entry it fills.
        BL10_Module_AttTUBE_Gousset.att10.nbre_diag = 1

        nubar = nubarD
        diag_Att10_TubeGousset_gosub(nudiag, nubar)
        If nubar0 <> 0 Then
            BL10_Module_AttTUBE_Gousset.att10.nbre_diag += 1
            nubar = nubar0
            diag_Att10_TubeGousset_gosub(nudiag, nubar)
        End If
        If nubar1 <> 0 Then
            BL10_Module_AttTUBE_Gousset.att10.nbre_diag += 1
            nubar = nubar1
            diag_Att10_TubeGousset_gosub(nudiag, nubar)
        End If

        BOLERO1.nbAtt = 0
        nuatt1 = nuatt
        ' Only the selected joint is read for this type; other members of its group are not
        ' appended.
        Lire_Att10_TubeGousset_gosub(nuatt1, nb, effUTI)

        ' affectations éventuelles
        UTIRechbloc(COMMUN.ficlia, "DON_ATT", nuatt, ret, nlin, COMMUN.ncola, COMMUN.ncoln)
        If ret Then
            BLUTI_Load10()
        End If

        COMMUN.NoZoomAuto = False
        ' ret is cleared because it still holds the "DON_ATT" result, and the display block is
        ' loaded only when auto-loading is enabled for type 10.
        If CMN_PTQ_ATT.OptAffAtt(10).AutoLoad Then
            ret = False
            UTIRechbloc(COMMUN.ficlia, "AFF_ATT", nuatt, ret, nlin, COMMUN.ncola, COMMUN.ncoln)
            If ret Then
                BLUTI_Load10_Aff()
            End If
        End If
        COMMUN.FileClose(27)

    End Sub

    Private Sub diag_Att10_TubeGousset_gosub(ByRef nudiag As Short, ByRef nubar As Short)
        ' Attaches tube gousset : recherche des données pour les différents diagonaux notés D

        nudiag = BL10_Module_AttTUBE_Gousset.att10.nbre_diag
        ' The entry's gchp data is reset before the other fields are set, so values from an
        ' earlier extraction do not remain.
        BL10_Module_AttTUBE_Gousset.BL10_Init_Gchp(BL10_Module_AttTUBE_Gousset.att10.diag(nudiag).gchp)

        With BL10_Module_AttTUBE_Gousset.att10.diag(nudiag)
            .numat = BL_Liaison_UTI.bar(nubar).numat

            Dim nu1 As Short = CMN_PTQ_ATT.jzz(nubar, 1), nu2 As Short = CMN_PTQ_ATT.jzz(nubar, 2), Nunoe As Short
            Dim ext As Short

            ' The far node is whichever end of the bar is not BOLERO1.Noe; if neither end matches,
            ' end 1 is taken.
            If nu1 = BOLERO1.Noe Then
                ext = 0
                Nunoe = nu2
            Else
                ext = 1
                Nunoe = nu1
            End If

            ' The angle is the direction in degrees of the vector from the joint node to the far
            ' node.
            .angle = Math2d.angle_degré(CMN_PTQ_ATT.xzz(Nunoe) - CMN_PTQ_ATT.xzz(BOLERO1.Noe), _
                                        CMN_PTQ_ATT.yzz(Nunoe) - CMN_PTQ_ATT.yzz(BOLERO1.Noe))
            Call UTI_BL5_SEC(nubar, .tourne, 1)
            .sec_ini = METAL.section_tmp

        End With

    End Sub


    ''' <summary>
    ''' Adds one ATT_info entry for joint i with its node data and, for each diagonal j, the bar
    ''' from lstbar(j + 1) with its end, group and forces. Nothing is added once 40 entries exist;
    ''' the ignored counter grows instead.
    ''' </summary>
    Private Sub Lire_Att10_TubeGousset_gosub(ByRef i As Short, ByRef NbItm_Ignoré As Short, ByRef effUTI As Double(,))
        Dim Bar1 As Short, c As Short, d As Short
        Dim N2 As Short
        Dim Bar2 As Short, j As Short, Tmp As Short
        Dim nunoe As Short

        If BOLERO1.nbAtt = 40 Then
            NbItm_Ignoré += 1
            Exit Sub
        End If

        BOLERO1.nbAtt += 1
        nunoe = CMN_PTQ_ATT.PtqAtt(i).NuNoe
        With BOLERO1.ATT_info(BOLERO1.nbAtt)
            .att_num = i
            .auto = CMN_PTQ_ATT.PtqAtt(i).auto
            NOE_2_info(BOLERO1.nbAtt, nunoe)

            For j = 1 To BL10_Module_AttTUBE_Gousset.att10.nbre_diag

                Bar1 = CMN_PTQ_ATT.PtqAtt(i).lstbar(j + 1)

                With .bar(j)
                    .num = Bar1
                    .ext = CMN_PTQ_ATT.Noe2ExtBar(Bar1, nunoe)
                    .GRP = CMN_PTQ_ATT.ngr(Bar1)
                End With

                ' All 80 case rows are cleared so that rows beyond nbcas, and bars whose forces
                ' are not read, stay at zero.
                For d = 1 To 80
                    For c = 1 To 3
                        .eff(j, d, c) = 0
                    Next
                Next

                ' Forces are copied only when the value-4 bit of rslt is set and the bar number is
                ' positive; here the first force index after j is the load case.
                If Not ((rslt And 4) > 0 And Bar1 > 0) Then

                Else
                    LectEff(COMMUN.ficlia, Bar1, .bar(j).ext, effUTI)
                    For d = 1 To CMN_CM.nbcas
                        For c = 1 To 3
                            .eff(j, d, c) = effUTI(d, c)
                        Next
                    Next
                End If
            Next
        End With
    End Sub
End Class
