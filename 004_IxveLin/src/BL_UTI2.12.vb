' Gathers the data of two joint types from the structure model into the shared joint records: an
' angle-gusset joint (Att04) and a tube-flange joint (Att09). Each public routine resets the
' program data, reads the .CHA and .CMB data and takes the joint node and bar list from
' PtqAtt(nuatt). It then fills ATT_info through a private reader, overlays any saved DON_ATT block
' from ficlia and, if AutoLoad is set, the AFF_ATT result block. nbAtt must be reset to 0 before
' the readers run, since they append to ATT_info and stop at 40 entries. Noe must be set before
' the diagonal helper runs, because that helper finds each bar's end by comparing it with Noe.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form
    '================================================================


    '=========================================
    Public Sub Extrait_Att04_CornGousset(ByRef nuatt As Short)
        '=========================================
        'Extraction  des données de l'assemblage cornière-gousset

        Dim a As Short, b As Short, c As Short, d As Short
        ' diag_connecté(k) receives the noini flag of the k-th diagonal; when it is True, that
        ' diagonal keeps position both and the reorientation step below leaves it alone.
        Dim diag_connecté() As Boolean
        ' Counts the joints the reader skips because 40 ATT_info entries are already filled.
        Dim NbItmIgnoré_UTI As Short
        Dim icmd As Short
        '---
        Dim xayb(80, 3) As Double

        Dim i As Short
        Dim num_noe As Short
        Dim typAtt As e_JType

        Dim qual As Short

        Dim noez As Short, extb As Short
        ' pt0 is the joint node; pt1, pt2, ptc and ptd are the far ends of bars a, b, c and d.
        Dim pt0, pt1, ptc, ptd, pt2 As Math2d.point2D

        Dim bisec As Single
        Dim sens As Short

        Dim noiniBP As Boolean
        '==
        IxveLin.METAL.LireFicBou("ORDINAIR", False)
        ' This default quality number later fills every bolt quality that is still 0.
        qual = METAL.BouCls2nuCLS(8.8, False)
        '==

        Call init_données_prog(True, True)
        TitreStructure = StructureTitle
        Call BL04_Data_Def()

        'traitement du fichier *.CHA
        'lecture des données du fichier .CHA
        Call readblockCHA()
        '   lecture des données du fichier .CMB
        Call UTI_LireCMB(ficlia)

        With PtqAtt(nuatt)
            '
            typAtt = .JType
            ' lstbar holds up to four bars; a 0 in slot 3 or 4 means that bar is absent.
            a = .lstbar(1)
            b = .lstbar(2)
            c = .lstbar(3)
            d = .lstbar(4)

            ATT_nugrp = .nugrp
            '--
            ATT_nbbar = 1
            ' For lstbar = (5, 7, 9, 0), ATT_nbbar becomes 2. When c is 0, it stays 1 whatever d
            ' holds.
            If c > 0 Then
                If d > 0 Then
                    ATT_nbbar = 3
                Else
                    ATT_nbbar = 2
                End If
            End If

            '-
            typAtt = .JType
            num_noe = .nunoe 'num noeud assemblage

            pt0 = xy2p(xzz(num_noe), yzz(num_noe))

            pt1 = Noe2p(Noe_AutreExtrem(a, num_noe, 0))
            pt2 = Noe2p(Noe_AutreExtrem(b, num_noe, 0))
            If c > 0 Then
                ptc = Noe2p(Noe_AutreExtrem(c, num_noe, 0))
            End If
            If d > 0 Then
                ptd = Noe2p(Noe_AutreExtrem(d, num_noe, 0))
            End If

            ' Only the sign of the returned bisec is kept: sens is +1, -1 or 0, and it gives the
            ' orientation passed to UTI_BL4_Prim.
            Call Angle_3points(pt0, pt1, pt2, False, 0.0#, bisec)
            sens = Math.Sign(bisec)

        End With

        'diagonales assemblage

        nbAtt = 0
        ' Because nbAtt starts at 0, this joint becomes ATT_info(1), and its first bar is read
        ' back below as noez.
        Call Lire_Att04_CornGousset_gosub(nuatt, NbItmIgnoré_UTI, xayb)

        ' Noe has to be set here, before the diagonal helper compares each bar's ends with it.
        Noe = Att_nunoe(nuatt)

        Att_typ = e_JType.AngleGusset

        'recherche nu cornière gousset
        assUTI = "A" & nuatt

        ' This loads the section of bar b into section_tmp and returns noiniBP, which is forced to
        ' False for a section of form O.
        Call UTI_BL5_SEC(b, noiniBP, 1000.0#) 'POUR L'INSTANT CORNIERE SEULEMENT

        If section_tmp.pro.typ = e_SectionForm.O Then noiniBP = False

        Call BL4_Init_prim()

        'lecture des données du fichier .EBA
        Call UTI_BL4_Gen()

        'Gestion de la gousset secondaire seulement si elle  n'a pas été initialisée BLF précédent
        noez = ATT_info(1).bar(1).num

        extb = ATT_nubar_continue(noez, nuatt)
        ' extb is the end of bar noez that lies at this joint, and sens comes from the angle
        ' computed above.
        Call UTI_BL4_Prim(noez, extb, sens)

        'd'abord on traite le dernier diag avec il y a des diag
        'si un diag n'est pas connecté, la gousset lui est associée.

        Dim idiag() As Short
        ' Both arrays are used from index 1 to 3, with one slot per diagonal (b, c, d).
        ReDim idiag(3)
        ReDim diag_connecté(3)


        '1ère diago
        Att04.nbre_diag = 1
        ' The helper uses Att04.nbre_diag as its slot index, so it is set before each call and
        ' ends as the diagonal count. If c is 0 but d is not, d still goes into slot 3.
        Call diag_Att04_CornGousset_gosub(diag_connecté, b, idiag)

        '2eme diago
        If c > 0 Then
            Att04.nbre_diag = 2
            Call diag_Att04_CornGousset_gosub(diag_connecté, c, idiag)
        End If

        '3 ème diago
        If d > 0 Then
            Att04.nbre_diag = 3
            Call diag_Att04_CornGousset_gosub(diag_connecté, d, idiag)
        End If

        'reorientation des diag avec la gousset
        If Att04.nbre_diag = 1 Then
            ' Only unconnected diagonals are repositioned. A single diagonal that lies behind is
            ' moved in front only when its angle is exactly +90 or -90 degrees.
            If diag_connecté(1) = False Then
                If BL4_PosL(idiag(1)) = e_pos_l.Derriere Then
                    'ATt04.diag(nbdiag).angle : Angle  par rapport au noeud: pas au noeud opposé
                    Att04.diag(1).POsition = IIf(Math.Abs(Att04.diag(1).angle) = 90, e_pos_l.Devant, e_pos_l.Derriere)
                Else
                    Att04.diag(1).POsition = BL4_PosL(idiag(1))
                End If
            End If
        ElseIf BL4_PosL(idiag(1)) = e_pos_l.Derriere And BL4_PosL(idiag(2)) = e_pos_l.Derriere Then
            ' Both diagonals lie behind here. Diagonal 1 follows the 90-degree rule, and the test
            ' for diagonal 2 is always true in this branch, so diagonal 2 is set in front. A third
            ' diagonal is never repositioned in any branch.
            If diag_connecté(1) = False Then
                'ATt04.diag(nbdiag).angle : Angle  par rapport au noeud: pas au noeud opposé
                Att04.diag(1).POsition = IIf(Math.Abs(Att04.diag(1).angle) = 90, e_pos_l.Devant, e_pos_l.Derriere)
            End If
            '///
            If diag_connecté(2) = False Then
                Att04.diag(2).POsition = IIf(BL4_PosL(idiag(1)) = e_pos_l.Derriere, e_pos_l.Devant, e_pos_l.Derriere)
            End If
        ElseIf BL4_PosL(idiag(1)) = e_pos_l.Derriere Then
            ' In this branch BL4_PosL(idiag(2)) is not behind, so the IIf gives Derriere and
            ' diagonal 1 stays behind.
            If diag_connecté(1) = False Then
                Att04.diag(1).POsition = IIf(BL4_PosL(idiag(2)) = e_pos_l.Derriere, e_pos_l.Devant, e_pos_l.Derriere)
            End If
        ElseIf BL4_PosL(idiag(2)) = e_pos_l.Derriere Then
            If diag_connecté(2) = False Then
                ' In this branch diagonal 1 is not behind, so the IIf always gives Derriere.
                Att04.diag(2).POsition = IIf(BL4_PosL(idiag(1)) = e_pos_l.Derriere, e_pos_l.Devant, e_pos_l.Derriere)
            End If
        Else
            ' Neither diagonal is behind, so each unconnected one simply takes the position from
            ' BL4_PosL.
            If diag_connecté(1) = False Then
                Att04.diag(1).POsition = BL4_PosL(idiag(1))
            End If
            If diag_connecté(2) = False Then
                Att04.diag(2).POsition = BL4_PosL(idiag(2))
            End If
        End If

        'Initialisation des BA
        For i = 1 To 3
            ' This runs for all three slots, even when fewer diagonals exist.
            Call BL04_Init_diag(i)
        Next i

        'lecture données assemblage éventuelles
        '-------------------------------


        Call UTIRechbloc(ficlia, "DON_ATT", nuatt, icmd, nlin, ncola, ncoln)
        ' icmd is nonzero when a DON_ATT block exists for this joint; its data is loaded after the
        ' geometry-based set-up above.
        If icmd Then
            Call BLUTI_Load04()
        End If

        'Initialisations dans le cas de la création d'un nouveau BL
        If Att04.PGOU_e = 0 Then Att04.PGOU_e = 0.01

        ' For a new joint, a gusset thickness of 0 becomes 0.01, and any bolt quality still at 0
        ' for either member or for any diagonal takes qual.
        If Att04.memb1_bou_ini.NuQual = 0 Then
            Att04.memb1_bou_ini.NuQual = qual
        End If
        If Att04.memb2_bou_ini.NuQual = 0 Then
            Att04.memb2_bou_ini.NuQual = qual
        End If

        For i = 1 To 3

            With Att04.diag(i)
                If .bou_ini.NuQual = 0 Then
                    .bou_ini.NuQual = qual
                End If
            End With

        Next i

        'lecture données résultats utilisateur
        '-------------------------------------
        NoZoomAuto = False
        ' icmd is cleared before the second search, so the test depends only on whether an AFF_ATT
        ' block is found.
        If OptAffAtt(e_JType.AngleGusset).AutoLoad Then
            icmd = 0
            Call UTIRechbloc(ficlia, "AFF_ATT", nuatt, icmd, nlin, ncola, ncoln)
            If icmd Then
                Call BLUTI_Load04_Aff()
            End If
        End If
        FileClose(27)
    End Sub

    ''' <summary>
    ''' Fills Att04.diag(nbre_diag) from bar nubar, records the bar in idiag and the noini flag in
    ''' dc, and stores that bar's efforts in column nbre_diag of effd.
    ''' </summary>
    Private Sub diag_Att04_CornGousset_gosub(ByRef dc() As Boolean, ByRef nubar As Short, ByRef idiag() As Short)

        Dim noini As Boolean

        Dim xayb(80, 6) As Double

        Dim nuextb As Short, nuextB2 As Short, extb As Short
        Dim nuext As Short
        Dim ang As Single

        Dim nbdiag As Short
        Dim k As Short

        nbdiag = Att04.nbre_diag


        idiag(nbdiag) = nubar

        ' The first diagonal with a positive BL4_EpG sets the gusset thickness; later diagonals do
        ' not overwrite it once it is nonzero.
        If BL4_EpG(nubar) > 0 And Att04.PGOU_e = 0 Then
            Att04.PGOU_e = BL4_EpG(nubar)
        End If

        With Att04.diag(nbdiag)

            '-
            .numat = BL_Liaison_UTI.bar(nubar).numat
            ' A bar material of 0 falls back to nuMatAcier.
            If .numat = 0 Then .numat = nuMatAcier

            '--------------BL4_PosL()

            nuextb = jzz(nubar, 1)
            nuextB2 = jzz(nubar, 2)
            ' For example, with jzz(nubar,1)=12, jzz(nubar,2)=30 and Noe=12, extb is 0 and nuext
            ' is 30, the node away from the joint.
            If nuextb = Noe Then
                extb = 0
                nuext = nuextB2
            Else
                extb = 1
                nuext = nuextb
            End If
            ' This is the absolute direction of the diagonal seen from the joint node, the value
            ' the caller tests against 90.
            .angle = angle_degré(xzz(nuext) - xzz(Noe), yzz(nuext) - yzz(Noe))
            'angle diag par rapport noeud asse: référence absolue par rapport au noeud asse
            Call UTI_BL4_SEC(nubar, ang, noini, CBool(extb = 1))

            ' Only column 1 of each of the 80 rows is copied into effd.
            Call LectEff(ficlia, nubar, extb, xayb)
            For k = 1 To 80
                effd(k, nbdiag) = xayb(k, 1)
            Next k
        End With

        dc(nbdiag) = noini
        ' A diagonal flagged noini is placed on both sides, and the caller does not reposition it.
        If noini Then Att04.diag(nbdiag).POsition = e_pos_l.both

        ' The section copied here is section_tmp as left by UTI_BL4_SEC for this bar.
        Att04.diag(nbdiag).section = section_tmp

        ' TourneSec is True only when beta is exactly 180.
        Att04.diag(nbdiag).TourneSec = (beta(nubar) = 180)

    End Sub

    Private Sub Lire_Att04_CornGousset_gosub(ByRef i As Short, ByRef NbItm_Ignoré As Short, ByRef effUTI(,) As Double)

        Dim k As Short, extp As Short, noext As Short

        ' With 40 entries already filled, the joint is only counted as ignored and nothing is
        ' added.
        If nbAtt = 40 Then
            NbItm_Ignoré = NbItm_Ignoré + 1
            Exit Sub
        End If

        nbAtt = nbAtt + 1

        Dim nuNoeud As Short

        nuNoeud = PtqAtt(i).nunoe

        With ATT_info(nbAtt)

            '---
            .att_num = i
            .auto = PtqAtt(i).auto

            Call NOE_2_info(nbAtt, nuNoeud)
            '-

            Call Mat_raz(.eff, 0)
            Call Mat_raz(.eff0, 0)

            ' All three bar slots are cleared so that unused slots stay at 0.
            For k = 1 To 3
                .bar(k).num = 0
                .bar(k).GRP = 0
                .bar(k).ext = 0
            Next k


            ' Only the first nbbar - 1 bars of the list are taken.
            For k = 1 To PtqAtt(i).nbbar - 1

                extp = PtqAtt(i).lstbar(k)

                .bar(k).num = extp
                .bar(k).GRP = ngr(.bar(k).num)

                noext = Noe2ExtBar(.bar(k).num, nuNoeud)
                ' A negative result from Noe2ExtBar leaves ext at 0.
                If noext >= 0 Then .bar(k).ext = noext

                '-
                If extp > 0 And (rslt And 4) > 0 Then
                    Call LectEff(ficlia, .bar(k).num, .bar(k).ext, effUTI)
                    Dim ic As Short
                    Dim l As Short
                    For ic = 1 To CMN_CM.nbcas
                        For l = 1 To 3
                            .eff(k, ic, l) = effUTI(ic, l)
                        Next l
                    Next ic
                End If

            Next k
        End With

    End Sub


    '=========================================
    Public Sub Extrait_Att09_TubeBride(ByRef nuatt As Short)
        '=========================================
        'Extraction  des données de l'assemblage TUBE-BRIDE
        Dim a As Short, b As Short

        ' This buffer is reused for every bar read, here and in the grouped joints.
        Dim effUTI(80, 3) As Double
        Dim icmd As Short
        Dim NbItmIgnoré_UTI As Short

        Dim num_noe As Short
        Dim typAtt As e_JType

        Dim pt0, pt1 As Math2d.point2D
        Dim sec As METAL.t_section

        ' Set once the message about ignored moments has been shown, so it appears at most once
        ' per extraction.
        Dim ini_msg_NoMoment As Boolean
        Dim tourne_section As Boolean

        Dim MessSection_NuSouhaité As String

        '==

        Call init_données_prog(True, True)
        TitreStructure = StructureTitle
        Call BL09_Data_Def()

        'traitement du fichier *.CHA
        'lecture des données du fichier .CHA
        Call readblockCHA()
        '   lecture des données du fichier .CMB
        Call UTI_LireCMB(ficlia)

        With PtqAtt(nuatt)

            typAtt = .JType
            num_noe = .nunoe 'num noeud assemblage

            a = .lstbar(1)
            b = .lstbar(2)

            ATT_nugrp = .nugrp
            '--
            ATT_nbbar = 1

            '--
            pt0 = xy2p(xzz(num_noe), yzz(num_noe))
            pt1 = Noe2p(Noe_AutreExtrem(b, num_noe, 0))

        End With



        Noe = Att_nunoe(nuatt) 'Note: atypique, NOE =assemblage car obligatoirement un seul noeud d'assemblage:
        Att_typ = e_JType.TubeBride
        'recherche nu cornière gousset
        assUTI = "A" & nuatt

        ' The section of bar b must be of form O or K; any other form shows message 13 and returns
        ' before ATT_info is filled. For form O, the rotation flag is forced to False.
        Call UTI_BL5_SEC(b, tourne_section, 1.0#)
        If Not (section_tmp.pro.typ = e_SectionForm.O) And Not (section_tmp.pro.typ = e_SectionForm.K) Then

            Call affmsg(13, "", "", "", "")

            Exit Sub
        ElseIf (section_tmp.pro.typ = e_SectionForm.O) Then
            tourne_section = False
        End If
        ' sec is the reference section that each connected bar is compared with in the reader.
        sec = section_tmp

        Att09.sec = section_tmp
        Att09.TUB_numat = BL_Liaison_UTI.bar(b).numat
        Att09.TUB_nurev = BL_Liaison_UTI.bar(b).nurev
        Att09.tourne = tourne_section

        nbAtt = 0
        Call Lire_Att09_TubeBride_gosub(ini_msg_NoMoment, tourne_section, sec, effUTI, nuatt, NbItmIgnoré_UTI)

        'lecture données attache éventuelles
        '-------------------------------
        Call UTIRechbloc(ficlia, "DON_ATT", nuatt, icmd, nlin, ncola, ncoln)
        If icmd Then
            Call BLUTI_Load09()
        Else
            ' With no saved DON_ATT block, a standard .BLF09 file chosen by the section form (O or
            ' K) is loaded from dSTANDARD, but only if that file exists.
            MessSection_NuSouhaité = ""
            Select Case sec.pro.typ
                Case e_SectionForm.O
                    MessSection_NuSouhaité = UTI2_A09_Fic_BrdC
                Case e_SectionForm.K
                    MessSection_NuSouhaité = UTI2_A09_Fic_BrdR
            End Select


            If MessSection_NuSouhaité > "" Then

                MessSection_NuSouhaité = dSTANDARD & MessSection_NuSouhaité & ".BLF09"

                If FichierExiste(MessSection_NuSouhaité, False) Then
                    Call BL09_Load(MessSection_NuSouhaité, False, True, False)
                End If


            End If
        End If

        'lecture données résultats utilisateur
        '-------------------------------------
        NoZoomAuto = False
        If OptAffAtt(e_JType.TubeBride).AutoLoad Then
            icmd = 0

            Call UTIRechbloc(ficlia, "AFF_ATT", nuatt, icmd, nlin, ncola, ncoln)

            If icmd Then
                Call BLUTI_Load09_Aff()
            End If

        End If

        ' When the joint belongs to a group, every other joint of that group with the same type is
        ' appended to ATT_info using the same reference section; entries beyond 40 are only
        ' counted.
        If ATT_nugrp > 0 Then
            Dim h As Short
            For h = 1 To NbPtqAtt
                If PtqAtt(h).nugrp = ATT_nugrp And h <> nuatt And PtqAtt(h).JType = typAtt Then
                    Call Lire_Att09_TubeBride_gosub(ini_msg_NoMoment, tourne_section, sec, effUTI, h, NbItmIgnoré_UTI)
                End If
            Next h
        End If

        If NbItmIgnoré_UTI > 0 Then
            ' Reports how many joints were left out, together with the limit of 40.
            MsgBox(msgout(28, CStr(NbItmIgnoré_UTI), "", "") & vbCr & msgout(-540, titre_prog, CStr(40), ""))
        End If


        FileClose(27)

    End Sub


    ''' <summary>
    ''' Appends one ATT_info entry for tube-flange joint i, reading both bars and their efforts; the
    ''' ini_msg_NoMoment and tourne flags are shared across calls through ByRef.
    ''' </summary>
    Private Sub Lire_Att09_TubeBride_gosub(ByRef ini_msg_NoMoment As Boolean, ByRef tourne As Boolean, ByRef sec As METAL.t_section, ByRef effUTI(,) As Double, ByRef i As Short, ByRef NbItm_Ignoré As Short)

        Dim icas As Short, extp As Short, axe As Short, ix As Short


        If nbAtt = 40 Then
            NbItm_Ignoré = NbItm_Ignoré + 1
            Exit Sub
        End If

        nbAtt = nbAtt + 1

        Dim nudeb As Short

        nudeb = PtqAtt(i).nunoe 'num noeud debut barre vis-à-vis assemblage
        With ATT_info(nbAtt)
            'ATT-num:n°assemblage
            '--
            .att_num = i
            .auto = PtqAtt(i).auto


            Call NOE_2_info(nbAtt, nudeb)

            For ix = 1 To 2
                extp = PtqAtt(i).lstbar(ix)

                ' This reloads section_tmp and tourne for each bar. A section that differs from
                ' sec only raises a warning, and processing continues.
                Call UTI_BL5_SEC(extp, tourne, 1.0#)
                'verif section sec==section_tmp
                If Not (Prf_Compare(sec.pro, section_tmp.pro)) Then

                    MsgBox("Les barres connectées doivent avoir la même section")

                End If
                With .bar(ix)
                    .num = extp

                    .ext = Noe2ExtBar(extp, nudeb)
                    '---
                    .GRP = ngr(extp)
                End With

                '--
                If (rslt And 4) > 0 Then
                    Call LectEff(ficlia, .bar(ix).num, .bar(ix).ext, effUTI)

                    For icas = 1 To CMN_CM.nbcas

                        For axe = 1 To 2
                            .eff(ix, icas, axe) = effUTI(icas, axe)
                        Next
                        .eff(ix, icas, 3) = 0.0#
                        If effUTI(icas, 3) Then
                            If Not ini_msg_NoMoment Then
                                ini_msg_NoMoment = True
                                Call affmsg(-619, "", "", "", "")
                            End If
                        End If
                    Next
                Else
                    ' Without results, every one of the 80 load cases is cleared for all three
                    ' components.
                    For icas = 1 To 80

                        For axe = 1 To 3
                            .eff(ix, icas, axe) = 0.0#
                        Next
                    Next

                End If
            Next ix
        End With


    End Sub

End Class
