' Holds the shared state used to build report tables, either through a GrRtfDocumentEngine or,
' when uRTF is False, as semicolon-separated text lines printed through COMMUN. A caller sets
' RTFtab_NbCol, the column widths, titles and formats, then calls RTFtab_Start. For each row it
' fills RTFtab_text and calls RTFtab_WriteLine. The module's column arrays run from 1 to
' MAX_RTFTABCOLUMNS. Before each engine call, their values are copied and ShiftArray moves them
' down to 0-based positions. Extra titles registered with RTFtab_Xtitre are swapped into the title
' slots only while their row is written.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib
Partial Module RTF_module
    Public Batch_NoRedess As Boolean
    Public CurrentReportStyle As ReportStyle
    Public CH_MyEd, CH_VEd, CH_NEd, CH_Txy, CH_MzEd As String
    Public RTF_LeftHeader_LogoTyp As Short, RTF_LeftHeader_UserLogoFile As String

    ''' <summary>
    ''' Shifts in place with no resizing. Each item moves nShift places, and the slots it leaves
    ''' keep their old values. The default of -1 is what the table writers use to turn 1-based
    ''' column slots into the 0-based arrays they pass to the engine.
    ''' </summary>
    Public Sub ShiftArray(ByRef arr As Array, Optional ByVal nShift As Integer = -1)
        ' Shift all member of an array.
        ' If nShift < 0, shift left  : delete n first items.
        ' If nShift > 0, shift right : delete n last items.

        Dim i As Integer
        Dim j, k, iStart, iEnd, iStep As Integer
        ' Example with UBound 50 and nShift -1: iEnd is 49, so arr(0)=arr(1) through
        ' arr(49)=arr(50), and arr(50) keeps its old value.
        If nShift < 0 Then
            iStart = 0
            iEnd = VB.UBound(arr, 1) + nShift
            iStep = 1
        ElseIf nShift > 0 Then
            ' A right shift walks downwards so that each source item is read before it is
            ' overwritten.
            iStart = VB.UBound(arr, 1)
            iEnd = nShift
            iStep = -1
        ElseIf nShift = 0 Then
            iStart = 0
            iEnd = VB.UBound(arr, 1)
            iStep = 1
        End If

        For j = iStart To iEnd Step iStep
            arr(j) = arr(j - nShift)
        Next j
    End Sub

    Public RTF_Notations As Short = 0

    ''' <summary>
    ''' Registers an extra title row entry spanning the 1-based columns nucol1 to nucol2, to be
    ''' written by RTFtab_Start. A nucol1 of 0 registers nothing.
    ''' </summary>
    Public Sub RTFtab_Xtitre(ByRef nuXtitre As Short, ByVal Name As String, ByVal nucol1 As Short, Optional ByVal nucol2 As Short = 0)
        If nucol1 = 0 Then Exit Sub
        ' A zero nuXtitre takes the next free number, which is written back to the caller through
        ' ByRef. Example: with RTFtab_Xtitre_Nbr at 2, the new entry becomes 3.
        If nuXtitre = 0 Then nuXtitre = RTFtab_Xtitre_Nbr + 1
        RTFtab_Xtitre_Nbr = Math2d.maxi(RTFtab_Xtitre_Nbr, nuXtitre)
        If InStr(Name, "#") > 0 Then Name = MsgNum(Name, False)
        If IsNumeric(Name) Then Name = imag(val(Name), False, False)
        ' An empty name is stored as a single space, the same placeholder the other title setters
        ' use.
        RTFtab_Xtitre_Name(nuXtitre) = IIf(Name = "", " ", Name)
        RTFtab_Xtitre_nucol1(nuXtitre) = nucol1
        ' When nucol2 is 0 or less, the title covers only nucol1.
        RTFtab_Xtitre_nucol2(nuXtitre) = IIf(nucol2 > 0, nucol2, nucol1)
    End Sub

    ''' <summary>
    ''' The arrays below are declared with this bound, so they hold indices 0 to 50. Columns use 1
    ''' to 50, and slot 0 is the one ShiftArray drops.
    ''' </summary>
    Public Const MAX_RTFTABCOLUMNS As Short = 50
    Public RTFtab_NbCol As Short
    ''' <summary>
    ''' RTFtab_nLIN is reset by RTFtab_Start and counts the rows passed to RTFtab_WriteLine, except
    ''' bottom lines. RTFtab_text holds the current row's cells, which are cleared after each write.
    ''' </summary>
    Public RTFtab_nLIN As Short, RTFtab_text(MAX_RTFTABCOLUMNS) As String
    Public CentralHeader, LeftHeader, RightHeader As String
    Public CentralFooter, LeftFooter, RightFooter As String
    Public RTFtab_RTFwidth(MAX_RTFTABCOLUMNS) As Double
    Public RTFtab_TXTwidth(MAX_RTFTABCOLUMNS) As Short
    ''' <summary>
    ''' Sets the padded width of each text-mode column. RTFtab_Start computes it, and title rows may
    ''' widen it.
    ''' </summary>
    Private TXT_TitlesWidth(MAX_RTFTABCOLUMNS) As Short
    Public RTFtab_AlignStyle(MAX_RTFTABCOLUMNS) As GrRtfEngineAlignTypeConstants
    Public RTFtab_BorderStyle(MAX_RTFTABCOLUMNS) As GrRtfEngineBorderStyleConstants
    Public RTFtab_Texture(MAX_RTFTABCOLUMNS) As tagGrRTFEngineTextureInfo
    Public RTFtab_BorderType(MAX_RTFTABCOLUMNS) As GrRtfEngineBorderTypeConstants
    Public RTFtab_FontAttrib(MAX_RTFTABCOLUMNS) As GrRtfEngineFontAttributesConstants

    Public RTFtab_titre(MAX_RTFTABCOLUMNS) As String
    Public RTFtab_Titre_StartColumn(MAX_RTFTABCOLUMNS) As Short
    Public RTFtab_Titre_EndColumn(MAX_RTFTABCOLUMNS) As Short
    Public RTFtab_Unit(MAX_RTFTABCOLUMNS) As String
    Public RTFtab_coef(MAX_RTFTABCOLUMNS) As Single

    Public RTFtab_format(MAX_RTFTABCOLUMNS) As String
    Public RTFtab_vMAX(MAX_RTFTABCOLUMNS) As Single
    Public RTFtab_vSOM(MAX_RTFTABCOLUMNS) As Single
    Public RTFtab_vMIN(MAX_RTFTABCOLUMNS) As Single
    Public RTFtab_vABS(MAX_RTFTABCOLUMNS) As Single
    ''' <summary>
    ''' The extra titles keep 1-based column numbers. RTFtab_Start subtracts 1 when it copies them
    ''' into the title span arrays.
    ''' </summary>
    Public RTFtab_Xtitre_Nbr As Short
    Public RTFtab_Xtitre_Name(MAX_RTFTABCOLUMNS) As String
    Public RTFtab_Xtitre_nucol1(MAX_RTFTABCOLUMNS) As Short
    Public RTFtab_Xtitre_nucol2(MAX_RTFTABCOLUMNS) As Short


    Public RTFoutputFILE As String, RTF_AutoNumFile As Boolean, RTF_SavDerMnu As Boolean
    ''' <summary>
    ''' These strings embed markup in which "\sub ... \nosupersub " wraps a subscript, as in RTF.
    ''' </summary>
    Public Const RTFsymbol_sig As String = "\symbol s"
    Public Const RTFsym_sigeb = "\symbol s\sub eb \nosupersub "
    Public Const RTF_phi_small = "\symbol j"
    Public Const RTF_tau As String = "\symbol t"
    Public Const RTFsymbol_xsi = "\symbol x"
    Public Const RTF_ksi = "\symbol Y"
    Public Const RTF_khi = "\symbol c"
    Public Const RTFsymbol_eps As String = "\symbol e"
    Public Const RTFsym_delta As String = "\symbol D"
    Public Const RTFsymbol_ro As String = "\symbol r"
    Public Const RTF_gamma = "\symbol g"
    Public Const RTF_gammaM0 = "\symbol g\sub M0 \nosupersub "
    Public Const RTF_gammaM1 = "\symbol g\sub M1 \nosupersub "
    Public Const RTF_gammaM2 = "\symbol g\sub M2 \nosupersub "
    Public Const RTFsym_mu = "\symbol m"
    Public Const RTF_alpha = "\symbol a"
    Public Const RTF_beta = "\symbol b"
    Public Const RTF_delta = "\symbol d"
    Public Const RTF_eta = "\symbol h"
    Public Const RTF_lambda = "\symbol l"
    Public Const RTF_teta = "\symbol q"
    Public Const RTF_dtr = "\symbol f\sub tr \nosupersub "
    Public Const RTF_fc28 = "f\sub c28 \nosupersub "
    Public Const RTF_sigBC = "\symbol s\sub bc \nosupersub "
    Public InputUnit As Boolean
    Public RTF_cvDIS, RTF_cvDIM, RTF_cvDIMba, RTF_cvDIM3, RTF_cvDIM4, RTF_cvDEP, RTF_cvSEC, RTF_cvVOL, RTF_cvPNT, RTF_cvROT, RTF_cvEFS, RTF_cvEFP, RTF_cvEFL, RTF_cvMOM, RTF_cvPRS, RTF_cvPRSba, RTF_cvSRF, RTF_cvPDS, RTF_cvPRX, RTF_cvPRU, RTF_cvTX, RTF_strCMB, RTF_strSEC, RTF_cvVIT, RTF_cvVLV, RTF_cvDBI, RTF_cvDEN As t_tabunit
    Public RTFdef_cvDIS, RTFdef_cvDIM, RTFdef_cvDIMBA, RTFdef_cvDIM3, RTFdef_cvDIM4, RTFdef_cvDIM6, RTFdef_cvSEC, RTFdef_cvVOL, RTFdef_cvPNT, RTFdef_cvROT, RTFdef_cvEFL, RTFdef_cvEFP, RTFdef_cvDEP, RTFdef_cvEFS, RTFdef_cvMOM, RTFdef_cvSRF, RTFdef_cvPRS, RTFdef_cvPRSba, RTFdef_cvTX, RTFdef_strCMB, RTFdef_strSEC, RTFdef_cvPDS, RTFdef_cvPRX, RTFdef_cvPRU, RTFdef_cvVIT, RTFdef_cvVLV, RTFdef_cvDBI, RTFdef_cvDEN As t_tabunit
    Public EdSavMisePage As Boolean   ' MISE EN PAGE SAUVEGARDEE AU PREMIER PASSAGE EN EDITION
    Public Ed_Unit As Short           ' UNITES UTILISEES POUR L'EDITION
    Public Ed_STP_auto As Boolean     ' SAUT DE PAGE AUTOMATIQUE (edition)
    Public ini_STP_auto As Boolean    ' SAUT DE PAGE AUTOMATIQUE (fichier init.)
    ''' <summary>
    ''' Selects the output path in every writer here: the engine when True, TXT_WriteTableLineS or
    ''' COMMUN.PrintLine when False.
    ''' </summary>
    Public uRTF As Boolean       ' RTF ou TXT
    Public RTF_typeHeader, RTF_typeFooter As Short
    Public RTF_TopMargin, RTF_LeftMargin, RTF_RightMargin, RTF_BottomMargin As Single
    Public RTF_Landscape As Boolean
    Public RTF_PaperSize As GrRtfEnginePaperSizeConstants
    ''' <summary>
    ''' Resets titles 1 to 50 so that each spans only its own column, in 0-based numbering. Slot 0
    ''' is left untouched.
    ''' </summary>
    Public Sub RTFtab_init_Titre()
        ' Remise à blanc de tous les Titres (RTF)
        Dim i As Short
        For i = 1 To MAX_RTFTABCOLUMNS
            RTFtab_titre(i) = " "
            RTFtab_Titre_StartColumn(i) = i - 1
            RTFtab_Titre_EndColumn(i) = i - 1
        Next
    End Sub
    Public Sub RTFtab_init_Text()
        ' Remise à blanc du contenu de la ligne en cours (RTF)
        Dim i As Short
        For i = 1 To MAX_RTFTABCOLUMNS
            RTFtab_text(i) = ""
        Next
    End Sub
    ''' <summary>
    ''' Like the setters below it, the default range 1 to 50 covers every column slot, not only
    ''' RTFtab_NbCol.
    ''' </summary>
    Public Sub RTFtab_set_format(Optional ByRef forma As String = "", Optional ByVal nucol1 As Short = 1, Optional ByVal nucol2 As Short = 50)
        ' Spécification du format d'écriture des différentes colonnes du futur TAB (RTF)
        Dim i As Short
        For i = nucol1 To nucol2
            RTFtab_format(i) = forma
        Next
    End Sub
    Public Sub RTFtab_set_Unit(Optional ByVal unit As String = " ", Optional ByVal nucol1 As Short = 1, Optional ByVal nucol2 As Short = 50)
        ' Spécification de l'unité à la suite des valeurs des différentes colonnes du futur tableau (RTF)
        Dim i As Short
        ' An empty unit is stored as a space, as RTFtab_set_Titre does for titles.
        If unit = "" Then unit = " "
        For i = nucol1 To nucol2
            RTFtab_Unit(i) = unit
        Next
    End Sub
    Public Sub RTFtab_set_coef(Optional ByRef coef As Single = 1, Optional ByVal nucol1 As Short = 1, Optional ByVal nucol2 As Short = 50)
        ' Spécification du coefficient mult. à appliquer aux valeurs des différentes colonnes du futur tableau (RTF)
        Dim i As Short
        For i = nucol1 To nucol2
            RTFtab_coef(i) = coef
        Next
    End Sub
    Public Sub RTFtab_set_Titre(Optional ByVal Title As String = " ", Optional ByVal nucol1 As Short = 1, Optional ByVal nucol2 As Short = 50)
        ' Spécification du mot de Titre des différentes colonnes du futur tableau (RTF)
        Dim i As Short
        If Title = "" Then Title = " "
        For i = nucol1 To nucol2
            RTFtab_titre(i) = Title
        Next
    End Sub
    ''' <summary>
    ''' Stores a title and its 0-based column span. The caller must assign titles in increasing
    ''' order, because an omitted start column continues after the previous title's end.
    ''' </summary>
    Public Sub RTFtab_title(ByRef nutitle As Short, ByVal titre As String, Optional ByVal StartColumn As Integer = -999, Optional ByVal EndColumn As Short = -999)
        If InStr(titre, "#") > 0 Then titre = MsgNum(titre, False)
        RTFtab_titre(nutitle) = titre
        ' Example: if title 1 spans 0 to 1, then RTFtab_title(2, "x") starts and ends at column 2.
        ' The end defaults only when the start is also omitted.
        If StartColumn = -999 Then
            If nutitle > 1 Then
                StartColumn = RTFtab_Titre_EndColumn(nutitle - 1) + 1
            Else
                StartColumn = 0
            End If
            If EndColumn = -999 Then EndColumn = StartColumn
        End If
        RTFtab_Titre_StartColumn(nutitle) = StartColumn
        RTFtab_Titre_EndColumn(nutitle) = EndColumn
    End Sub
    ''' <summary>
    ''' Writes the first NbTitle titles as one row. A value of 0 means one title per column.
    ''' </summary>
    Public Sub RTFtab_WriteTitle(ByRef rtf As GrRtfDocumentEngine, Optional ByVal NbTitle As Short = 0)
        If NbTitle = 0 Then NbTitle = RTFtab_NbCol
        Dim t(MAX_RTFTABCOLUMNS) As String, x(MAX_RTFTABCOLUMNS) As Short, y(MAX_RTFTABCOLUMNS) As Short
        Dim i As Short
        For i = 0 To MAX_RTFTABCOLUMNS
            t(i) = RTFtab_titre(i)
            x(i) = RTFtab_Titre_StartColumn(i)
            y(i) = RTFtab_Titre_EndColumn(i)
        Next
        ' Copies are shifted, not the module arrays, so title 1 reaches the engine at index 0
        ' while the 1-based slots stay intact.
        ShiftArray(t)
        ShiftArray(x)
        ShiftArray(y)
        If uRTF Then
            rtf.WriteTableTitleS(NbTitle, t, "Table Title", x, y, True)
        Else
            ' In text mode the spans are not used: column j prints RTFtab_titre(j), and the row
            ' also widens TXT_TitlesWidth.
            TXT_WriteTableLineS(RTFtab_titre, True)
        End If
    End Sub
    ''' <summary>
    ''' Opens a table and sets up its column widths and text widths, then writes an optional header,
    ''' extra titles, column titles and units, in that order. It must be called after the columns
    ''' are configured and before the first RTFtab_WriteLine.
    ''' </summary>
    Public Sub RTFtab_Start(ByRef rtf As GrRtfDocumentEngine, Optional ByVal header As String = "", Optional ByVal line_before As Boolean = False, Optional ByVal Wtitre As Boolean = False, Optional ByVal Wunits As Boolean = False, Optional ByVal Nb_Xtitre As Short = 0)
        Dim i As Short, rs As Single, t2(MAX_RTFTABCOLUMNS) As Double
        If line_before Then rtfSTL(rtf, 1)
        ' Scales the engine widths with the body font size. Sizes 12 and 0 give 1, size 9 gives
        ' 0.9, and size 14 gives about 1.167.
        Select Case COMMUN.TexteFontSize
            Case 12, 0
                rs = 1
            Case Is < 12
                rs = COMMUN.TexteFontSize / 10
            Case Is > 12
                rs = COMMUN.TexteFontSize / 12
        End Select
        For i = 1 To RTFtab_NbCol
            t2(i) = RTFtab_RTFwidth(i) * rs
        Next
        ' The shifted array places column 1's width at index 0 for StartTable.
        ShiftArray(t2)
        If uRTF Then
            rtf.StartTable(RTFtab_NbCol, 1, t2, -1)
        End If
        If header > "" Then
            If IsNumeric(header) Then header = imag(val(header), False, False)
            header = MsgNum(header, False)
            RTFtab_WriteHeader(rtf, header)
        End If
        ' Passing -1 writes every extra title registered so far.
        If Nb_Xtitre = -1 Then Nb_Xtitre = RTFtab_Xtitre_Nbr
        For i = 1 To RTFtab_NbCol
            ' The text width of each column comes from its set text width, its format length and
            ' its title length, through Math2d.maxis.
            TXT_TitlesWidth(i) = Math2d.maxis(RTFtab_TXTwidth(i), Len(RTFtab_format(i)), Len(RTFtab_titre(i)), -939393, -939393, -939393, -939393)
        Next
        ' Extra titles reuse the title slots. The current titles and spans are saved, overwritten
        ' with the extra ones converted to 0-based columns, written as one row, and then restored.
        If Nb_Xtitre > 0 Then
            Dim tit(MAX_RTFTABCOLUMNS) As String, x(MAX_RTFTABCOLUMNS) As Short, y(MAX_RTFTABCOLUMNS) As Short
            For i = 1 To RTFtab_NbCol
                tit(i) = RTFtab_titre(i)
                x(i) = RTFtab_Titre_StartColumn(i)
                y(i) = RTFtab_Titre_EndColumn(i)
            Next
            For i = 1 To Nb_Xtitre
                RTFtab_titre(i) = RTFtab_Xtitre_Name(i)
                RTFtab_Titre_StartColumn(i) = RTFtab_Xtitre_nucol1(i) - 1
                RTFtab_Titre_EndColumn(i) = RTFtab_Xtitre_nucol2(i) - 1
            Next
            RTFtab_WriteTitle(rtf, Nb_Xtitre)
            ' Only columns 1 to RTFtab_NbCol are restored, matching what was saved above.
            For i = 1 To RTFtab_NbCol
                RTFtab_titre(i) = tit(i)
                RTFtab_Titre_StartColumn(i) = x(i)
                RTFtab_Titre_EndColumn(i) = y(i)
            Next
        End If
        If Wtitre Then
            RTFtab_WriteTitle(rtf)
        End If
        If Wunits Then RTFtab_WriteUnit(rtf)
        ' The row counter restarts for the new table.
        RTFtab_nLIN = 0
    End Sub
    ''' <summary>
    ''' Writes the header as one title spanning all columns. Title 1 is borrowed for this and
    ''' restored afterwards. An empty header writes nothing.
    ''' </summary>
    Public Sub RTFtab_WriteHeader(ByRef rtf As GrRtfDocumentEngine, ByRef header As String)
        If header = "" Then Exit Sub
        Dim G_titre1 As String, x1, y1 As Short
        Dim cmpt, j As Short
        If uRTF Then
            G_titre1 = RTFtab_titre(1) : x1 = RTFtab_Titre_StartColumn(1) : y1 = RTFtab_Titre_EndColumn(1)
            RTFtab_titre(1) = header
            RTFtab_Titre_StartColumn(1) = 0
            RTFtab_Titre_EndColumn(1) = RTFtab_NbCol - 1
            RTFtab_WriteTitle(rtf, 1)
            RTFtab_titre(1) = G_titre1
            RTFtab_Titre_StartColumn(1) = x1
            RTFtab_Titre_EndColumn(1) = y1
        Else
            COMMUN.PrintLine(COMMUN.Nued, header)
            ' cmpt starts at 0, so the rule under the header is as long as the sum of the text
            ' widths. Example: widths 8, 10 and 6 give 24 dashes.
            For j = 1 To RTFtab_NbCol
                cmpt = cmpt + RTFtab_TXTwidth(j)
            Next
            COMMUN.PrintLine(COMMUN.Nued, StrDup(cmpt, "-"))
        End If
    End Sub
    ''' <summary>
    ''' Writes the current RTFtab_text row with the per-column styles, then clears the row. The
    ''' caller therefore refills every cell before each call.
    ''' </summary>
    Public Sub RTFtab_WriteLine(ByRef rtf As GrRtfDocumentEngine, Optional ByRef NoDisplayZéro As Boolean = False, Optional ByRef NoDisplayEmptyLine As Boolean = False, Optional ByRef ResetBold As Boolean = False, Optional ByVal nucolbold As Short = 0, Optional ByVal BottomLine As Boolean = False)
        Dim j As Short, nbespaces As Short, v As Single, s As String, i As Short
        Dim t(MAX_RTFTABCOLUMNS) As String, bs(MAX_RTFTABCOLUMNS) As GrRtfEngineBorderStyleConstants, bt(MAX_RTFTABCOLUMNS) As GrRtfEngineBorderTypeConstants
        Dim al(MAX_RTFTABCOLUMNS) As GrRtfEngineAlignTypeConstants, fo(MAX_RTFTABCOLUMNS) As GrRtfEngineFontAttributesConstants
        Dim tx(MAX_RTFTABCOLUMNS) As tagGrRTFEngineTextureInfo
        For j = 1 To RTFtab_NbCol
            ' With NoDisplayZéro set, a cell holding "#" goes through MsgNum. Any numeric cell
            ' whose value is 0 is blanked. Example: "0.00" becomes "".
            If NoDisplayZéro Then
                s = ChgComma(RTFtab_text(j), "", "", "", "", "", "")
                If InStr(s, "#") Then RTFtab_text(j) = MsgNum(s, False)
                If IsNumeric(RTFtab_text(j)) Then
                    v = val(ChgComma(RTFtab_text(j), "", "", "", "", "", ""))
                    If v = 0! Then RTFtab_text(j) = ""
                End If
            End If
            ' Counts blank cells so that a row made entirely of blanks can be skipped.
            If Trim(RTFtab_text(j)) = "" Then nbespaces = nbespaces + 1
        Next
        If Not (NoDisplayEmptyLine And nbespaces = RTFtab_NbCol) Then
            ' A value of 999 or -1 bolds every column, and a positive value bolds that single
            ' column.
            Select Case nucolbold
                Case 999, -1
                    RTFtab_set_bold(True, 1, RTFtab_NbCol)
                Case Is > 0
                    RTFtab_set_bold(True, nucolbold, 0)
            End Select
            ' Cell text and styles are copied into locals and shifted to 0-based positions, the
            ' same way as the titles.
            For i = 0 To MAX_RTFTABCOLUMNS
                t(i) = RTFtab_text(i)
                bs(i) = RTFtab_BorderStyle(i)
                bt(i) = RTFtab_BorderType(i)
                al(i) = RTFtab_AlignStyle(i)
                fo(i) = RTFtab_FontAttrib(i)
                tx(i) = RTFtab_Texture(i)
            Next
            ShiftArray(t)
            ShiftArray(bs)
            ShiftArray(bt)
            ShiftArray(al)
            ShiftArray(fo)
            ShiftArray(tx)
            If uRTF Then
                rtf.WriteTableLineS(t, bs, bt, al, fo, tx)
            Else
                TXT_WriteTableLineS(RTFtab_text, False)
            End If
        End If
        ' Bold is reset even when the row was skipped as empty, so it never carries over to the
        ' next row.
        If ResetBold = True Or nucolbold <> 0 Then RTFtab_set_bold(False, 1, RTFtab_NbCol)
        ' The counter also advances for skipped empty rows. Only BottomLine keeps it unchanged.
        If BottomLine = False Then RTFtab_nLIN = RTFtab_nLIN + 1
        RTFtab_init_Text()
    End Sub
    ''' <summary>
    ''' Prints one text-mode row: each cell is padded to TXT_TitlesWidth(j) and joined with ";".
    ''' Nothing is printed when COMMUN.Nued is 0.
    ''' </summary>
    Public Sub TXT_WriteTableLineS(ByVal text() As String, Optional ByVal IsTitles As Boolean = False)
        If COMMUN.Nued = 0 Then Exit Sub
        Dim ch, st As String, s As String = "", j, nbPad, nosize, l, r As Short
        For j = 1 To RTFtab_NbCol
            If j > 1 Then s = s + ";"
            ch = text(j)
            nosize = TXT_TitlesWidth(j)
            ' A title longer than the stored width widens it, so data rows written later use the
            ' same column width.
            If IsTitles Then
                If Len(ch) > nosize Then nosize = Len(ch)
                If nosize > TXT_TitlesWidth(j) Then TXT_TitlesWidth(j) = nosize
            End If
            nbPad = nosize - Len(ch)
            If nbPad > 0 Then
                Select Case RTFtab_AlignStyle(j)
                    ' Assigning nbPad / 2 to a Short rounds half to even. For a padding of 3, l is
                    ' 2 and r is 1. For a padding of 5, l is 2 and r is 3.
                    Case 3
                        ' centred
                        l = nbPad / 2 : r = nbPad - l
                        st = Space(l) & ch & Space(r)
                    Case 2, 4
                        ' right-aligned
                        st = Space(nbPad) & ch
                    Case Else
                        st = ch & Space(nbPad)
                End Select
            Else
                ' Cells at or over the width are printed whole, not truncated, so they push the
                ' later columns along.
                st = ch
            End If
            s = s & st
        Next
        COMMUN.PrintLine(COMMUN.Nued, s)
    End Sub

End Module
