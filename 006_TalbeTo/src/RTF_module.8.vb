' Helpers for writing formatted report output through an RTF document engine, with a plain-text
' fallback that writes to an open file channel. Init_EdRTF chooses the output name and opens the
' document. The RTFTab_Line family fills result tables line by line. Close_EdRTF closes the
' document, records it in a catalog file, and sends it to the editor, the printer or a PDF device.
' The RTF symbol constants are produced for rich output and mapped back to plain tokens by
' DeleteRTFcmd whenever text goes to a plain channel.
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB = Microsoft.VisualBasic

Partial Module RTF_module

    ''' <summary>
    ''' RTF control-word fragments for symbols; the subscripted forms end in "\nosupersub " so the
    ''' text that follows returns to the baseline.
    ''' </summary>
    Public Const RTFsymbol_som As String = "\symbol S"
    Public Const RTFsymbol_sigadm As String = "\symbol s\sub adm \nosupersub "
    Public Const RTFsymbol_sigred As String = "\symbol s\sub red \nosupersub "
    Public Const RTFsymbol_sigmax As String = "\symbol s\sub max \nosupersub "
    Public Const RTF_phi As String = "\symbol f"
    Public Const RTFsymbol_psi As String = "\symbol y"
    Public Const RTFsymbol_sigmaE As String = "\symbol s\sub e \nosupersub "
    Public Const RTF_pi As String = "\symbol p"
    Public Const RTF_SQR As String = "\symbol Ö"
    Public Const RTFsym_muf As String = "\symbol m\sub f \nosupersub "

    ''' <summary>
    ''' Prints the header text of message nu, then each element mat(1..Nb) multiplied by coef, using
    ''' the format held in message nu's second part. Each value goes through the shared COMMUN.v(1)
    ''' slot that COMMUN.usin reads, so the assignment must come before the usin call. A coef of 0
    ''' (also the default) is treated as 1, so a zero scale factor can't be requested. If Nb is 0 or
    ''' less, the header and the closing rtfSTL call are still written.
    ''' </summary>
    Public Sub rtfPusinMat(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nu As Short, ByRef Nb As Short, ByRef mat() As Single, Optional ByVal coef As Single = 0)
        Dim fmt As String
        Dim i As Short
        If coef = 0 Then
            coef = 1
        End If
        rtfPRINT(rtf, COMMUN.imagex(nu, 1), False, False, False)
        fmt = COMMUN.imagex(nu, 2)
        For i = 1 To Nb
            COMMUN.v(1) = mat(i) * coef
            rtfPRINT(rtf, COMMUN.usin(fmt), False, False, False)
        Next i
        rtfSTL(rtf, 1)
    End Sub

    ''' <summary>
    ''' Same as rtfPusinMat but reads row nulin of a two-dimensional array, columns 1..Nb; a coef of
    ''' 0 again means 1.
    ''' </summary>
    Public Sub rtfPusinMat2Lin(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nu As Short, ByRef Nb As Short, ByRef mat(,) As Single, ByRef nulin As Short, Optional ByVal coef As Single = 0)
        Dim fmt As String
        Dim i As Short
        If coef = 0 Then
            coef = 1
        End If
        rtfPRINT(rtf, COMMUN.imagex(nu, 1), False, False, False)
        fmt = COMMUN.imagex(nu, 2)
        For i = 1 To Nb
            COMMUN.v(1) = mat(nulin, i) * coef
            rtfPRINT(rtf, COMMUN.usin(fmt), False, False, False)
        Next i
        rtfSTL(rtf, 1)
    End Sub

    ''' <summary>
    ''' Wraps text in superscript commands only when uRTF is set; otherwise it returns the text
    ''' unchanged so plain output stays readable.
    ''' </summary>
    Public Function RTFexposant(ByVal Text As String) As String
        If uRTF Then
            Return "\super " & Text & " \nosupersub"
        End If
        Return Text
    End Function

    Public Function RTFTXTindice(ByVal Text As String, ByVal indice As String) As String
        Return Text & RTFindice(indice)
    End Function

    ''' <summary>
    ''' Subscript wrapper; unlike RTFexposant it puts no space before "\nosupersub", and
    ''' DeleteRTFcmd strips both spellings.
    ''' </summary>
    Public Function RTFindice(ByVal Text As String) As String
        If uRTF Then
            Return "\sub " & Text & "\nosupersub"
        End If
        Return Text
    End Function

    ''' <summary>
    ''' Fills f(1) to f(16) with font names and leaves n = 16; f(0) is not touched, so the caller's
    ''' array needs an upper bound of at least 16.
    ''' </summary>
    Public Sub RTF_List_Fonts(ByRef n As Short, ByRef f() As String)
        n = 0
        n = n + 1
        f(n) = "Times New Roman CE"
        n = n + 1
        f(n) = "Times New Roman Cyr"
        n = n + 1
        f(n) = "Times New Roman Greek"
        n = n + 1
        f(n) = "Times New Roman Tur"
        n = n + 1
        f(n) = "Times New Roman Baltic"
        n = n + 1
        f(n) = "Arial CE"
        n = n + 1
        f(n) = "Arial Cyr"
        n = n + 1
        f(n) = "Arial Greek"
        n = n + 1
        f(n) = "Arial Tur"
        n = n + 1
        f(n) = "Arial Baltic"
        n = n + 1
        f(n) = "Tahoma CE"
        n = n + 1
        f(n) = "Tahoma Cyr"
        n = n + 1
        f(n) = "Tahoma Greek"
        n = n + 1
        f(n) = "Tahoma Tur"
        n = n + 1
        f(n) = "Tahoma Baltic"
        n = n + 1
        f(n) = "Courier(w1)"
    End Sub

    ''' <summary>
    ''' Resets the shared output state (plain-text channel Nued, header and footer types), works out
    ''' the file name and opens the RTF document. The name comes from the explicit argument, else
    ''' from COMMUN.fic, else from COMMUN.RTF_FileName.
    ''' </summary>
    Public Sub Init_EdRTF(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByVal RTFname As String = "", Optional ByRef SuffixNote As String = "")
        Dim base As String, ext As String
        Dim num As Short, maxNum As Short
        Dim pattern As String, found As String

        COMMUN.Nued = 0
        RTF_typeHeader = 0
        RTF_typeFooter = 0
        ini_STP_auto = False
        If RTFname = "" And COMMUN.fic > "" Then
            ' For the "BL" root the name is taken from fic as it is; otherwise only fic's bare
            ' name is kept and placed under COMMUN.disc.
            If COMMUN.rac = "BL" Then
                RTFname = COMMUN.fic & ".RTF"
            Else
                RTFname = COMMUN.disc & COMMUN.ExtractNameFile(COMMUN.fic) & ".RTF"
            End If
        End If
        If RTFname = "" Then
            RTFname = COMMUN.RTF_FileName
        End If
        ' With auto-numbering, scans for existing base*.RTF files and picks the next free
        ' two-digit suffix. Example: base "C:\x\CALC" and an existing "CALC_03.RTF": Mid from
        ' position Len-5 gives "03.RTF", Val gives 3, and the new name is "C:\x\CALC_04.RTF". A
        ' file with no number, such as "CALC.RTF", gives Mid "LC.RTF" and Val 0, so the first
        ' numbered file is _01.
        If COMMUN.StrRight(RTFname, ".RTF", False) And RTF_AutoNumFile Then
            base = COMMUN.StrDelRight(RTFname, 4) & SuffixNote
            ext = ".RTF"
            pattern = base & "*" & ext
            found = Dir(pattern, FileAttribute.Normal)
            Do While found > ""
                num = CShort(Val(Mid(found, Len(found) - 5)))
                If num > maxNum Then
                    maxNum = num
                End If
                found = Dir()
            Loop
            RTFname = base & VB6.Format(maxNum + 1, "_00") & ext
        End If
        COMMUN.MainMESSAGE("Préparation du fichier " & RTFname, False)
        COMMUN.SetCurrentCursor(Cursors.WaitCursor)
        RTF_OpenDoc(RTFname, rtf)
    End Sub

    ''' <summary>
    ''' Closes the document and, when the output lies under COMMUN.disc, registers it in FATDOC.GTC
    ''' in the same folder unless a matching line already exists. It then hands the file to the
    ''' chosen device; the plain file device takes no further action.
    ''' </summary>
    Public Sub Close_EdRTF(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByVal periph As e_periphRTF = e_periphRTF.file)
        Dim fgtc As String, lig As String
        Dim nf As Short
        Dim trouve As Boolean
        Dim cle As String, typ As String

        rtf.CloseDocument(False)
        If COMMUN.StrLeft(RTFoutputFILE, COMMUN.disc, False) Then
            ' The catalog key is the file name with extension, with spaces turned into "|",
            ' followed by " 1 STR STR " or, for roots BL and RL, " 1 SES SES ". Example: "MY
            ' NOTE.RTF" gives "MY|NOTE.RTF 1 STR STR ".
            cle = COMMUN.Replace(COMMUN.ExtractNameExtFile(RTFoutputFILE), " ", "|", 1, -1, CompareMethod.Binary)
            typ = "STR"
            If COMMUN.rac = "BL" Or COMMUN.rac = "RL" Then
                typ = "SES"
            End If
            cle = cle & " 1 " & typ & " " & typ & " "
            fgtc = COMMUN.ExtractPath(RTFoutputFILE) & "FATDOC.GTC"
            trouve = False
            If Dir(fgtc, FileAttribute.Normal) > "" Then
                nf = COMMUN.FreeFile()
                COMMUN.FileOpen(nf, fgtc, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                Do While Not EOF(nf)
                    lig = LineInput(nf)
                    ' A prefix match on the key counts as already registered; the search stops at
                    ' the first hit and the file is closed before any append.
                    If COMMUN.StrLeft(lig, cle, False) Then
                        trouve = True
                        Exit Do
                    End If
                Loop
                COMMUN.FileClose(nf)
            End If
            If Not trouve Then
                ' The error handler covers only opening the catalog for append; on failure it
                ' shows the message at L2 and resumes at L0, which closes the channel.
                On Error GoTo L2
                nf = COMMUN.FreeFile()
                COMMUN.FileOpen(nf, fgtc, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                On Error GoTo 0
                ' New entries are padded with underscores to a fixed 500 characters.
                cle = cle & New String("_"c, 500 - Len(cle))
                COMMUN.PrintLine(nf, cle)
L0:
                COMMUN.FileClose(nf)
            End If
        End If
        Select Case periph
            Case e_periphRTF.editor
                COMMUN.MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                COMMUN.SetCurrentCursor(Cursors.Default)
                OpenNoteRTF(RTFoutputFILE)
            Case e_periphRTF.print
                COMMUN.MainMESSAGE("Début de l'impression", False)
                rtf.PrintDocument(RTFoutputFILE)
                COMMUN.MainMESSAGE("Impression finie", False)
                COMMUN.SetCurrentCursor(Cursors.Default)
            Case e_periphRTF.PDF
                PrintRTFAsPDF(rtf)
        End Select
        ' When RTF_SavDerMnu is set, the output file name is passed to COMMUN.saveder after output
        ' to any device.
        If RTF_SavDerMnu Then
            COMMUN.saveder(RTFoutputFILE)
        End If
        COMMUN.SetCurrentCursor(Cursors.Default)
        ' Exit here keeps normal flow from running into the error handler below.
        Exit Sub
L2:
        MsgBox("erreur " & CStr(Err.Number) & " : " & Err.Description & " Fichier " & fgtc, MsgBoxStyle.OkOnly, "Edition au format RTF")
        Resume L0
    End Sub

    ''' <summary>
    ''' Prints the current output file on the device named COMMUN.PrinterPDF by making it the
    ''' Windows default printer through WScript.Network, printing, then restoring the default saved
    ''' beforehand. Nothing happens if no PDF device is configured. If the device isn't among the
    ''' installed printers, the default is left unchanged and a message is shown.
    ''' </summary>
    Public Sub PrintRTFAsPDF(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        If "" = COMMUN.PrinterPDF Then
            Exit Sub
        End If
        Dim oldPrinter As String = ""
        Dim net As Object
        Try
            Dim found As Boolean
            Dim ps As System.Drawing.Printing.PrinterSettings
            Dim prn As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
            net = CreateObject("WScript.Network")
            ps = New System.Drawing.Printing.PrinterSettings()
            ' A new PrinterSettings starts on the current default printer, so its name is what
            ' gets restored after printing.
            oldPrinter = ps.PrinterName
            found = False
            For Each prn In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers
                If prn.DeviceName = COMMUN.PrinterPDF Then
                    COMMUN.SetCurrentCursor(Cursors.WaitCursor)
                    net.SetDefaultPrinter(COMMUN.PrinterPDF)
                    found = True
                    Exit For
                End If
            Next
            If Not found Then
                MsgBox("No printer device defined as PDF device", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            COMMUN.SetCurrentCursor(Cursors.WaitCursor)
            rtf.PrintDocument(RTFoutputFILE)
            net.SetDefaultPrinter(oldPrinter)
            COMMUN.SetCurrentCursor(Cursors.Default)
        Catch ex As Exception
            Exit Sub
        Finally
            net = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes one table line of title, value, unit and optional comment, either as a plain-text
    ''' record on channel Nued or as a row of the RTF table.
    ''' </summary>
    Public Sub RTFTab_Line(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, Optional ByVal Value As String = "", Optional ByVal unit As String = "", Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0, Optional ByRef sAlign As String = "")
        Dim sTitle As String, sValue As String, sUnit As String, sEnd As String
        Dim pos As Short
        Dim isNum As Boolean
        Dim test As String
        Dim nuImg As Short
        Dim algn As RTFENGINECOMLib.GrRtfEngineAlignTypeConstants

        ' A numeric title is a message number. Values above 9000 mean message pos-10000, keeping
        ' only the text before the first ":" and then before "=". Example: "10025" looks up
        ' message 25, and "Longueur = " becomes "Longueur".
        If IsNumeric(LineTitle) Then
            pos = CShort(Val(LineTitle))
            If pos > 9000 Then
                nuImg = pos - 10000
                LineTitle = COMMUN.imag(nuImg, False, False)
                pos = InStr(LineTitle, ":")
                If pos > 0 Then
                    LineTitle = Left(LineTitle, pos - 1)
                End If
                pos = InStr(LineTitle, "=")
                If pos > 0 Then
                    LineTitle = Left(LineTitle, pos - 1)
                End If
            Else
                LineTitle = COMMUN.imag(pos, False, False)
            End If
            LineTitle = Trim(LineTitle)
        End If
        ' A "#" in the title or value marks message references that MsgNum expands.
        If InStr(LineTitle, "#") <> 0 Then
            LineTitle = COMMUN.MsgNum(LineTitle, False)
        End If
        If InStr(Value, "#") <> 0 Then
            Value = COMMUN.MsgNum(Value, False)
        End If
        COMMUN.DelMultiSpace(LineTitle)
        sEnd = ""
        ' Plain-text mode runs when RTF is off or a text channel is open. RTF commands are
        ' stripped, the title is left-justified in 40 columns and the value right-justified in 10,
        ' and fields are joined by ";". Example: "Poids", "12.5", "kg" gives two spaces, "Poids"
        ' plus 35 spaces, ";", six spaces plus "12.5", then ";kg". The unit is written here
        ' whether or not Ed_Unit is set.
        If Not uRTF Or COMMUN.Nued > 0 Then
            DeleteRTFcmd(LineTitle, False)
            If Len(LineTitle) < 40 Then
                sTitle = Space(40)
                sTitle = LSet(LineTitle, Len(sTitle))
            Else
                sTitle = LineTitle
            End If
            If Len(Value) < 10 Then
                sValue = Space(10)
                sValue = RSet(Value, Len(sValue))
            Else
                sValue = Value
            End If
            DeleteRTFcmd(unit, False)
            sUnit = ";" & unit
            If Comment > "" Then
                DeleteRTFcmd(Comment, False)
                sUnit = sUnit & ";" & Comment
            End If
            COMMUN.PrintLine(COMMUN.Nued, "  " & sTitle & ";" & sValue & sUnit & sEnd)
        Else
            RTFtab_init_Text()
            ' The value counts as numeric if it parses as given, with dots turned to commas, or
            ' with commas turned to dots, so "12.5" and "12,5" both right-align whatever the
            ' decimal separator.
            test = Value
            If IsNumeric(test) Then
                isNum = True
            End If
            test = COMMUN.Replace(Value, ".", ",", 1, -1, CompareMethod.Binary)
            If IsNumeric(test) Then
                isNum = True
            End If
            test = COMMUN.Replace(Value, ",", ".", 1, -1, CompareMethod.Binary)
            If IsNumeric(test) Then
                isNum = True
            End If
            ' The leading apostrophe is removed after the numeric test. Thus "'123" fails
            ' IsNumeric, is left-aligned, and prints as "123".
            If COMMUN.StrLeft(Value, "'", False) Then
                Value = Mid(Value, 2)
            End If
            If isNum Then
                algn = RTFENGINECOMLib.GrRtfEngineAlignTypeConstants.grAlignRight
                RTFtab_set_Align(algn, 2, 0)
            Else
                algn = RTFENGINECOMLib.GrRtfEngineAlignTypeConstants.grAlignLeft
                RTFtab_set_Align(algn, 2, 0)
            End If
            ' An explicit sAlign overrides the alignment chosen from the value type.
            If sAlign > "" Then
                algn = RTF_align_str2typ(sAlign)
                RTFtab_set_Align(algn, 2, 0)
            End If
            RTFtab_text(1) = LineTitle
            RTFtab_text(2) = Value
            ' The unit fills column 3 only when Ed_Unit is nonzero; the comment always goes in the
            ' last column, RTFtab_NbCol.
            If Ed_Unit <> 0 Then
                RTFtab_text(3) = unit
            End If
            If Comment > "" Then
                RTFtab_text(RTFtab_NbCol) = Comment
            End If
            ' nucolbold is passed both as the bold flag (when nonzero) and as the column number.
            RTFtab_WriteLine(rtf, False, False, nucolbold <> 0, nucolbold, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns a stripped copy and leaves the caller's string untouched; tout also converts
    ''' superscript 2 and 3 to plain digits.
    ''' </summary>
    Public Function RTF_DelCMD(ByVal w As String, Optional ByRef tout As Boolean = False) As String
        Dim s As String = w
        DeleteRTFcmd(s, tout)
        Return s
    End Function

    ''' <summary>
    ''' Replaces the RTF symbol constants with plain tokens and removes subscript, superscript and
    ''' paragraph commands in place, for plain-text output.
    ''' </summary>
    Public Sub DeleteRTFcmd(ByRef w As String, Optional ByRef tout As Boolean = False)
        ' The compound subscripted constants are replaced before the generic "\sub " and
        ' "\nosupersub" removals, because those removals would cut out the pieces the constants
        ' need to match.
        w = COMMUN.Replace(w, RTFsym_muf, "muf", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_sigadm, "SIGMAadm", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_sigred, "SIGMAred", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_sigmax, "SIGMAmax", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_sigmaE, "SIGMAe", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, "\sub ", "", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, "\par ", "", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, "\super ", "", 1, -1, CompareMethod.Binary)
        ' The spaced form is removed first so its trailing space goes with it; the bare form then
        ' catches cases such as RTFindice output.
        w = COMMUN.Replace(w, "\nosupersub ", "", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, "\nosupersub", "", 1, -1, CompareMethod.Binary)
        If tout Then
            w = COMMUN.Replace(w, "²", "2", 1, -1, CompareMethod.Binary)
            w = COMMUN.Replace(w, "³", "3", 1, -1, CompareMethod.Binary)
        End If
        w = COMMUN.Replace(w, RTF_phi, "DIA", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_sig, "SIGMA", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_som, "SOMME", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTF_pi, "PI", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTF_tau, "TAU", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTFsymbol_psi, "PSI", 1, -1, CompareMethod.Binary)
        w = COMMUN.Replace(w, RTF_SQR, "RAC", 1, -1, CompareMethod.Binary)
    End Sub

    ''' <summary>
    ''' Each RTFTab_Line... wrapper formats v with its quantity's formatter and passes the matching
    ''' unit string; several ask for the formatted zero mode.
    ''' </summary>
    Public Sub RTFTab_LinePDS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatPDS(v, e_ZeroMode.formated), Unit_PDS(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineEFP(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatEFP(v, e_ZeroMode.formated), Unit_EFP(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineEFS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatEFS(v, e_ZeroMode.formated), Unit_EFS(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineEFL(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatEFL(v, e_ZeroMode.formated), Unit_EFL(), Comment, nucolbold, "")
    End Sub

    ''' <summary>
    ''' An empty title defaults to "Taux de travail".
    ''' </summary>
    Public Sub RTFTab_LineTX(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        If LineTitle = "" Then
            LineTitle = "Taux de travail"
        End If
        RTFTab_Line(rtf, LineTitle, FormatTX(v), Unit_TX(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineDIS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatDIS(v, e_ZeroMode.formated), Unit_DIS(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineDIM(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatDIM(v), Unit_DIM(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineDIM4(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatDIM4(v), Unit_DIM4(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LinePRS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatPRS(v), Unit_PRS(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineDEP(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatDEP(v), Unit_DEP(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LineMOM(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatMOM(v, e_ZeroMode.formated), Unit_MOM(), Comment, nucolbold, "")
    End Sub

    Public Sub RTFTab_LinePRSba(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatPRSba(v), Unit_PRSba(), Comment, nucolbold, "")
    End Sub

    ''' <summary>
    ''' The value is passed to FormatROT as radians; any conversion is left to that formatter and
    ''' its unit.
    ''' </summary>
    Public Sub RTFTab_LineROT(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal LineTitle As String, ByVal radians As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatROT(radians), Unit_ROT(), Comment, nucolbold, "")
    End Sub

End Module
