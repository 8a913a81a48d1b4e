' Reads the data of one selected joint, and of the other joints in its group, into the module data
' that the joint-design code uses. It covers three joint families: 03 (two bars), 06 (a splice of
' two bars with one section) and 02 (a single bar at a base). Each public Extrait_ routine resets
' program data and reads the shared blocks. It then takes the section of each bar of joint nuatt
' through UTI_BL5_SEC, which leaves its result in METAL.section_tmp, and fills the module record.
' Saved DON_ATT and AFF_ATT blocks are loaded when present. The matching private _gosub helper is
' called first for nuatt and then for every other joint with the same nugrp and JType. Each call
' appends one ATT_info entry (at most 40) holding bar numbers, ends, groups and forces. Overflows
' are counted in NbItm_Ignoré and reported at the end.
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form

    Public Sub Extrait_Att03_ArtPOUPOT(ByRef nuatt As Short)
        Dim rslt As Short
        Dim utourne, utourne2, iniNoMz As Boolean
        Dim sec1, sec2 As METAL.t_section
        Dim J As COMMUN.e_JType
        Dim NbItm_Ignoré, n As Short
        Dim nait1, nait2 As Boolean
        Dim lstbar1, lstbar2 As Short

        Dim effUTI(80, 6) As Double

        Dim errmsg2 As String

        errmsg2 = ""

        Dim repert As String

        init_données_prog(True, True)

        TitreStructure = StructureTitle


        BL03_module_ArtPou_corn.BL03_init(BOLERO1.TypObjetML.POT, True)
        repert = COMMUN.dSTANDARD & BL03_module_ArtPou_corn.UTI2_A03_DefaultFile & ".BLF03"

        ' The default .BLF03 file is loaded only if it exists, before the section data below is
        ' written into At3_don and before any saved DON_ATT block, so those later steps take
        ' precedence over its values.
        If COMMUN.FichierExiste(repert, False) Then
            BL03_module_ArtPou_corn.BL03_Load(repert, False, True, False)
        End If

        readblockCHA()

        UTI_LireCMB(ficlia)
        With PtqAtt(nuatt)
            J = .JType
            lstbar1 = .lstbar(1)
            lstbar2 = .lstbar(2)

            ATT_nugrp = .nugrp
            ATT_nbbar = 1
            Noe = CMN_PTQ_ATT.Att_nunoe(nuatt)
        End With

        'récupération des sections des arbalétriers concourants
        UTI_BL5_SEC(lstbar1, utourne, 1000) 'METAL
        sec1 = METAL.section_tmp
        UTI_BL5_SEC(lstbar2, utourne2, 1000) 'METAL
        sec2 = METAL.section_tmp

        If sec1.pro.typ <> METAL.e_SectionForm.I Then
            errmsg2 = errmsg2 & vbCr & "barre " & lstbar1 & ":" & msgout(29)
        End If
        If (sec2.pro.typ <> METAL.e_SectionForm.C And sec2.pro.typ <> METAL.e_SectionForm.I) Or utourne2 Then
            errmsg2 = errmsg2 & vbCr & "barre " & lstbar2 & ":" & msgout(37)
        End If

        ' The angle depends only on whether the first bar is rotated: D2R(90) when utourne is set,
        ' 0 otherwise.
        BL03_module_ArtPou_corn.At3_don.angle = IIf(utourne, D2R(90), 0)
        BL03_module_ArtPou_corn.At3_don.P_SEC = cvSECTION_mm2m(sec1)
        BL03_module_ArtPou_corn.At3_don.P_numat = bar(lstbar1).numat
        BL03_module_ArtPou_corn.At3_don.S_sec = cvSECTION_mm2m(sec2)
        BL03_module_ArtPou_corn.At3_don.S_numat = bar(lstbar2).numat
        BL03_module_ArtPou_corn.At3_don.dz = dycm(lstbar2)

        UTIRechbloc(ficlia, "DON_ATT", nuatt, rslt, nlin, ncola, ncoln)
        If rslt Then BLUTI_Load03()
        NoZoomAuto = False

        If OptAffAtt(3).AutoLoad Then

            rslt = False
            UTIRechbloc(ficlia, "AFF_ATT", nuatt, rslt, nlin, ncola, ncoln)

            If rslt Then BLUTI_Load03_Aff()

        End If

        BOLERO1.nbAtt = 0
        ' n starts as nuatt so that the selected joint becomes ATT_info entry 1. The loop below
        ' then reuses n as its own counter.
        n = nuatt
        Call Lire_Att03_ArtPOUPOT_gosub(sec1, sec2, _
                           utourne, utourne2, _
                           NbItm_Ignoré, _
                           nait1, nait2, effUTI, iniNoMz, errmsg2, n)

        If BOLERO1.ATT_nugrp > 0 Then
            ' Adds the other joints of the same group and joint type, skipping nuatt, which is
            ' already entry 1. sec1 and sec2 from nuatt stay the reference sections for every
            ' comparison, and nait1/nait2/iniNoMz carry across calls so each warning appears once
            ' per group.
            For n = 1 To NbPtqAtt
                With PtqAtt(n)
                    If .nugrp = BOLERO1.ATT_nugrp And n <> nuatt And .JType = J Then
                        Call Lire_Att03_ArtPOUPOT_gosub(sec1, sec2, _
                                           utourne, utourne2, _
                                           NbItm_Ignoré, _
                                           nait1, nait2, effUTI, iniNoMz, errmsg2, n)
                    End If
                End With
            Next n
        End If

        ' Example: a group of 43 joints fills the 40 slots and leaves NbItm_Ignoré = 3, which is
        ' reported through msgout(28, 3).
        If NbItm_Ignoré > 0 Then
            errmsg2 = errmsg2 & vbCr & msgout(28, NbItm_Ignoré) & vbCr & msgout(-540, titre_prog, 40)
        End If

        FileClose((27))

        If errmsg2 > "" Then
            MsgBox(errmsg2)
        End If


    End Sub

    Private Sub Lire_Att03_ArtPOUPOT_gosub(ByRef sec1 As METAL.t_section, ByRef sec2 As METAL.t_section, _
                      ByRef tourne1 As Boolean, ByRef tourne2 As Boolean, _
                      ByRef NbItm_Ignoré As Short, _
                      ByRef iniSec1diff As Boolean, ByRef iniSec2diff As Boolean, ByRef effUTI(,) As Double, _
                      ByRef iniNoMz As Boolean, ByRef msgerr As String, ByRef i As Short)

        Dim numbar1, numbar2, n, nettq, nett, NunoeEtt As Short
        Dim trouvé, ok, utourne As Boolean
        ' ATT_info holds 40 entries; once nbAtt reaches 40, further joints are only counted, not
        ' stored.
        If nbAtt = 40 Then
            NbItm_Ignoré = NbItm_Ignoré + 1
        Else
            ' trouvé is local to each call, so the "Attache i" header is written at most once per
            ' joint even when that joint raises several warnings.
            trouvé = False

            nbAtt = nbAtt + 1

            NunoeEtt = PtqAtt(i).nunoe
            With ATT_info(nbAtt)

                .att_num = i
                .auto = PtqAtt(i).auto

                NOE_2_info(nbAtt, NunoeEtt)

                With PtqAtt(i)
                    numbar1 = .lstbar(1)
                    numbar2 = .lstbar(2)
                End With

                UTI_BL5_SEC(numbar1, utourne, 1000) 'METAL : RESULTAT DANS section_tmp
                ok = METAL.Prf_Compare(sec1.pro, section_tmp.pro)
                ' iniSec1diff is the caller's flag passed ByRef, so message -617 is added once for
                ' the whole group, at the first joint whose first-bar profile or rotation differs
                ' from sec1/tourne1.
                If Not ok Or utourne <> tourne1 Then
                    If iniSec1diff = False Then
                        iniSec1diff = True
                        Call iniMsgNu_gosub(trouvé, msgerr, i)
                        msgerr = msgerr & vbCr & msgout(-617)
                    End If
                End If
                UTI_BL5_SEC(numbar2, utourne, 1000) 'METAL
                ok = METAL.Prf_Compare(sec2.pro, section_tmp.pro)
                If Not ok Or utourne <> tourne2 Then
                    If iniSec2diff = False Then
                        iniSec2diff = True
                        Call iniMsgNu_gosub(trouvé, msgerr, i)
                        msgerr = msgerr & vbCr & msgout(-618)
                    End If
                End If
                If Not Test_BarresOrtho(numbar1, numbar2) Then
                    msgerr = msgerr & vbCr & msgout(-616, numbar1, numbar2)
                End If

                ' Only the second bar of the joint (lstbar(2)) is stored in this entry, as bar 1.
                n = 1
                With .bar(n)
                    .num = numbar2
                    .ext = Noe2ExtBar(numbar2, NunoeEtt)
                    .GRP = ngr(numbar2)
                End With


                ' Forces are read only when bit value 4 of rslt is set; rslt here is not the
                ' caller's local of the same name. Otherwise all three components are zeroed for
                ' every load case.
                If (rslt And 4) > 0 Then
                    n = 1 : LectEff(ficlia, .bar(n).num, .bar(n).ext, effUTI)
                    For nettq = 1 To nbcas
                        ' The second force component changes sign when the bar meets the node at
                        ' end 1. Example: 12.5 read at end 1 is stored as -12.5, while at end 2 it
                        ' stays 12.5.
                        If .bar(1).ext = 1 Then effUTI(nettq, 2) = -effUTI(nettq, 2)
                        For nett = 1 To 2
                            .eff(1, nettq, nett) = effUTI(nettq, nett)
                        Next

                        ' The third component is never kept. Any load case with |value| >= 0.001
                        ' triggers message -619 once per group, through iniNoMz.
                        .eff(1, nettq, 3) = 0
                        If System.Math.Abs(effUTI(nettq, 3)) >= 0.001 Then
                            If iniNoMz = False Then
                                iniNoMz = True
                                Call iniMsgNu_gosub(trouvé, msgerr, i)
                                msgerr = msgerr & vbCr & msgout(-619)
                            End If
                        End If
                    Next
                Else
                    For nettq = 1 To nbcas
                        For nett = 1 To 3
                            .eff(1, nettq, nett) = 0
                        Next
                    Next
                End If

            End With

        End If
    End Sub
    ''' <summary>
    ''' Appends a blank line and the "Attache i" header only the first time it is called with a
    ''' given flag, then sets the flag so later warnings for the same joint follow under the same
    ''' header.
    ''' </summary>
    Private Sub iniMsgNu_gosub(ByRef iniMsgNu As Boolean, ByRef msgerr As String, ByRef i As Short)
        If iniMsgNu = False Then
            iniMsgNu = True
            msgerr = msgerr & vbCr & vbCr & "Attache " & i
        End If
    End Sub



    Public Sub Extrait_Att06_Eclissage(ByRef nuatt As Short)
        Dim rslt As Short
        Dim utourne As Boolean
        Dim sec2 As METAL.t_section
        Dim J As COMMUN.e_JType
        Dim NbItm_Ignoré, n As Short
        Dim tempo As Object
        Dim lstbar1, lstbar2 As Short

        Dim effUTI(80, 6) As Double

        Dim pt As Object

        init_données_prog(True, True)

        TitreStructure = StructureTitle


        BL06_module_Eclissage.BL06_Data_Def()

        readblockCHA()

        UTI_LireCMB(ficlia)
        With PtqAtt(nuatt)
            J = .JType
            lstbar1 = .lstbar(1)
            lstbar2 = .lstbar(2)

            ATT_nugrp = .nugrp
            ATT_nbbar = 2
            Noe = CMN_PTQ_ATT.Att_nunoe(nuatt)
        End With

        ATT_typ = J
        assUTI = "A" & nuatt

        UTI_BL5_SEC(lstbar2, utourne, 1) 'METAL

        ' The height and web values of a rotated R section are exchanged through Object
        ' temporaries before the section is checked and stored.
        If utourne And METAL.section_tmp.pro.typ = METAL.e_SectionForm.R Then
            MsgBox("à tester")
            tempo = section_tmp.pro.h
            pt = section_tmp.pro.tw
            Math2d.swap(tempo, pt)
            section_tmp.pro.tw = CSng(pt)
            section_tmp.pro.h = CSng(tempo)
        End If

        If section_tmp.pro.typ <> METAL.e_SectionForm.I And _
            section_tmp.pro.typ <> METAL.e_SectionForm.R Then
            affmsg(13)
            Exit Sub
        End If

        ' sec2 is captured after the possible exchange and becomes the reference section that
        ' every bar of the group is compared against.
        sec2 = METAL.section_tmp

        With Eclisse
            .POU_sec = sec2 : .POU_numat = bar(lstbar2).numat
            .POU_nurev = bar(lstbar2).nurev
        End With

        BOLERO1.nbAtt = 0
        n = nuatt
        Call Lire_Att06_Eclissage_gosub(sec2, utourne, effUTI, NbItm_Ignoré, n)

        UTIRechbloc(ficlia, "DON_ATT", nuatt, rslt, nlin, ncola, ncoln)
        If rslt Then
            BLUTI_Load06()
        Else
            ' With no saved DON_ATT block, Splice1 sets both PLe and PLi to True and Splice2 sets
            ' both to False. Other joint types keep the values left by BL06_Data_Def.
            Select Case J
                Case COMMUN.e_JType.Splice1
                    Eclisse.PLe = True
                    Eclisse.PLi = True
                Case COMMUN.e_JType.Splice2
                    Eclisse.PLe = False
                    Eclisse.PLi = False
            End Select
        End If

        If BOLERO1.ATT_nugrp > 0 Then
            For n = 1 To NbPtqAtt
                With PtqAtt(n)
                    If .nugrp = BOLERO1.ATT_nugrp And n <> nuatt And .JType = J Then
                        Call Lire_Att06_Eclissage_gosub(sec2, utourne, effUTI, NbItm_Ignoré, n)
                    End If
                End With
            Next n
        End If

        If NbItm_Ignoré > 0 Then
            MsgBox(msgout(28, NbItm_Ignoré) & vbCr & msgout(-540, titre_prog, 40))
        End If

        NoZoomAuto = False

        If OptAffAtt(6).AutoLoad Then

            rslt = False
            UTIRechbloc(ficlia, "AFF_ATT", nuatt, rslt, nlin, ncola, ncoln)

            If rslt Then BLUTI_Load06_Aff()

        End If

        FileClose((27))


    End Sub
    ''' <summary>
    ''' Stores both bars of joint i in one ATT_info entry, as bar(1) and bar(2). Because tourne is
    ''' ByRef, each UTI_BL5_SEC call overwrites the caller's utourne.
    ''' </summary>
    Private Sub Lire_Att06_Eclissage_gosub(ByRef sec2 As METAL.t_section, ByRef tourne As Boolean, ByRef effUTI(,) As Double, ByRef NbItm_Ignoré As Short, ByRef i As Short)

        Dim numbar, j, nettq, nett, NunoeEtt As Short
        If nbAtt = 40 Then
            NbItm_Ignoré = NbItm_Ignoré + 1
        Else

            nbAtt = nbAtt + 1

            NunoeEtt = PtqAtt(i).nunoe
            With ATT_info(nbAtt)

                .att_num = i
                .auto = PtqAtt(i).auto

                NOE_2_info(nbAtt, NunoeEtt)

                For j = 1 To 2
                    numbar = PtqAtt(i).lstbar(j)

                    UTI_BL5_SEC(numbar, tourne, 1) 'METAL
                    ' A section mismatch shows a MsgBox for each bar concerned, not once per
                    ' group, and the bar is still stored.
                    If Not  _
                       METAL.Prf_Compare(sec2.pro, section_tmp.pro) Then MsgBox("Les barres connectées doivent avoir la même section")

                    With .bar(j)
                        .num = numbar
                        .ext = Noe2ExtBar(numbar, NunoeEtt)
                        .GRP = ngr(numbar)
                    End With
                    If (rslt And 4) > 0 Then
                        LectEff(ficlia, .bar(j).num, .bar(j).ext, effUTI)

                        For nettq = 1 To nbcas
                            For nett = 1 To 3
                                ' All three force components are copied unchanged; unlike joint
                                ' 03, no sign change by bar end is applied.
                                .eff(j, nettq, nett) = effUTI(nettq, nett)
                            Next
                        Next
                    Else
                        ' This branch clears all 80 load-case rows, while the read branch fills
                        ' only nbcas rows.
                        For nettq = 1 To 80
                            For nett = 1 To 3
                                .eff(j, nettq, nett) = 0
                            Next
                        Next
                    End If

                Next
            End With
        End If
    End Sub
    Public Sub Extrait_Att02_Pied(ByRef nuatt As Short)
        Dim msgerr As Boolean
        Dim iptf0, i, n, nua1, rslt As Short
        Dim J As COMMUN.e_JType
        Dim trouvé As Boolean

        Dim effUTI(80, 6) As Double
        Dim Oform, CaracForm As METAL.Tprof
        Dim Car1 As METAL.Tcar

        Dim typePied_NoEncastre As Boolean
        Dim NbItm_Ignoré As Short
        Dim errmsg As String

        init_données_prog(True, True)

        TitreStructure = StructureTitle


        readblockCHA()


        With PtqAtt(nuatt)
            J = .JType
            nua1 = .lstbar(1)

            ATT_nugrp = .nugrp
            ATT_nbbar = 1
            Noe = CMN_PTQ_ATT.Att_nunoe(nuatt)

        End With
        '-----------------------------------------------------------------

        ATT_typ = COMMUN.e_JType.Base_Isection

        bpoto = nua1
        gpoto = ngr(nua1)

        poto_numat = bar(nua1).numat

        'lecture géométrie

        UTIRechbloc(ficlia, "GEO", 0, rslt, nlin, ncola, ncoln)

        Oform = New METAL.Tprof()
        CaracForm = New METAL.Tprof()

        ' Reads the GEO block line by line until the line index equals the bar's igeo, builds POTO
        ' from that line according to jcod, and stops reading the block there.
        For i = 1 To nlin
            UTILectLig(27)
            If i = bar(bpoto).igeo Then
                Select Case bar(bpoto).jcod
                    Case METAL.e_cmbprf.formI2T
                        LectProfUTI(BL01_module.pgam, BL01_module.pref, Oform, 0)
                        METAL.PROFlab(bar(bpoto).Jprf2_Num, BL01_module.pgam, BL01_module.pref)
                        METAL.profcar("?", 0, bar(bpoto).Jprf2_Num, Car1, CaracForm, 0)
                        BL01_module.pgam = "" : BL01_module.pref = 0
                        POTO.typ = METAL.e_SectionForm.I
                        ' Example for formI2T: Oform.tw = 10 and CaracForm.h = 150 give POTO.h =
                        ' 10 + 2 × 150 = 310.
                        POTO.h = Oform.tw + (2 * CaracForm.h)
                        POTO.b = CaracForm.b
                        POTO.tw = CaracForm.tw
                        POTO.tf = CaracForm.tf
                        POTO.r = CaracForm.r

                    Case METAL.e_cmbprf.formI_PRS
                        LectProfUTI(BL01_module.pgam, BL01_module.pref, Oform, 0)
                        'LABELISATION DU PROFIL DU PIED
                        METAL.PROFlab(bar(bpoto).Jprf2_Num, BL01_module.pgam, BL01_module.pref)
                        METAL.profcar("?", 0, bar(bpoto).Jprf2_Num, Car1, CaracForm, 0)
                        BL01_module.pgam = "" : BL01_module.pref = 0
                        POTO.typ = METAL.e_SectionForm.I
                        ' Example for formI_PRS: Oform.h = 300 and CaracForm.tw = 12 give POTO.h =
                        ' 300 + 2 × 12 = 324. The width comes from CaracForm.h and the flange
                        ' thickness from CaracForm.tw.
                        POTO.h = Oform.h + 2 * CaracForm.tw
                        POTO.b = CaracForm.h
                        POTO.tw = Oform.tw
                        POTO.tf = CaracForm.tw
                        POTO.r = 0

                    Case (-6103)
                        LectProfUTI(BL01_module.pgam, BL01_module.pref, Oform, 0)
                        POTO = Oform

                    Case (METAL.e_cmbprf.formIT90), (-6104)
                        LectProfUTI(BL01_module.pgam, BL01_module.pref, Oform, 0)
                        POTO = Oform

                    Case Else
                        ' When no range name is read (pgam empty), the root radius is set to 0.
                        LectProfUTI(BL01_module.pgam, BL01_module.pref, POTO, 0)
                        If BL01_module.pgam = "" Then POTO.r = 0
                End Select
                Exit For
            End If
        Next i

        ' These values and d_ext_raid are reset before the saved-block lookup, so a joint without
        ' saved data starts from them.
        sigACIER = 0
        txtrvACIER = 0
        sigBETON = 0
        txTrvBeton = 0
        Don2.R_Art.d_ext_raid = 1000

        ' The saved data is looked up first as the DON_ATT block of this joint and then as the
        ' DON_ASS.P block of its node. iptf0 records whether either was found.
        UTIRechbloc(ficlia, "DON_ATT", nuatt, iptf0, nlin, ncola, ncoln)
        If iptf0 = 0 Then
            UTIRechbloc(ficlia, "DON_ASS.P" & CMN_PTQ_ATT.Att_nunoe(nuatt), 0, iptf0, nlin, ncola, ncoln)
        End If


        If iptf0 Then
            BLUTI_Load02()
        Else
            ' Defaults when neither block exists, with qval(2, 1) set from POTO.h. Examples: h =
            ' 450 gives 30, h = 380 gives 25, h = 300 gives 20, and h = 150 gives 150 / 10 / 3 =
            ' 5.
            BL02_module_PIEDS.Vimpose(1) = -1

            Select Case POTO.h
                Case Is > 400
                    qval(2, 1) = 30
                Case Is > 350
                    qval(2, 1) = 25
                Case Is > 200
                    qval(2, 1) = 20
                Case Is > 200
                    qval(2, 1) = 15
                Case Else  ' h <= 200
                    qval(2, 1) = POTO.h / 10 / 3
            End Select
        End If

        BOLERO1.nbAtt = 0
        n = nuatt
        Call Lire_Att02_Pied_gosub(effUTI, typePied_NoEncastre, NbItm_Ignoré, n)

        ' trouvé keeps the type found for the selected joint, so every later group member can be
        ' compared with it.
        trouvé = typePied_NoEncastre


        ' The default .BLF02 file is chosen from that type only when no saved block was found.
        ' errmsg is reused here to hold the file path, and the file is loaded only if it exists.
        If iptf0 = 0 Then

            If typePied_NoEncastre Then
                errmsg = BL02_module_PIEDS.UTI2_A02_Fic_PiedsENC
            Else
                errmsg = BL02_module_PIEDS.UTI2_A02_Fic_PiedsART
            End If


            errmsg = COMMUN.dSTANDARD & errmsg & ".BLF02"

            If FichierExiste(errmsg, False) Then

                BL02_module_PIEDS.BL02_Load(errmsg, False, True, False)

            End If

        End If
        '-----------------------------------------


        If BOLERO1.ATT_nugrp > 0 Then
            msgerr = False
            For n = 1 To NbPtqAtt
                With PtqAtt(n)
                    If .nugrp = BOLERO1.ATT_nugrp And n <> nuatt And .JType = J Then
                        Call Lire_Att02_Pied_gosub(effUTI, typePied_NoEncastre, NbItm_Ignoré, n)

                        ' A group member of a different type stops the whole extraction: a message
                        ' is shown, file 27 is closed and the routine returns. Entries already
                        ' added remain in ATT_info.
                        If typePied_NoEncastre <> trouvé Then
                            MsgBox("Le pied " & n & " n'est pas du même type que " & nuatt & "!!!")
                            msgerr = True
                            FileClose((27))
                            Exit Sub
                        End If
                    End If
                End With
            Next n

        End If

        If NbItm_Ignoré > 0 Then
            MsgBox(msgout(28, NbItm_Ignoré) & vbCr & msgout(-540, titre_prog, 40))
        End If

        FileClose((27))


    End Sub

    '---------------------------------------------------------

End Class
