' Exports the current attachment to an external viewer, saves and reloads attachment records in a
' line-per-keyword text format, writes title rows into an RTF table, and builds effort vectors for
' maximum results. Most routines share module-level state: ATT_info, ATT_typ, ATT_nbbar, nbAtt and
' nbcas. Loaders read values from the xai, xad, xac and xas arrays starting at position 2. In
' ATT_Load_INFO, the NUM key selects the attachment that later keys fill, so records must come in
' save order. Export_Vision writes the DO4 file before it runs mef.exe, and runs vis.exe last.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib

Partial Module BOLERO1




    ''' <summary>
    ''' Names the exchange files after the attachment type: ATT_typ 9 gives MEL_ATT09_VIS. It writes
    ''' MEL_ATT09_VIS.DO4 in disc, converts it with mef.exe, then opens MEL_ATT09_VIS.EFF with
    ''' vis.exe.
    ''' </summary>
    Public Sub Export_Vision()

        Dim ch1 As String = ""
        Dim fic_vis As String
        Dim fic_mef As String
        Dim cmd As String
        Dim nom_app As String
        Dim dprg_exe As String

        nom_app = "MEL_ATT" & VB6.Format(ATT_typ, "00") & "_VIS"

        fic_vis = disc & nom_app & ".DO4"
        dprg_exe = dprg

        ' In debug mode, or when dprg equals the fixed development folder (compared
        ' case-insensitively), the executables are looked up under MyVisionPath instead.
        If miseaupoint Or UCase$(dprg) = UCase$("c:\Melody.NET\") Then
            dprg_exe = MyVisionPath
        End If
        fic_mef = dprg_exe & "mef.exe"

        ' The fallbacks run only when AD_Folder is set: first AD_Folder\mef.exe, then
        ' AD_Folder\Bin\mef.exe. Only the second fallback moves dprg_exe, so vis.exe is then
        ' searched for in Bin as well.
        If AD_Folder > "" Then
            If Not FichierExiste(fic_mef, False) Then
                fic_mef = AD_Folder & "mef.exe"
            End If
            If Not FichierExiste(fic_mef, False) Then
                dprg_exe = AD_Folder & "Bin\"
                fic_mef = dprg_exe & "mef.exe"
            End If
        End If


        ' Each supported type has its own DO4 writer, and Splice1 and Splice2 share one. Any other
        ' type shows message 48 and returns before either executable runs.
        Select Case ATT_typ
            Case e_JType.TubeBride
                BL09_saveDo4(fic_vis)

            Case e_JType.Base_Isection
                BL02_saveDo4(fic_vis)

            Case e_JType.Clip_AngleSimple
                BL03_saveDo4(fic_vis, At3_don)

            Case e_JType.Splice1, e_JType.Splice2
                BL06_saveDo4(fic_vis)

            Case e_JType.Enc_PouPou
                BL07_saveDo4(fic_vis)

            Case Else
                affmsg(48, "VISION", "", "", "")
                Exit Sub
        End Select

        ' Appel de MEF.EXE
        If Not FichierExiste(fic_mef, True) Then
            Exit Sub
        End If

        ' The mef arguments are joined with "!" separators: -d is the working folder, -i is the
        ' DO4 name relative to it, and -n is a label.
        cmd = fic_mef & " -d" & disc & "!-i" & nom_app & ".DO4!-nEffel Advanced"
        ExecCmd(cmd)

        ' Test de la possibilité d'éxecuter VIS
        Dim fic_run As String
        fic_run = dprg_exe & "vis.exe"

        ' Looks for vis.exe in AD_Folder\Import only when it is not found next to the chosen mef
        ' folder.
        If Not FichierExiste(fic_run, False) And AD_Folder > "" Then
            fic_run = AD_Folder & "Import\vis.exe"
        End If

        If FichierExiste(fic_run, True) Then
            ' Quotes the .EFF path only when the folder or name contains a space. For example,
            ' disc "C:\My Data\" makes the argument "C:\My Data\MEL_ATT09_VIS.EFF" in double
            ' quotes.
            If InStr(disc & nom_app, " ") > 0 Then ch1 = VB.Chr(34) Else ch1 = ""

            cmd = fic_run & " " & ch1 & disc & nom_app & ".EFF" & ch1
            ExecCmd(cmd)
        End If

    End Sub

    ''' <summary>
    ''' Reads two fields: the program name, then a "release/format" field. For example, "4.2/1.5"
    ''' gives prog_release "4.2" and format_release 1.5. Without a slash, the whole field becomes
    ''' the release and format_release stays at its default of 1.
    ''' </summary>
    Public Sub InputLine1(ByRef nufic As Short, ByRef prog_name As String, ByRef prog_release As String, ByRef format_release As Single)
        Dim idx As Short
        Dim ch1 As String

        ch1 = ""

        format_release = 1

        Input(nufic, prog_name)
        Input(nufic, ch1)

        idx = InStr(ch1, "/")
        If idx > 0 Then
            prog_release = VB.Left(ch1, idx - 1)
            format_release = Val(VB.Mid(ch1, idx + 1))
        Else
            prog_release = ch1
        End If


    End Sub

    ''' <summary>
    ''' Writes a two-column table holding only the non-empty titles, with the label in column 1 and
    ''' the text in column 2. If all three titles are empty, no table is started at all.
    ''' </summary>
    Public Sub BL00_Ed_Titres(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

        If Etude > "" Or TitreAttache > "" Or TitreStructure > "" Then

            RTFtab_Raz()
            RTFtab_inicol(1, "#-849#", 2, "", "", 1, "G", 5)
            RTFtab_inicol(2, "", 15, "", "", 1, "G", 5)

            RTFtab_Start(rtf, "", True, True, False, 0)

            If Etude > "" Then
                RTFtab_text(1) = "Etude"
                ' Backslash introduces control words in RTF, so each one is doubled to print
                ' literally: "C:\a" becomes "C:\\a".
                RTFtab_text(2) = Replace(Etude, "\", "\\", 1, -1, CompareMethod.Binary)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If

            If TitreStructure > "" Then
                RTFtab_text(1) = "Structure"
                RTFtab_text(2) = Replace(TitreStructure, "\", "\\", 1, -1, CompareMethod.Binary)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If

            If TitreAttache > "" Then
                RTFtab_text(1) = "#-388#"
                RTFtab_text(2) = Replace(TitreAttache, "\", "\\", 1, -1, CompareMethod.Binary)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If

            RTFtab_end(rtf, False)

        End If
    End Sub

    ''' <summary>
    ''' For each of the nbmax entries, builds the nbdir effort components of one attachment and bar,
    ''' treating index 0 as 1. nucmb.Base picks the source. A positive value uses combination
    ''' coefficients from GetCoef. A value below -1000 uses coefficients from CBU_Get_CoefsMat. A
    ''' value from -1000 to -1 copies load case -Base directly. Zero leaves the components at zero.
    ''' </summary>
    Public Sub Max_CalculEff(ByVal nbmax As Short,
                             ByRef MaxNfo() As t_MaxNfo, ByRef EffMax(,) As Single,
                             Optional ByRef nbdir As Short = 3)

        Dim cbx() As Single
        Dim eff2() As Single
        Dim i, j, ic, ii, k, icbu As Short
        Dim nucmb As CmbAuto_Module.t_NewNuCmb

        nucmb = New CmbAuto_Module.t_NewNuCmb
        ReDim cbx(80)
        ' cbx covers load cases up to 80, so nbcas must not exceed 80. eff2 is cleared for every
        ' entry so sums never carry over from the previous one.
        ReDim eff2(nbdir)

        For j = 1 To nbmax

            nucmb = MaxNfo(j).nucmb

            ic = MaxNfo(j).nuatt
            If ic = 0 Then ic = 1

            ii = MaxNfo(j).nubar
            If ii = 0 Then ii = 1

            ' Annulation des efforts
            Mat_raz(eff2, 0)

            Select Case nucmb.Base

                Case Is > 0

                    ' Récup des cbx de la combinaison
                    nucmb.GetCoef(cbx)
' The label lets the CBU branch reuse this weighted sum once cbx is filled: each component is the
' sum over all nbcas cases of effort times coefficient.
CBX_Chgt:
                    ' Cumul des efforts avec coefficients
                    For i = 1 To nbcas
                        For k = 1 To nbdir
                            eff2(k) += ATT_info(ic).eff(ii, i, k) * cbx(i)
                        Next
                    Next

                ' Cases are tested in order, so this must stay ahead of "Is < 0". Base -1003 gives
                ' icbu 2003, while Base -1000 falls to the next case and reads load case 1000.
                Case Is < -1000
                    icbu = -nucmb.Base + 1000
                    CBU_Get_CoefsMat(icbu, cbx)
                    GoTo CBX_Chgt
                Case Is < 0
                    i = -nucmb.Base
                    For k = 1 To nbdir
                        eff2(k) = ATT_info(ic).eff(ii, i, k)
                    Next

            End Select

            For k = 1 To nbdir
                EffMax(j, k) = eff2(k)
            Next

        Next

    End Sub

    ''' <summary>
    ''' Same selection of combination or single case, but fills three components for each of Nb
    ''' bars. Here the first eff index is the bar. eff2 is fixed at 4 by 3, so Nb must be at most 4.
    ''' </summary>
    Public Sub Max_CalculEffS(ByVal nbmax As Short,
                              ByRef MaxNfo() As t_MaxNfo, ByRef EffMax(,,) As Single, ByRef Nb As Short)

        Dim k As Short
        Dim cbx() As Single
        Dim eff2(,) As Single
        Dim i, j, ic, ii, icbu As Short
        Dim nucmb As CmbAuto_Module.t_NewNuCmb

        nucmb = New CmbAuto_Module.t_NewNuCmb
        ReDim cbx(80)
        ReDim eff2(4, 3)

        For j = 1 To nbmax

            nucmb = MaxNfo(j).nucmb

            ic = MaxNfo(j).nuatt
            If ic = 0 Then ic = 1

            ' Annulation des efforts
            Mat_raz(eff2, 0)

            Select Case nucmb.Base

                Case Is > 0

                    ' Récup des cbx de la combinaison
                    nucmb.GetCoef(cbx)
CBX_Chgt:
                    ' Cumul des efforts avec coefficients
                    For i = 1 To nbcas
                        ' For each bar k and component ii, adds case i's effort weighted by its
                        ' coefficient.
                        For k = 1 To Nb
                            For ii = 1 To 3
                                eff2(k, ii) += ATT_info(ic).eff(k, i, ii) * cbx(i)
                            Next
                        Next
                    Next

                Case Is < -1000
                    icbu = -nucmb.Base + 1000
                    CBU_Get_CoefsMat(icbu, cbx)
                    GoTo CBX_Chgt
                Case Is < 0
                    i = -nucmb.Base
                    For k = 1 To Nb
                        For ii = 1 To 3
                            eff2(k, ii) = ATT_info(ic).eff(k, i, ii)
                        Next
                    Next

            End Select

            For k = 1 To Nb
                For ii = 1 To 3
                    EffMax(j, k, ii) = eff2(k, ii)
                Next
            Next

        Next

    End Sub

    ''' <summary>
    ''' Same scheme applied to the eff0 table, with two rows of three components. Base 0 is listed
    ''' explicitly and leaves the zeros.
    ''' </summary>
    Public Sub Max_CalculEffP(ByVal nbmax As Short,
                              ByRef MaxNfo() As t_MaxNfo, ByRef EffMax(,,) As Single)

        Dim kk As Short
        Dim cbx() As Single
        Dim eff2(,) As Single
        Dim k, j, ic, ii, nb, i As Short
        Dim nucmb As CmbAuto_Module.t_NewNuCmb

        nucmb = New CmbAuto_Module.t_NewNuCmb
        ReDim cbx(80)
        ReDim eff2(2, 3)
        nb = 2

        For j = 1 To nbmax

            nucmb = MaxNfo(j).nucmb

            ic = MaxNfo(j).nuatt
            If ic = 0 Then ic = 1

            ' Annulation des efforts
            Mat_raz(eff2, 0)

            Select Case nucmb.Base

                Case Is > 0

                    ' Récup des cbx de la combinaison
                    nucmb.GetCoef(cbx)
CBX_Chgt:
                    ' Cumul des efforts avec coefficients
                    For i = 1 To nbcas
                        For k = 1 To nb
                            For kk = 1 To 3
                                eff2(k, kk) += ATT_info(ic).eff0(k, i, kk) * cbx(i)
                            Next
                        Next
                    Next

                Case Is < -1000
                    ' Reuses ii to hold the CBU index, since this routine does not use it as a bar
                    ' index.
                    ii = -nucmb.Base + 1000
                    CBU_Get_CoefsMat(ii, cbx)
                    GoTo CBX_Chgt
                Case Is < 0

                    i = -nucmb.Base
                    For k = 1 To nb
                        For kk = 1 To 3
                            eff2(k, kk) = ATT_info(ic).eff0(k, i, kk)
                        Next
                    Next
                Case 0

            End Select

            For k = 1 To nb
                For kk = 1 To 3
                    EffMax(j, k, kk) = eff2(k, kk)
                Next
            Next

        Next

    End Sub

    ''' <summary>
    ''' Writes one bar on a single line. The number is written as num plus ndx/1000, so num 12 and
    ''' ndx 3 gives 12.003. Spaces in sys become "*" so the field stays one token, and
    ''' ATT_Load_INFObar reverses both encodings.
    ''' </summary>
    Private Sub ATT_Save_INFObar(ByRef nusav As Short, ByRef bar As t_ATT_InfoBAR)
        PrintLine(nusav, "  " &
                                    ChgComma(CStr(bar.num + bar.ndx / 1000), "", "", "", "", "", "") & " " &
                                    bar.GRP & " " &
                                    bar.ext & " " &
                                    bar.idGTC & " " &
                                    Replace(bar.sys, " ", "*", 1, -1, CompareMethod.Binary))
    End Sub

    ''' <summary>
    ''' Writes the group and bar count, then one block per attachment, each ending with a blank
    ''' line. A zero nbAtt is raised to 1 in the shared variable so at least one block is saved.
    ''' Titles store spaces as "~".
    ''' </summary>
    Public Sub ATT_Save_INFO(ByRef nusav As Short)
        Dim ib, ia As Short

        PrintLine(nusav, "  ATT.GRP    " & ATT_nugrp)
        PrintLine(nusav, "  ATT.BAR_NB " & ATT_nbbar)

        If nbAtt = 0 Then nbAtt = 1

        For ia = 1 To nbAtt
            Dim i1 As Short = ia
            If ia > 1 Then PrintLine(nusav, "")
            PrintLine(nusav, "  ATT.NUM " & ia & " " & ATT_info(i1).att_num)
            PrintLine(nusav, "     ATT.NOE_NUM " & ATT_info(i1).noe_num & " " & ATT_info(i1).noe_sup)
            PrintLine(nusav, "     ATT.NOE_NOM " & btrim(ATT_info(i1).noe_nom))
            PrintLine(nusav, "     ATT.NOE_TITRE " & Replace(btrim(ATT_info(i1).noe_titre), " ", "~", 1, -1, CompareMethod.Binary))
            PrintLine(nusav, "     ATT.NOE_XYZ " & ChgComma(CStr(ATT_info(i1).noe_X) & " " & CStr(ATT_info(i1).noe_Y) & " " & CStr(ATT_info(i1).noe_Z), "", "", "", "", "", ""))

            ' Writes one line per bar up to ATT_nbbar. Welded tube and angle gusset types also get
            ' the two extra bar0 lines that ATT_Load_INFO reads as BAR01 and BAR02.
            For ib = 1 To ATT_nbbar
                Print(nusav, "     ATT.BAR" & ib & " ")
                ATT_Save_INFObar(nusav, ATT_info(i1).bar(ib))
            Next

            Select Case ATT_typ

                Case e_JType.TubeSoudure, e_JType.AngleGusset
                    For ib = 1 To 2
                        Print(nusav, "     ATT.BAR0" & ib & " ")
                        ATT_Save_INFObar(nusav, ATT_info(i1).bar0(ib))
                    Next

            End Select


            PrintLine(nusav, "") ' Fin d'enregistrement d'une attache
        Next
    End Sub

    ''' <summary>
    ''' Inverts the encoding of ATT_Save_INFObar: 12.003 gives num 12 and ndx (12.003 - 12) * 1000,
    ''' which is 3 after conversion to the field's type.
    ''' </summary>
    Public Sub ATT_Load_INFObar(ByRef bar As t_ATT_InfoBAR)
        Dim i As Short
        i = 2
        bar.num = xai(i)
        bar.ndx = (xas(i) - xai(i)) * 1000
        bar.GRP = xai(i + 1)
        bar.ext = xai(i + 2)
        bar.idGTC = xai(i + 3)
        bar.sys = Replace(xac(i + 4), "*", " ", 1, -1, CompareMethod.Binary)
    End Sub

    ''' <summary>
    ''' Handles one keyword line. NUM sets nuatt, which the caller keeps and passes back for every
    ''' following key until the next NUM. A zero index maps to attachment 1. Records are stored only
    ''' for indices 1 to 39.
    ''' </summary>
    Public Sub ATT_Load_INFO(ByRef key As String, ByRef nuatt As Short)

        Select Case key

            Case "NUM"
                nuatt = xai(2)
                ' nbAtt tracks the highest attachment number seen, capped at 40.
                nbAtt = mini(maxi(nuatt, nbAtt), 40)
                If nuatt = 0 Then nuatt = 1
                If 0 < nuatt And nuatt < 40 Then
                    ATT_info(nuatt).att_num = xai(3)
                End If

            Case "GRP"
                ATT_nugrp = xai(2)

            Case Else
                If nuatt = 0 Then nuatt = 1
                If 0 < nuatt And nuatt < 40 Then
                    Dim i, i1 As Short
                    i1 = nuatt
                    Select Case key
                        Case "BAR_NB"
                            ATT_nbbar = xai(2)

                        Case "NOE_NUM" 'NUMERO
                            ATT_info(i1).noe_num = xai(2)
                            ATT_info(i1).noe_sup = xai(3)

                        Case "NOE_NOM"
                            ' Drops the first word of the decoded line and turns "~" back into
                            ' spaces, keeping names that contain blanks.
                            ATT_info(i1).noe_nom = Replace(StrDel1ierMot(LineDecode, " "), "~", " ", 1, -1, CompareMethod.Binary)

                        Case "NOE_TITRE"
                            ATT_info(i1).noe_titre = Replace(StrDel1ierMot(LineDecode, " "), "~", " ", 1, -1, CompareMethod.Binary)

                        Case "NOE_XYZ"
                            ATT_info(i1).noe_X = xad(2)
                            ATT_info(i1).noe_Y = xad(3)
                            ATT_info(i1).noe_Z = xad(4)

                        ' This is a string range test, so "BAR1" through "BAR4" match here.
                        ' "BAR01" and "BAR02" sort before "BAR1", so they reach the next case,
                        ' where Mid from position 4 gives "02" and then 2.
                        Case "BAR1" To "BAR" & 4
                            i = Val(VB.Mid(key, 4))
                            ATT_Load_INFObar(ATT_info(i1).bar(i))

                        Case "BAR01" To "BAR02"
                            i = Val(VB.Mid(key, 4))
                            ATT_Load_INFObar(ATT_info(i1).bar0(i))

                    End Select
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Position 2 holds the load case, and only 1 to 80 is accepted. The next six values are stored
    ''' for that attachment and bar, and any other case number is ignored.
    ''' </summary>
    Public Sub ATT_Load_eff(ByRef nuatt As Short, ByRef nubar As Short)
        Dim i, i1 As Short
        i1 = xai(2)

        If 0 < i1 And i1 <= 80 Then
            For i = 1 To 6
                ATT_info(nuatt).eff(nubar, i1, i) = xad(2 + i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes one EFF line for each load case that has a nonzero component among the first three.
    ''' All-zero cases are omitted.
    ''' </summary>
    Public Sub Sauv__eff(ByRef nusav As Short, ByRef eff(,) As Double)
        Dim i As Short

        For i = 1 To nbcas
            If eff(i, 1) <> 0 Or eff(i, 2) <> 0 Or eff(i, 3) <> 0 Then
                PrintLine(nusav, "  EFF " & i & " " & ChgComma(CStr(eff(i, 1)), CStr(eff(i, 2)), CStr(eff(i, 3)), "", "", "", ""))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes REA lines carrying six components from bar 1 of the attachment. Every attachment
    ''' after the first is separated from the previous one by a blank line.
    ''' </summary>
    Public Sub ATT_Save_Rea3D(ByRef nusav As Short, ByRef nuatt As Short)
        Dim icas As Short
        Dim i As Short
        Dim is_def As Boolean
        If nuatt > 1 Then PrintLine(nusav, "")

        For icas = 1 To nbcas
            For i = 1 To 6
                If ATT_info(nuatt).eff(1, icas, i) <> 0 Then is_def = True : Exit For
            Next
            If is_def Then
                Print(nusav, "  REA " & icas & " ")
                For i = 1 To 6
                    Print(nusav, " " & ChgComma(CStr(ATT_info(nuatt).eff(1, icas, i)), "", "", "", "", "", ""))
                Next
                PrintLine(nusav)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes EFF lines such as "EFF2 5" followed by three components for the given bar, using the
    ''' same separator rule as ATT_Save_Rea3D.
    ''' </summary>
    Public Sub ATT_Save_eff(ByRef nusav As Short, ByRef nuatt As Short, ByRef nubar As Short)
        Dim icas As Short
        Dim i As Short
        Dim is_def As Boolean
        If nuatt > 1 Then PrintLine(nusav, "")

        For icas = 1 To nbcas
            For i = 1 To 3
                If ATT_info(nuatt).eff(nubar, icas, i) <> 0 Then is_def = True : Exit For
            Next
            If is_def Then
                Print(nusav, "  EFF" & nubar & " " & icas & " ")
                For i = 1 To 3
                    Print(nusav, " " & ChgComma(CStr(ATT_info(nuatt).eff(nubar, icas, i)), "", "", "", "", "", ""))
                Next
                PrintLine(nusav)
            End If
        Next
    End Sub


End Module
