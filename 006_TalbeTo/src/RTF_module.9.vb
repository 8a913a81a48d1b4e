' Writes report output either as RTF tables through the engine object or as plain text lines to
' file number Nued, chosen by uRTF. An RTF table is built in a fixed order: RTFtab_Raz, one
' RTFtab_inicol per column, RTFtab_Start, per-row cell filling with RTFtab_text or RTFtab_val
' followed by RTFtab_WriteLine, then RTFtab_end. The text path fills the shared s and v arrays and
' prints one line per row through PrintLine. The module also re-reads distance and force values
' from text while flagging changes, and saves the unit display settings to a text file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module RTF_module



    'COMMUN


    Public Sub RTFTab_LineSEC(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                                   ByVal LineTitle As String, _
                                   ByVal v As Single, _
                                   Optional ByVal Comment As String = "", _
                                   Optional ByVal nucolbold As Short = 0)
        ' Formats v with FormatSEC, adds the Unit_SEC unit string and passes both to RTFTab_Line
        ' with an empty final argument; the VLV and VIT variants below differ only in their
        ' formatter, which gets True, and in their unit function.
        RTFTab_Line(rtf, LineTitle, FormatSEC(v), Unit_SEC(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineVLV(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                               ByVal LineTitle As String, _
                               ByVal v As Single, _
                               Optional ByVal Comment As String = "", _
                               Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, Format_VLV(v, True), Unit_VLV(), Comment, nucolbold, "")
    End Sub
    Public Sub RTFTab_LineVIT(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                               ByVal LineTitle As String, _
                               ByVal v As Single, _
                               Optional ByVal Comment As String = "", _
                               Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, Format_VIT(v, True), Unit_VIT(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineStart(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                             Optional ByVal header As String = "", _
                             Optional ByVal Comment As Boolean = False, _
                             Optional ByVal line_before As Boolean = True, _
                             Optional ByRef CommentWidth As Single = 4, _
                             Optional ByRef ValWidth As Single = 2, _
                             Optional ByVal CommenTitle As String = "-320", _
                             Optional ByRef TitreWidth As Single = 7)

        ' Column 1 holds the row title, left aligned ("G"), and column 2 the value, right aligned
        ' ("D"); both widths come from the optional arguments.
        RTFtab_Raz()
        RTFtab_inicol(1, "", TitreWidth, "", "", 1, "G", 5)
        RTFtab_inicol(2, "", ValWidth, "", "", 1, "D", 5)

        If Ed_Unit Then
            ' The unit column 3 is defined only when Ed_Unit is set, with a fixed width of 2 and
            ' its header text taken from message -115.
            RTFtab_inicol(3, CStr(-115), 2.0#, "", "", 1, "G", 5)
        End If

        ' The comment column is added only when Comment is True and CommentWidth is positive; a
        ' numeric title such as the default "-320" is turned into text by msgout first.
        If (Comment And CommentWidth > 0) Then
            If IsNumeric(CommenTitle) Then CommenTitle = msgout(CShort(Val(CommenTitle)), "", "", "")
            RTFtab_inicol(0, CommenTitle, CommentWidth, "", "", 1, "G", 5)
        End If

        ' Text output, or any nonzero Nued, prints the header as a plain line; a numeric header is
        ' resolved by imag and one containing "#" by MsgNum, and an empty header prints nothing.
        If Not uRTF Or Nued > 0 Then
            If line_before Then stl()
            If IsNumeric(header) Then
                header = imag(CShort(Val(header)), False, False)
            End If

            If InStr(header, "#") Then
                header = MsgNum(header, False)
            End If
            If header > "" Then
                PrintLine(Nued, header)
            End If
        Else
            ' Otherwise the RTF table is opened with the header upper-cased by Ucase1.
            RTFtab_Start(rtf, Ucase1(header), line_before, False, False, 0)
        End If

    End Sub
    Public Sub RTF_Edit_ListView(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef lv As ListView, Optional ByRef tout As Boolean = True)
        Dim i, j As Int16
        Dim u As Int16
        Dim nutab(100) As Int16 'index pour tab
        Dim alignment As String = ""

        RTFtab_Raz()

        With lv.Columns
            For i = 1 To .Count
                ' Zero-width (hidden) columns are skipped; the width is converted from pixels to
                ' twips, divided by 1440 to get inches and doubled, so a 1440-twip column gives 2.
                If VB6.PixelsToTwipsX(.Item(i - 1).Width) > 0 Then
                    ' Right, left and center map to the letters "D", "G" and "C".
                    Select Case .Item(i - 1).TextAlign
                        Case HorizontalAlignment.Right : alignment = "D"
                        Case HorizontalAlignment.Left : alignment = "G"
                        Case HorizontalAlignment.Center : alignment = "C"
                    End Select
                    RTFtab_inicol(nutab(i), .Item(i - 1).Text, VB6.PixelsToTwipsX(.Item(i - 1).Width) / 1440 * 2, "", "", 1, alignment, 5)
                End If
            Next i
        End With

        RTFtab_Start(rtf, "", False, True, False, 0)

        Dim it As ListViewItem
        With lv.Items
            For i = 1 To .Count
                it = .Item(i - 1)
                ' Val reads the leading number of the item text, so "12abc" gives 12 and
                ' non-numeric text gives 0.
                u = Val(it.Text)
                ' Rows whose leading number is not positive are always skipped; the others print
                ' when selected or when tout is True.
                If u > 0 And (it.Selected Or tout) Then
                    If nutab(1) > 0 Then RTFtab_text(nutab(1)) = u
                    ' Subitem j (subitem 0 is the item's own text) is column j, report column nutab(1 + j).
                    For j = 1 To it.SubItems.Count - 1
                        If nutab(1 + j) > 0 Then RTFtab_text(nutab(1 + j)) = it.SubItems(j).Text
                    Next
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                End If
            Next i
        End With

        ' The table is closed once after every row has been written.
        RTFtab_end(rtf, True)
    End Sub
    Public Sub DonRdis(ByRef lng As Single, ByVal l As String, Optional ByRef modif As Boolean = False)
        Dim v As Single

        ' lng is always overwritten with the parsed value, but DonModif(-1) is called and modif
        ' raised only when the value differs; modif is never reset to False here, so a caller can
        ' pass one flag through several calls and test it afterwards.
        v = Get_DIS(l, False)
        If v <> lng Then
            DonModif(-1)
            modif = True
        End If
        lng = v
    End Sub
    Public Sub DonRefp(ByRef lng As Single, ByVal l As String, Optional ByRef modif As Boolean = False)
        Dim v As Single

        ' Same pattern as DonRdis, parsing with Get_EFP.
        v = Get_EFP(l)
        If v <> lng Then
            DonModif(-1)
            modif = True
        End If
        lng = v
    End Sub

    Public Sub ImprMatSel(ByRef fMatSel() As Boolean, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim key As String = ""
        Dim nu As Short, t As String
        Dim i As Int16
        Dim typ As e_MaterialType

        If uRTF Then

            RTFtab_Raz()
            RTFtab_inicol(1, "Matériau", 4.0#, "", "", 1, "G", 5)
            RTFtab_inicol_PRS(2, "fy", 0)
            RTFtab_inicol_PRS(3, "fu", 0)
            RTFtab_inicol_PRS(4, "E", 0)
            ' E and G are shown with format "0", with no decimals.
            RTFtab_format(4) = "0"
            RTFtab_inicol_PRS(5, "G", 0)
            RTFtab_format(5) = "0"
            RTFtab_inicol(6, "type", 2.0#, "", "", 1, "G", 5)
            RTFtab_inicol_EFP(7, "densité", 0)
            ' Density unit is the EFP unit per cubic metre, with the 3 raised as an exponent.
            RTFtab_Unit(7) = RTF_DispUnit(Unit_EFP()) + "/m" + RTFexposant("3")
            ' The header shows x10e5 because the value is multiplied by 100000 when written, so
            ' 1.2E-05 prints as 1.20.
            RTFtab_inicol(8, "c.dilat", 2.0#, "x10e5", "0.00", 1, "D", 5)

            RTFtab_Start(rtf, "", True, True, Ed_Unit, 0)
        Else
            ' Text mode prints a separator, a heading from message -52, and keeps message -53 as
            ' the row template.
            stl()
            Pimag(-52, True)
            key = imag(-53, False, False)

        End If

        ' fMatSel is read from index 1 to NBMATER, so it needs at least NBMATER + 1 entries; index
        ' 0 is ignored.
        For nu = 1 To NBMATER
            If fMatSel(nu) Then
                i = nu
                typ = Materiau(i).typ
                t = MaterialType2Name(typ, False)

                If uRTF Then
                    RTFtab_text(1) = NomMateriau(nu)
                    ' The RTF path passes raw fy, fu, E and G values and leaves formatting to each
                    ' column.
                    RTFtab_val(2, Materiau(i).fy, 0, False, e_ZeroMode.formated)
                    RTFtab_val(3, Materiau(i).fu, 0, False, e_ZeroMode.formated)
                    RTFtab_val(4, Materiau(i).E, 0, False, e_ZeroMode.formated)
                    RTFtab_val(5, Materiau(i).G, 0, False, e_ZeroMode.formated)
                    RTFtab_text(6) = t
                    RTFtab_val(7, Materiau(i).d, 0, False, e_ZeroMode.formated)
                    RTFtab_val(8, Materiau(i).dil * 100000, 0, False, e_ZeroMode.formated)
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    s(1) = NomMateriau(nu)
                    ' The text path divides fy, fu, E and G by 1000 itself before printing.
                    v(2) = Materiau(i).fy / 1000
                    v(3) = Materiau(i).fu / 1000
                    v(4) = Materiau(i).E / 1000
                    v(5) = Materiau(i).G / 1000
                    s(6) = t
                    v(7) = Materiau(i).d
                    v(8) = Materiau(i).dil * 100000
                    ' Each row is built by usin from the template key after the s and v entries
                    ' above are filled.
                    PrintLine(Nued, usin(key))
                End If

            End If
        Next

        ' RTFtab_end is called in both modes, even when uRTF is False.
        RTFtab_end(rtf, False)
    End Sub

    Private Sub wri_unit(ByRef nufic As Int16, ByRef rtf_cv As t_tabunit, ByRef key As String, ByRef rtfdef_cv As t_tabunit)
        Dim lbl, tit As String
        ' Label and title are trimmed, inner spaces become double-quote characters and the result
        ' is wrapped in quotes, so "kN m" is written as "kN"m".
        lbl = """" & Replace(Trim(rtfdef_cv.Label), " ", """", 1, -1, CompareMethod.Binary) & """" : tit = """" & Replace(Trim(rtfdef_cv.titre), " ", """", 1, -1, CompareMethod.Binary) & """"
        ' Each unit kind writes two lines: first the default settings under key plus "_DEF", then
        ' the current ones under the bare key, with fields coef, label, format, RTF width, title
        ' and text width separated by spaces.
        PrintLine(nufic, ChgComma(key & "_DEF " & rtfdef_cv.coef & " " & lbl & " " & rtfdef_cv.Forma & " " & _
                                               rtfdef_cv.RTFwidth & " " & tit & " " & rtfdef_cv.TXTwidth, "", "", "", "", "", ""))
        lbl = """" & Replace(Trim(rtf_cv.Label), " ", """", 1, -1, CompareMethod.Binary) & """" : tit = """" & Replace(Trim(rtf_cv.titre), " ", """", 1, -1, CompareMethod.Binary) & """"
        PrintLine(nufic, ChgComma(key & " " & rtf_cv.coef & " " & lbl & " " & rtf_cv.Forma & " " & _
                                                rtf_cv.RTFwidth & " " & tit & " " & rtf_cv.TXTwidth, "", "", "", "", "", ""))
    End Sub

    Public Sub Save_MLU(ByRef f As String)
        Dim nufic As Int16
        ' FreeFile supplies an unused file number, and Output mode replaces any existing file.
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        ' Twenty-five unit kinds are written in this fixed order, giving fifty lines; RTF_cvDIMba
        ' and RTFdef_cvPRSba are written under the upper-case keys DIMBA and PRSBA.
        wri_unit(nufic, RTF_cvDEN, "DEN", RTFdef_cvDEN)
        wri_unit(nufic, RTF_cvDIS, "DIS", RTFdef_cvDIS)
        wri_unit(nufic, RTF_cvDBI, "DBI", RTFdef_cvDBI)
        wri_unit(nufic, RTF_cvVOL, "VOL", RTFdef_cvVOL)
        wri_unit(nufic, RTF_cvPNT, "PNT", RTFdef_cvPNT)
        wri_unit(nufic, RTF_cvROT, "ROT", RTFdef_cvROT)
        wri_unit(nufic, RTF_cvSEC, "SEC", RTFdef_cvSEC)
        wri_unit(nufic, RTF_cvDIM, "DIM", RTFdef_cvDIM)
        wri_unit(nufic, RTF_cvDIMba, "DIMBA", RTFdef_cvDIMBA)
        wri_unit(nufic, RTF_cvDIM3, "DIM3", RTFdef_cvDIM3)
        wri_unit(nufic, RTF_cvDIM4, "DIM4", RTFdef_cvDIM4)
        wri_unit(nufic, RTF_cvDEP, "DEP", RTFdef_cvDEP)
        wri_unit(nufic, RTF_cvEFS, "EFS", RTFdef_cvEFS)
        wri_unit(nufic, RTF_cvEFL, "EFL", RTFdef_cvEFL)
        wri_unit(nufic, RTF_cvEFP, "EFP", RTFdef_cvEFP)
        wri_unit(nufic, RTF_cvMOM, "MOM", RTFdef_cvMOM)
        wri_unit(nufic, RTF_cvPRS, "PRS", RTFdef_cvPRS)
        wri_unit(nufic, RTF_cvPRSba, "PRSBA", RTFdef_cvPRSba)
        wri_unit(nufic, RTF_cvSRF, "SRF", RTFdef_cvSRF)
        wri_unit(nufic, RTF_cvPRX, "PRX", RTFdef_cvPRX)
        wri_unit(nufic, RTF_cvPRU, "PRU", RTFdef_cvPRU)
        wri_unit(nufic, RTF_cvPDS, "PDS", RTFdef_cvPDS)
        wri_unit(nufic, RTF_cvVIT, "VIT", RTFdef_cvVIT)
        wri_unit(nufic, RTF_cvVLV, "VLV", RTFdef_cvVLV)
        wri_unit(nufic, RTF_cvTX, "TX", RTFdef_cvTX)

        ' The file is closed only after the last unit; an error in any write leaves it open.
        FileClose(nufic)
    End Sub

End Module
