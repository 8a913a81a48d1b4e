' Gathers shared helpers for a load-calculation program. They convert wind placement types to
' display names and titles under several national annexes, and parse materials and yes/no words.
' Other helpers format program-code values, read form controls while flagging changes, shift
' characters to encode and decode text, parse selection lists, set psi factors on load cases and
' purge derived files from a project folder. The routines are mostly independent.
' Placement_Type2name calls Placement_Type2Title when a title is wanted, CLEAN_PROJECT relies on
' CLEAN_PROJECT_Orphans before asking to delete, and uncrypt wraps décoder, which reverses
' encoder.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports RTF_module
Imports mCommon
Imports XX_Module
Partial Module COMMUN
	




    ''' <summary>
    ''' Picks a message number for the placement type under the chosen annex and returns msgout's
    ''' text for it. Under UK, FR_IIIa gets -1098, the same message FRANCE uses for FR_II, which
    ''' matches the "II" label that Placement_Type2name gives it there. FR_II and FR_IIIb under
    ''' GENERAL, ROMANIA or UK, and every type under other annexes, get no number.
    ''' </summary>
    Function Placement_Type2Title(ByVal PlacementType As e_WindPlacementType, Optional ByVal iNorme As e_EC1_NA = e_EC1_NA.FRANCE) As String
        Dim NoMsg As Short
        Select Case iNorme
            Case e_EC1_NA.FRANCE
                Select Case PlacementType
                    Case e_WindPlacementType.FR_0
                        NoMsg = -1097
                    Case e_WindPlacementType.FR_II
                        NoMsg = -1098
                    Case e_WindPlacementType.FR_IIIa
                        NoMsg = -1099
                    Case e_WindPlacementType.FR_IIIb
                        NoMsg = -1100
                    Case e_WindPlacementType.FR_IV
                        NoMsg = -1101
                End Select
            Case e_EC1_NA.GENERAL, e_EC1_NA.ROMANIA, e_EC1_NA.UK
                Select Case PlacementType
                    Case e_WindPlacementType.FR_0
                        NoMsg = -1097
                    Case e_WindPlacementType.FR_IIIa
                        NoMsg = -1098
                    Case e_WindPlacementType.FR_IV
                        NoMsg = -1101
                End Select
        End Select
        ' Zero works as the "no title" marker because every assigned number is negative, so those
        ' unmatched cases return an empty string.
        If NoMsg <> 0 Then
            Return msgout(NoMsg, "", "", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Matching is exact and case-sensitive, so "steel" or " STEEL" falls to Case Else, is reported
    ''' through MainMESSAGE and returns err. French words, English words and the codes "0" to "3"
    ''' are accepted, and only steel and timber have a one-letter code.
    ''' </summary>
    Function Str2MaterialType(ByVal str As String) As e_MaterialType
        Dim w As String
        Dim w2 As e_MaterialType
        w = str
        Select Case w
            Case "METAL", "STEEL", "M", "1"
                w2 = e_MaterialType.steel
            Case "BOIS", "TIMBER", "B", "3"
                w2 = e_MaterialType.timber
            Case "BETON", "CONCRETE", "2"
                w2 = e_MaterialType.concrete
            Case "QQ", "RDM", "AUTRE", "OTHER", "INCONNU", "UNKNOWN", "0"
                w2 = e_MaterialType.unknown
            Case Else
                MainMESSAGE("type de matériau '" & str & "' inconnu", False)
                w2 = e_MaterialType.err
        End Select
        Return w2
    End Function

    ''' <summary>
    ''' Returns the class label, and the default "0" is overwritten on every path. FRANCE keeps five
    ''' distinct labels, while GENERAL, ROMANIA and UK renumber them, so FR_IIIa gives "IIIa" under
    ''' FRANCE but "II" under UK. An unknown type gives "?" plus its numeric value, and an unknown
    ''' annex gives "?norme=" plus the annex value.
    ''' </summary>
    Public Function Placement_Type2name(ByVal Placement As e_WindPlacementType, Optional ByVal iNorme As e_EC1_NA = e_EC1_NA.FRANCE _
                        , Optional ByVal ReturnNameAndTitle As Boolean = False) As String
        Placement_Type2name = "0"
        Select Case iNorme
            Case e_EC1_NA.FRANCE
                Select Case Placement
                    Case e_WindPlacementType.FR_0
                        Placement_Type2name = "0"
                    Case e_WindPlacementType.FR_II
                        Placement_Type2name = "II"
                    Case e_WindPlacementType.FR_IIIa
                        Placement_Type2name = "IIIa"
                    Case e_WindPlacementType.FR_IIIb
                        Placement_Type2name = "IIIb"
                    Case e_WindPlacementType.FR_IV
                        Placement_Type2name = "IV"
                    Case Else
                        Placement_Type2name = "?" & CStr(Placement)
                End Select
            Case e_EC1_NA.GENERAL, e_EC1_NA.ROMANIA, e_EC1_NA.UK
                Select Case Placement
                    Case e_WindPlacementType.FR_0
                        Placement_Type2name = "0"
                    Case e_WindPlacementType.FR_II
                        Placement_Type2name = "I"
                    Case e_WindPlacementType.FR_IIIa
                        Placement_Type2name = "II"
                    Case e_WindPlacementType.FR_IIIb
                        Placement_Type2name = "III"
                    Case e_WindPlacementType.FR_IV
                        Placement_Type2name = "IV"
                    Case Else
                        Placement_Type2name = "?" & CStr(Placement)
                End Select
            Case Else
                Placement_Type2name = "?norme=" & CStr(iNorme)
        End Select
        ' The title is appended in parentheses only when one exists. FR_II under UK stays plain
        ' "I" because Placement_Type2Title has no number for it.
        If ReturnNameAndTitle Then
            Dim w As String
            w = Placement_Type2Title(Placement, iNorme)
            If w > "" Then
                Placement_Type2name = Placement_Type2name & " (" & w & ")"
            End If
        End If
    End Function


    ''' <summary>
    ''' Scans from the right and cuts at the last character that is not a digit, period or comma.
    ''' "IPE200" gives "IPE" and "A1.5" gives "A", while a string made only of those characters, or
    ''' an empty one, comes back unchanged rather than empty.
    ''' </summary>
    Function StrDelRightNum(ByVal s As String) As String
        Dim i As Short
        Dim x As String
        For i = Len(s) To 1 Step -1
            x = Mid(s, i, 1)
            Select Case x
                Case "0" To "9", ".", ","
                Case Else
                    Return Left(s, i)
            End Select
        Next i
        Return s
    End Function

    ''' <summary>
    ''' Builds a list of temporary and derived file patterns and keeps those that match something in
    ''' the folder. It then adds orphan UTI files, asks the user, and deletes on Yes. With no folder
    ''' given it works on disc.
    ''' </summary>
    Public Sub CLEAN_PROJECT(Optional ByVal folder As String = "")
        Dim LstCHARGE(1000) As String
        Dim nCHARGE As Short
        If folder = "" Then folder = disc
        Dim i As Short, n As Short
        Dim w As String
        Dim fax As String
        Dim fax2 As String
        ' A backslash is added unless the folder ends in ":". A folder already ending in "\" gets
        ' a second one, which the Replace before deletion collapses.
        w = Right(folder, 1)
        If w <> ":" Then folder = folder & "\"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.$$$"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.ML_GPTQ"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.ML_GCVT"

        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "Climatic_Errors_Report.txt"

        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "PTQ.MLT"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "CVT.MLT"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "ARC_LAMCOL.MLT"

        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.MLG"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "Lst_PouOrtho.uti"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "AV_GLOBAL_POU.*"

        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "snowProperties.bin"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "windProperties.bin"

        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.MBG"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.JVG"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.BLG*"
        nCHARGE = nCHARGE + 1 : LstCHARGE(nCHARGE) = "*.RLG"

        ' n2 compacts the list in place into full paths of matching patterns; it never passes i,
        ' so unread entries are never overwritten. n3 sums the matched files for the prompt.
        Dim n2 As Short = 0
        Dim n3 As Short = 0
        For i = 1 To nCHARGE
            fax = folder & LstCHARGE(i)
            If FichiersExistent(fax) Then
                n2 = n2 + 1 : LstCHARGE(n2) = folder & LstCHARGE(i)
                n3 = n3 + FileCount(fax)
            End If
        Next i
        nCHARGE = n2

        ' Appends each .UTI file that has no .MLF file of the same base name, raising nCHARGE.
        CLEAN_PROJECT_Orphans(folder, "MLF", "UTI", nCHARGE, LstCHARGE)

1:      Select Case MsgBox(n3 & " fichiers vont être effacés (Non=Consulter)", MsgBoxStyle.YesNoCancel, "Purger " & folder)
            Case MsgBoxResult.Yes
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.No
                fax2 = dtrv & "Lst_CleanProject.txt"
                n = FreeFile()
                FileOpen(n, fax2, OpenMode.Output, OpenAccess.Write)
                PrintLine(n, n3 & " fichiers peuvent être effacés") : PrintLine(n)
                For i = 1 To nCHARGE
                    PrintLine(n, LstCHARGE(i))
                    ' Only wildcard entries are expanded with Dir, so the report shows each
                    ' matched file under its pattern.
                    If InStr(LstCHARGE(i), "*") <> 0 Then
                        fax = Dir(LstCHARGE(i))
                        While fax > ""
                            PrintLine(n, "   ---> " & fax)
                            fax = Dir()
                        End While
                    End If
                Next i
                FileClose(n)
                consultfic(fax2)
                GoTo 1
        End Select

        ' Kill accepts wildcards, so one pattern entry removes all files it matches.
        For i = 1 To nCHARGE
            LstCHARGE(i) = Replace(LstCHARGE(i), "\\", "\")
            If FichiersExistent(LstCHARGE(i)) Then Kill(LstCHARGE(i))
        Next i
    End Sub

    ''' <summary>
    ''' For each file with ChildExt it swaps the extension letters for ParentExt, so with "UTI" and
    ''' "MLF", "beam.UTI" is checked against "beam.MLF". When that parent is absent, the child's
    ''' full path goes to Aj_LstStr with the shared count and list.
    ''' </summary>
    Private Sub CLEAN_PROJECT_Orphans(ByVal folder As String, ByVal ParentExt As String, ByVal ChildExt As String, ByRef nSyntax As Short, ByRef LstSyntax() As String)
        Dim fax As String
        Dim fax2 As String
        fax = Dir(folder & "*." & ChildExt)
        While fax > ""
            fax2 = folder & StrDelRight(fax, Len(ChildExt)) & ParentExt
            If Not My.Computer.FileSystem.FileExists(fax2) Then
                Aj_LstStr(folder & fax, nSyntax, LstSyntax)
            End If
            fax = Dir()
        End While
    End Sub

    ''' <summary>
    ''' Keeps distinct values with a list of comments each, using index 1 upward. A value already
    ''' present gets the comment appended, up to UBound(LstComment, 2) comments. A new value is
    ''' added with this comment as its first. Once a row or the value array is full, extra comments
    ''' or values are dropped without notice.
    ''' </summary>
    Public Sub StackInt_Comment(ByVal v As Short, ByVal Comment As String, ByRef nStack As Short, _
                        ByRef StackInt() As Short, ByRef Ncomment() As Short, ByRef LstComment(,) As String)
        Dim i As Short
        For i = 1 To nStack
            If StackInt(i) = v Then
                If Ncomment(i) < UBound(LstComment, 2) Then
                    Ncomment(i) = Ncomment(i) + 1 : LstComment(i, Ncomment(i)) = Comment
                End If
                Exit Sub
            End If
        Next i
        If nStack < UBound(StackInt) Then
            nStack = nStack + 1 : StackInt(nStack) = v
            Ncomment(nStack) = 1 : LstComment(nStack, Ncomment(nStack)) = Comment
        End If
    End Sub

    ''' <summary>
    ''' Replaces a keyword in place, ignoring case; any other word leaves w untouched.
    ''' </summary>
    Public Sub ClimaticCode_ProgCodes(ByRef w As String)
        Select Case UCase(w)
            Case "NUM"
                w = ClimaticCode
            Case "NAME"
                w = GARBEROClimaticCode_Name(CType(-2147484, e_GARBEROClimaticCode))
            Case "SHORTNAME"
                w = GARBEROClimaticCode_ShortName(CType(-2147484, e_GARBEROClimaticCode))
        End Select
    End Sub

    ''' <summary>
    ''' Explicit French and English yes/no words are checked first. A string starting with "NO_" is
    ''' then false. Anything else is true only if Val reads a non-zero leading number, so "2" is
    ''' true while "maybe" and "" are false.
    ''' </summary>
    Function str2bln(ByVal s As String) As Boolean
        Select Case UCase(s)
            Case "N", "NO", "NON", "0"
                Return False
            Case "Y", "O", "YES", "OUI", "-1", "1", "+1"
                Return True
        End Select
        If StrLeft(s, "NO_", False) Then Return False
        Return Val(s) <> 0
    End Function

    ''' <summary>
    ''' Formats w in place from sw. sw(2) is a unit keyword or format pattern, sw(3) a flag or
    ''' multiplier and sw(4) a target width, so sw needs indices up to 4.
    ''' </summary>
    Sub ProgCodes_format(ByRef w As String, ByVal sw() As String, ByVal Nround As Short)
        Dim cff As Single, ff As Single
        Dim b1 As Boolean
        Dim ech As Single
        If IsNumeric(w) Then
            RemplaceComma(w)
            cff = Val(w)
            b1 = str2bln(sw(3))
            Select Case UCase(sw(2))
                Case "EFP"
                    w = RTF_module.Format_EFP(cff, b1, RTF_module.e_ZeroMode.formated)
                Case "EFL"
                    w = RTF_module.Format_EFL(cff, b1, RTF_module.e_ZeroMode.formated)
                Case "EFS"
                    w = RTF_module.Format_EFS(cff, b1, RTF_module.e_ZeroMode.formated)
                Case "DIS"
                    w = RTF_module.Format_DIS(cff, b1, RTF_module.e_ZeroMode.formated)
                Case "DIM"
                    w = RTF_module.Format_DIM(cff, b1, RTF_module.e_ZeroMode.formated)
                Case "SEC"
                    w = RTF_module.Format_SEC(cff, b1)
                Case "PDS"
                    w = RTF_module.Format_PDS(cff, b1, RTF_module.e_ZeroMode.formated)
                ' For other codes, a non-zero numeric sw(3) scales the value, so "2.5" with "1000"
                ' becomes 2500. Then sw(2) is applied as a VB6 pattern, or without a pattern the
                ' value is rounded to Nround decimals when Nround is positive.
                Case Else
                    If sw(3) > "" Then
                        ff = Val(sw(3))
                        If ff <> 0 Then cff = cff * ff
                    End If
                    If sw(2) > "" Then
                        w = VB6.Format(cff, sw(2))
                    Else
                        If Nround > 0 Then w = CStr(System.Math.Round(cff, Nround))
                    End If
            End Select
            ' Drops a trailing decimal separator, such as one left by a pattern like "0.".
            If StrRight(w, ".", False) Or StrRight(w, ",", False) Then w = StrDelRight(w, 1)
        Else
            If sw(2) > "" Then w = VB6.Format(w, sw(2))
        End If
        ' Pads to the width in sw(4). The "&" pattern pads on the right and every other pattern on
        ' the left, so "12.5" with width 7 becomes "   12.5". Text already at or over the width is
        ' left as is.
        ech = Val(sw(4))
        If (0 < ech) And (Len(w) < ech) Then
            If sw(2) = "&" Then
                w = w & Space(ech - Len(w))
            Else
                w = Space(ech - Len(w)) & w
            End If
        End If
        RemplaceComma(w)
    End Sub


    ''' <summary>
    ''' Adds three msgout texts without clearing first, so on an empty combo SelectedIndex 0, 1 and
    ''' 2 match messages -986, -985 and -1058.
    ''' </summary>
    Public Sub IniCmbTableUnit(ByRef cmb As System.Windows.Forms.ComboBox)
        With cmb.Items
            .Add(msgout(-986, "", "", ""))
            .Add(msgout(-985, "", "", ""))
            .Add(msgout(-1058, "", "", ""))
        End With
    End Sub

    ''' <summary>
    ''' This reader and the four below store a new value only when it differs from val, then set chg
    ''' and call DonModif(-1). chg is never reset to False, so a caller can gather changes across
    ''' many calls.
    ''' </summary>
    Public Sub chk_get(ByVal chk As System.Windows.Forms.CheckBox, ByRef val As Short, ByRef chg As Boolean)
        Dim w As Byte
        ' CheckState is 0, 1 or 2, so it fits in a Byte.
        w = chk.CheckState()
        If w <> val Then
            val = w : chg = True : DonModif(-1)
        End If
    End Sub
    ''' <summary>
    ''' Compares the selected item's CMB_ItemData value, whereas cmb_GetIndex compares the position,
    ''' which is -1 when nothing is selected.
    ''' </summary>
    Public Sub cmb_GetData(ByVal cmb As System.Windows.Forms.ComboBox, ByRef val As Short, ByRef chg As Boolean)
        Dim v As Short
        v = CMB_ItemData(cmb)
        If v <> val Then
            val = v : chg = True : DonModif(-1)
        End If
    End Sub
    Public Sub cmb_GetIndex(ByVal cmb As System.Windows.Forms.ComboBox, ByRef val As Short, ByRef chg As Boolean)
        Dim v As Short
        v = cmb.SelectedIndex
        If v <> val Then
            val = v : chg = True : DonModif(-1)
        End If
    End Sub
    ''' <summary>
    ''' Single values are compared exactly, so any parsed difference counts as a change.
    ''' </summary>
    Public Sub txt_get(ByVal txt As System.Windows.Forms.TextBox, ByRef val As Single, ByRef chg As Boolean)
        Dim v As Single
        v = cmn_ml_jv.caltxt(txt.Text, True, False)
        If v <> val Then
            val = v : chg = True : DonModif(-1)
        End If
    End Sub
    Public Sub txtDIM_get(ByVal txtDIM As System.Windows.Forms.TextBox, ByRef val As Single, ByRef chg As Boolean)
        Dim v As Single
        v = RTF_module.Get_DIM(txtDIM.Text, False, False)
        If v <> val Then
            val = v : chg = True : DonModif(-1)
        End If
    End Sub

    ''' <summary>
    ''' Reverses odd-length text first, then raises each character code by 20 plus its position mod
    ''' 20. "AB", being even, becomes codes 65+21=86 and 66+22=88, giving "VX".
    ''' </summary>
    Function encoder(ByVal l As String) As String
        Dim i As Short
        Dim carac, c As String
        encoder = ""
        Dim lon As Short
        lon = Len(l)
        If lon Mod 2 = 1 Then l = StrReverse(l)
        For i = 1 To lon
            carac = Mid(l, i, 1)
            c = Chr(Asc(carac) + 20 + (i Mod 20))
            encoder = encoder & c
        Next i
    End Function

    ''' <summary>
    ''' Undoes encoder by subtracting the same shift at each position and only then reversing odd
    ''' lengths. This order is needed because encoder reversed before shifting, so the positions
    ''' line up; "VX" gives back "AB".
    ''' </summary>
    Function décoder(ByVal l As String) As String
        Dim i As Short
        Dim carac, c As String
        décoder = ""
        Dim lon As Short
        lon = Len(l)
        For i = 1 To lon
            carac = Mid(l, i, 1)
            c = Chr(Asc(carac) - 20 - (i Mod 20))
            décoder = décoder & c
        Next
        If lon Mod 2 = 1 Then décoder = StrReverse(décoder)
    End Function

    ''' <summary>
    ''' Trims before decoding, so surrounding spaces are neither decoded nor kept.
    ''' </summary>
    Sub uncrypt(ByRef s As String)
        Dim s2 As String
        s2 = Trim(s)
        s = décoder(s2)
    End Sub

    ''' <summary>
    ''' Builds a VB6 fixed-width "\...\" pattern whose length, backslashes included, equals len,
    ''' with a leading space counted in len when requested. Length 8 with the separator gives " \" +
    ''' 5 spaces + "\". len must be at least 3 with the separator and 2 without.
    ''' </summary>
    Function Len2formatSTR(ByVal len As Short, Optional ByVal IncludingSeparatorBefore As Boolean = True) As String
        Dim n1 As Short
        Dim w, w2 As String

        If IncludingSeparatorBefore Then
            n1 = len - 3
            w2 = " "
        Else
            n1 = len - 2
            w2 = ""
        End If
        w = w2 & "\" & VB.Space(n1) & "\"
        Return w
    End Function

    ''' <summary>
    ''' Turns selection text into a boolean mask. Comments are removed, the text is upper-cased,
    ''' split on spaces and evaluated in the module's parser state. After the mask is cleared,
    ''' decomelt expands each element into i1 to i2 step iinc. Values 1 to nef are set, 99 or 999
    ''' select everything, and others are ignored.
    ''' </summary>
    Public Sub ListLST(ByVal txtLST As String, ByRef selec() As Boolean)
        Dim lst As String
        Dim ifi As Short, i As Short
        Dim iinc, i1, i2 As Short
        Dim fax As String

        lst = EnlevRem(txtLST)
        lst = Trim(UCase(lst))

        xaX = 50
        DecompLineInput(lst, " ")
        CalculExpression()
        Mat_raz(selec, False, -1, -1)
        For i = 1 To xi
            fax = xai(i)
            decomelt(fax, i1, i2, iinc)
            xai(i) = fax
            For ifi = i1 To i2 Step iinc
                Select Case ifi
                    Case 1 To nef
                        selec(ifi) = True
                    Case 999, 99
                        Mat_raz(selec, True, -1, -1)
                End Select
            Next ifi
        Next i
    End Sub

    ''' <summary>
    ''' Sets the case's three psi factors. An altitude above 1000 gets 0.7, 0.5 and 0.2, while 1000
    ''' itself and below gets 0.5, 0.2 and 0.
    ''' </summary>
    Public Sub PSI_Snow(ByVal nucas As Short, ByVal SnowAltitude As Short)
        With cha_tab(nucas)
            If SnowAltitude > 1000 Then
                .psi0 = 0.7
                .psi1 = 0.5
                .psi2 = 0.2

            Else
                .psi0 = 0.5
                .psi1 = 0.2
                .psi2 = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Fixed factors with psi2 zero, as in PSI_Temp below, which differs only in psi1.
    ''' </summary>
    Public Sub PSI_Wind(ByVal nucas As Short)
        With cha_tab(nucas)
            .psi0 = 0.6
            .psi1 = 0.2
            .psi2 = 0

        End With
    End Sub
    Public Sub PSI_Temp(ByVal nucas As Short)
        With cha_tab(nucas)
            .psi0 = 0.6
            .psi1 = 0.5
            .psi2 = 0

        End With
    End Sub


    ''' <summary>
    ''' Copies elements 1 to 9 into the by-ref outputs, skipping index 0. s needs an upper bound of
    ''' at least 9 even when fewer outputs are passed.
    ''' </summary>
    Public Sub s2lst(ByVal s() As String, Optional ByRef s1 As String = "", Optional ByRef s2 As String = "", Optional ByRef s3 As String = "", Optional ByRef s4 As String = "", Optional ByRef s5 As String = "", Optional ByRef s6 As String = "", Optional ByRef s7 As String = "", Optional ByRef s8 As String = "", Optional ByRef s9 As String = "")
        s1 = s(1)
        s2 = s(2)
        s3 = s(3)
        s4 = s(4)
        s5 = s(5)
        s6 = s(6)
        s7 = s(7)
        s8 = s(8)
        s9 = s(9)
    End Sub
    ''' <summary>
    ''' Same as s2lst for Singles, copying elements 1 to 11, so v needs an upper bound of at least
    ''' 11.
    ''' </summary>
    Public Sub v2lst(ByVal v() As Single, Optional ByRef v1 As Single = 0, Optional ByRef v2 As Single = 0, Optional ByRef v3 As Single = 0, Optional ByRef v4 As Single = 0, Optional ByRef v5 As Single = 0, Optional ByRef v6 As Single = 0, Optional ByRef v7 As Single = 0, Optional ByRef v8 As Single = 0, Optional ByRef v9 As Single = 0, Optional ByRef v10 As Single = 0, Optional ByRef v11 As Single = 0)
        v1 = v(1)
        v2 = v(2)
        v3 = v(3)
        v4 = v(4)
        v5 = v(5)
        v6 = v(6)
        v7 = v(7)
        v8 = v(8)
        v9 = v(9)
        v10 = v(10)
        v11 = v(11)
    End Sub

End Module
