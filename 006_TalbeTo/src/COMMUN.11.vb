' Shared helpers for the program: setting up program-wide globals, PRINT USING–style formatting,
' reading comma-separated records into the xac/xad/xai/xas arrays, writing INI values, converting
' distance lists to and from text, and translating forms from resource files. The routines share
' module-level state rather than passing it. FicWinIni, set by iniGammeMELODY, is the target of
' the INI writers, so that routine must run first. UTILectLig fills xac, which txt_activate then
' reads. Numeric text is normalised to a point decimal separator on the way in and out, because
' Val only understands the point.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms

Partial Module COMMUN





    ''' <summary>
    ''' Sets the program-wide identity, path and option globals; later code reads them instead of
    ''' recomputing them.
    ''' </summary>
    Public Sub iniGammeMELODY()
        Dim n As Short
        Dim tex As String
        n = 13
        tex = ""

        vers = "2009"
        ' n is 13 and tex is empty, so Revi becomes "13" both here and below.
        Revi = Format(n, "00") + tex
        protect = 17100
        VersionWelvidex = "17"
        ' These values replace the ones assigned just above, so after this call vers is "2013",
        ' protect 21100, VersionWelvidex "21" and ServicePackNum 1.
        ServicePackNum = 6

        vers = "2013"
        Revi = Format(n, "00") + tex
        protect = 21100
        VersionWelvidex = "21"
        ServicePackNum = 1

        ' Built from vers, so it must follow the last vers assignment; here it gives
        ' "c:\welvidex\garbero2013\bin\".
        MyVisionPath = "c:\welvidex\garbero" & vers & "\bin\"
        TestModeMiseAuPoint()
        dwin = GetWindowsDir()
        ' FicWinIni is the file that wcfgInt, WcfgLng, WcfgSng and WCfgStr write to, so those
        ' writers depend on this line having run.
        FicWinIni = dprg & "MELODY" & vers & ".INI"

        titre_gamme_prog = "MELODY"
        Module_uses_EC1 = True
        Module_uses_EC2 = True
        Module_uses_EC3 = True
        Module_uses_EC8 = True

        auteur = "WELVIDEX, 1, RUE EXEMPLE, 00000 Villexemple, FRANCE, Tél: 01.23.45.67.89"


        Dim f As String
        f = CurDir() + "\" + "NO_STREAM_WRITER.TXT"
        ' Marker files in the current directory switch options: if the first file is present,
        ' StreamWriter saves are disabled, and v2014 is True only when the second file exists.
        UseStreamWriterForFileSaves = Not My.Computer.FileSystem.FileExists(f)

        f = CurDir() + "\" + "2014_1004.TXT"
        v2014 = My.Computer.FileSystem.FileExists(f)

    End Sub

    ''' <summary>
    ''' Builds the result by walking the image one character at a time. Each placeholder takes the
    ''' next value, numbers from v and strings from s, through one shared counter nv that starts at
    ''' 0 on each call.
    ''' </summary>
    Public Function usin(ByVal im As String) As String
        '-----------------------------------
        '   cette fonction représente l'instruction PRINT USING de Visual Basic
        '   im: image ; v(..) = variables
        '   s(..) = chaînes de caràctéres
        '-----------------------------------
        Dim im2, d, d2 As String
        Dim i, j, k, nv As Short
        Dim res2 As String
        usin = ""
        If IsNumeric(im) Then
            ' A numeric image is treated as an image number and replaced by the text that imag
            ' returns for it.
            im2 = imag(CShort(Val(im)), False, False)
        Else
            im2 = im
        End If
        For i = 1 To Len(im2)
            d = Mid(im2, i, 1)
            Select Case d
            Case "#", "0"
                '   dimensionnement d'un nombre (attention , . ^^^^ %....)
                res2 = ""
                ' Gathers the whole numeric field. Each pass appends the current character, then
                ' looks at the next one and advances i only if that is #, point, 0 or ^. For
                ' example, "##.##" yields res2 "##.##", which is five characters wide.
                Do
                    res2 = res2 & d
                    d = Mid(im2, i + 1, 1)
                    If d <> "#" And d <> "." And d <> "0" And d <> "^" Then
                        Exit Do
                    End If
                    i = i + 1
                Loop
                If res2 = "." Then
                    usin = usin & res2
                Else
                    ' A trailing ^^^^ is the PRINT USING exponent marker, turned into the "E+00"
                    ' scientific form that Format understands.
                    If Right(res2, 4) = "^^^^" Then
                        res2 = Left(res2, Len(res2) - 4) & "E+00"
                    End If

                    ' nv is shared with the string cases, so in the image "## &" the number comes
                    ' from v(1) and the string from s(2).
                    nv = nv + 1
                    d = Space(Len(res2))
                    ' RSet right-aligns the formatted number in a field as wide as the image part,
                    ' truncating it if it is longer.
                    d = RSet(VB6.Format(v(nv), res2), Len(d))
                    usin = usin & d
                End If
                remplace(usin, ",", ".", -1)
            Case "&"
                nv = nv + 1
                usin = usin & s(nv)
            Case "!"
                '   affichage de la première lettre d'un mot
                nv = nv + 1
                usin = usin & Left(s(nv), 1)
            Case "\"
                '   cadrage à la gauche d'une chaîne de caractères
                j = InStr(i + 1, im2, "\")
                nv = nv + 1
                ' With no closing backslash j is 0. For any i above 1 the width is then negative,
                ' so the string is appended whole and i stays where it was.
                If j - i + 1 < 0 Then
                    res2 = s(nv)
                Else
                    res2 = Space(j - i + 1)
                    res2 = LSet(s(nv), Len(res2))
                End If
                usin = usin & res2
                If j > 0 Then i = j
            Case Else
                usin = usin & d
            End Select
        Next i
    End Function

    ''' <summary>
    ''' Reads one record from file nuficUTI: a leading value into nulin, then ncola text fields,
    ''' then ncoln numeric fields. Any field past end of file keeps its cleared value.
    ''' </summary>
    Public Sub UTILectLig()
        Dim i As Short
        Dim d As String = ""
        If Not EOF(nuficUTI) Then Input(nuficUTI, nulin)
        ' Clears the arrays up to 1000 entries so that nothing from the previous record remains.
        ' xas is not cleared here; it is only reassigned in the numeric loop below.
        For i = 1 To 1000
            xac(i) = ""
            xad(i) = 0
            xai(i) = 0
        Next
        For i = 1 To ncola
            If Not EOF(nuficUTI) Then Input(nuficUTI, xac(i))
        Next
        For i = 1 To ncoln
            If Not EOF(nuficUTI) Then
                Input(nuficUTI, d)
                ' #TRUE# and #FALSE# are how VB writes booleans to a file; they map to -1 and 0.
                Select Case d
                    Case "#TRUE#"
                        xad(i) = -1
                    Case "#FALSE#"
                        xad(i) = 0
                    Case Else
                        xad(i) = DBLval(d)
                End Select
            End If

            xas(i) = xad(i)
            ' xai only receives values that fit a Short. A larger value such as 40000 leaves
            ' xai(i) at 0 while xad(i) and xas(i) hold 40000.
            If Math.Abs(xad(i)) <= 32767 Then xai(i) = xad(i)
        Next i
    End Sub

    ''' <summary>
    ''' Val ignores the current culture and reads only a point as the decimal mark, so commas are
    ''' converted first.
    ''' </summary>
    Public Function valtxt(ByVal s As String) As Single
        RemplaceComma(s)
        valtxt = Val(s)
    End Function

    ''' <summary>
    ''' Shows OK and Cancel buttons, but the choice is not returned, so callers cannot act on it.
    ''' </summary>
    Public Sub WarningBox(ByRef nomess As Short, Optional ByRef par1 As String = "", Optional ByRef par2 As String = "", Optional ByRef par3 As String = "")
        Dim d As String
        d = msgout(nomess, par1, par2, par3)
        MsgBox(d, MsgBoxStyle.OkCancel)
    End Sub

    ''' <summary>
    ''' WritePrivateProfileString stores key c under section a of FicWinIni. Its return value is
    ''' kept in b and never checked.
    ''' </summary>
    Public Sub wcfgInt(ByRef a As String, ByRef c As String, ByVal v As Short)
        Dim x, b As Integer
        b = WritePrivateProfileString(a, c, VB6.Format(v), FicWinIni)
    End Sub

    Public Sub WcfgLng(ByVal a As String, ByVal c As String, ByVal v As Integer)
        Dim x, b As Integer
        '   modification d'un entier dans le fichier INI
        b = WritePrivateProfileString(a, c, VB6.Format(v), FicWinIni)
    End Sub

    Public Sub WcfgSng(ByRef a As String, ByRef c As String, ByRef v As Single)
        Dim d As String
        Dim x, b As Integer
        d = Uformat(v)
        b = WritePrivateProfileString(a, c, d, FicWinIni)
    End Sub

    Public Sub WCfgStr98(ByRef a As String, ByRef c As String, ByVal v As String)
        Dim x, b As Integer
        '   modification d'une chaîne de caractères dans le fichier INI
        RemplaceComma(v)
        ' Unlike the other writers, this one targets a fixed file name instead of FicWinIni.
        b = WritePrivateProfileString(a, c, v, "welvidex.ini")
    End Sub

    Public Sub WCfgStr(ByRef a As String, ByRef c As String, ByVal v As String, Optional ByVal NoneChange As Boolean = False)
        Dim x, b As Integer
        '   modification d'une chaîne de caractères dans le fichier INI
        If Not NoneChange Then
            ' Replace works on substrings and is case-sensitive, so "True" inside a longer word is
            ' also replaced, while "true" is left as it is.
            v = Replace(v, "Vrai", "-1", 1, -1, CompareMethod.Binary)
            v = Replace(v, "True", "-1", 1, -1, CompareMethod.Binary)
            v = Replace(v, "Faux", "0", 1, -1, CompareMethod.Binary)
            v = Replace(v, "False", "0", 1, -1, CompareMethod.Binary)
            v = Replace(v, ",", ".", 1, -1, CompareMethod.Binary)
        End If
        b = WritePrivateProfileString(a, c, v, FicWinIni)
    End Sub

    Public Function WhatUnitePente() As String
        Select Case typunitpente
            Case e_TypeUnitPente.POURCENT
                WhatUnitePente = "%"
            Case e_TypeUnitPente.DEGRES
                WhatUnitePente = "deg"
            Case Else
                WhatUnitePente = ""
        End Select
    End Function

    Public Function xFormat(ByRef valeur As Single, ByRef imag As String) As String
        xFormat = VB6.Format(valeur, imag)
        RemplaceComma(xFormat)
    End Function

    Public Function Uformat(ByVal v As Single) As String
        ' Under Option Strict Off the Single is converted to text using the current culture, which
        ' may produce a comma; that is why RemplaceComma follows.
        Uformat = v
        RemplaceComma(Uformat)
    End Function

    Public Function DBLval(ByVal t As String) As Double
        Dim tbis As String = t
        remplace(tbis, ",", ".", -1)
        DBLval = Val(tbis)
    End Function

    ''' <summary>
    ''' Same as DBLval. Despite its name it returns a Double.
    ''' </summary>
    Public Function SNGval(ByVal t As String) As Double
        Dim tbis As String = t
        remplace(tbis, ",", ".", -1)
        SNGval = Val(tbis)
    End Function

    Public Sub TBR_AddSep(ByRef Tbr As Windows.Forms.ToolStrip, ByRef nu As Short)
        Dim s As New Windows.Forms.ToolStripSeparator
        ' Image inutile imposée par VB6. 
        With s
            .ImageKey = "HELP"
            ' Naming the separator "SEP" plus its index keeps separator names distinct when each
            ' call uses a different nu.
            .Name = "SEP" & nu
        End With

        Tbr.Items.Add(s)
    End Sub
    ''' <summary>
    ''' Writes runs as "count*value" and single items as the value alone. For example, nDist 2,
    ''' Count {3,1} and Dist {20,35} give "3*20 35". str_2_ListDist reads this format back.
    ''' </summary>
    Public Function ListDist2_2_str(ByRef nDist As Short, ByRef Count() As Short, ByRef Dist() As Single, Optional ByVal ValType As String = "") As String
        Dim NuDist As Short
        Dim s As String
        Dim strdist As String

        If nDist = 0 Then
            ListDist2_2_str = ""
            Exit Function
        End If

        ListDist2_2_str = ""
        For NuDist = 1 To nDist
            strdist = Dist2_2_str(Dist(NuDist), ValType)
            If Count(NuDist) > 1 Then
                s = ListDist2_2_str & " " & Count(NuDist) & "*" & strdist
            Else
                s = ListDist2_2_str & " " & strdist
            End If
            ListDist2_2_str = s
        Next NuDist
        ListDist2_2_str = Trim(ChgComma(ListDist2_2_str, "", "", "", "", "", ""))
    End Function
    ''' <summary>
    ''' DIS and DIM go through valDIS and valDIM; any other ValType uses the plain Single-to-String
    ''' conversion.
    ''' </summary>
    Public Function Dist2_2_str(ByVal dist As Single, Optional ByVal ValType As String = "") As String

        Select Case ValType
            Case "DIS"
                Dist2_2_str = valDIS(dist, False)
            Case "DIM"
                Dist2_2_str = valDIM(dist, False, False)
            Case Else
                Dist2_2_str = dist
        End Select
        Dist2_2_str = ChgComma(Dist2_2_str, "", "", "", "", "", "")
    End Function

    ''' <summary>
    ''' Converts back from text. Val reads only the leading number, so trailing letters are ignored.
    ''' </summary>
    Public Function str_2_Dist2(ByVal str As String, Optional ByVal ValType As String = "") As Single
        str = ChgComma(str, "", "", "", "", "", "")
        Select Case ValType
            Case "DIS"
                str_2_Dist2 = Get_DIS(str, False)
            Case "DIM"
                str_2_Dist2 = Get_DIM(str, False, False)
            Case Else
                str_2_Dist2 = Val(str)
        End Select
    End Function
    Public Function ListDist_2_str(ByRef nDist As Short, ByRef dist() As Single) As String
        Dim i As Short
        Dim nFin As Short
        Dim separateur As String
        Dim AllTheSame As Boolean

        ListDist_2_str = ""
        If nDist = 0 Then
            Exit Function
        End If

        ' Trailing zero entries are dropped. If every entry is zero, the loop ends with nFin at 0,
        ' AllTheSame stays True, and the result is dist(1), which is "0".
        For nFin = nDist To 1 Step -1
            If dist(nFin) <> 0 Then Exit For
        Next nFin
        AllTheSame = True
        For i = 2 To nFin
            If dist(1) <> dist(i) Then AllTheSame = False
        Next i

        ' When every kept entry equals the first, only one value is written: {5,5,0,0} gives "5",
        ' while {5,7,0} gives "5 7".
        If AllTheSame Then
            ListDist_2_str = dist(1)
        Else
            For i = 1 To nFin
                ListDist_2_str = ListDist_2_str & " " & dist(i)
            Next i
            ListDist_2_str = Trim(ListDist_2_str)
        End If
    End Function

    ''' <summary>
    ''' Splits the text on spaces (at most 100 tokens). "n*v" or "nXv" adds v n times and a plain
    ''' number adds it once, so "3*20 35" fills 20,20,20,35 and sets nDist to 4.
    ''' </summary>
    Public Sub str_2_ListDist(ByRef str_Renamed As String, ByRef ListDist() As Single, Optional ByRef nDist As Short = 0)
        Dim irech As Short
        Dim neval As Short
        Dim ncomp As Short
        Dim nd As Short
        Dim nw As Short
        Dim tno(100) As String
        Dim wPente As Single
        Dim wdist As Single

        nDist = 0
        DecompString(str_Renamed, " ", 100, tno, nd, False)
        For irech = 1 To nd
            nw = InStr(tno(irech), "*")
            If nw = 0 Then
                ' X is matched in upper case, so "3x20" is accepted too; * is checked first.
                nw = InStr(UCase(tno(irech)), "X")
            End If
            If nw > 0 Then
                wPente = Mid(tno(irech), nw + 1)
                wdist = Val(tno(irech))
                ncomp = mini(wdist, 1000)
            Else
                ncomp = 1
                wPente = Val(tno(irech))
            End If
            For neval = 1 To ncomp
                ' Stops early, without error, once the array's upper bound is reached. Filling
                ' starts at index 1.
                If nDist >= UBound(ListDist, 1) Then Exit Sub
                nDist = nDist + 1
                ListDist(nDist) = wPente
            Next neval
        Next irech
    End Sub
    ''' <summary>
    ''' Decodes spacing codes. "0A100N4" gives Deb 0, Fin 100, Nespace 4 and espace 25; "10R5P20"
    ''' gives Deb 10, Nespace 5 and espace 20. espace is left unchanged when the count is 0 or there
    ''' is no P.
    ''' </summary>
    Public Sub DecompXaXnN(ByRef c As String, ByRef Deb As Single, ByRef espace As Single, ByRef Nespace As Short, Optional ByVal ValType As String = "")

        Deb = str_2_Dist2(c, ValType)
        Nespace = 0

        Dim Fin As Single
        Dim i As Short
        Dim J As Short

        c = c
        ' Letters are matched case-sensitively; if both A and R appear, the A form is used.
        i = InStr(c, "A")
        J = InStr(c, "R")
        If i > 0 Then
            Fin = str_2_Dist2(Mid(c, i + 1), ValType)
            Nespace = 0
            i = InStr(c, "N")
            If i > 0 Then
                Nespace = Val(Mid(c, i + 1))
            End If
            If Nespace > 0 Then
                espace = (Fin - Deb) / Nespace
            End If
        ElseIf J > 0 Then
            Nespace = Val(Mid(c, J + 1))
            J = InStr(c, "P")
            If J > 0 Then
                espace = str_2_Dist2(Mid(c, J + 1), ValType)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the trimmed text after the first "=". A leading quote is removed along with the last
    ''' character, and "#n" is replaced by message n from msgout; anything else is returned as is.
    ''' </summary>
    Public Function ReadStringFrm(ByVal x As String) As String
        Dim nomess As Short
        Dim def As Short

        def = InStr(x, "=")
        If def > 0 Then
            ReadStringFrm = Trim(Mid(x, def + 1))
            Select Case Left(ReadStringFrm, 1)
                Case """"
                    ReadStringFrm = Mid(ReadStringFrm, 2, Len(ReadStringFrm) - 2)
                Case "#"
                    nomess = Val(Mid(ReadStringFrm, 2))
                    ReadStringFrm = msgout(nomess, "", "", "")
            End Select
        Else
            ReadStringFrm = ""
        End If
    End Function
    ''' <summary>
    ''' Translates a form from a text resource laid out like a VB6 form file. It finds the "BEGIN
    ''' VB.FORM name" block, then applies the caption, tooltip, text and combo items found in each
    ''' control's nested BEGIN…END block. If the file is missing, nothing is done.
    ''' </summary>
    Public Sub SetupFormInit(ByRef frm As Object, Optional ByVal fwin As String = "")

        Dim Ctrls() As Windows.Forms.Control
        Dim fich As Short
        Dim indxo As Short
        Dim indxf As Short

        Dim i As Short
        Dim t As String
        Dim cle As String
        Dim s() As String = New String(100) {}

        cle = ""
        ' Forms whose name starts with rac and an underscore use the rac-specific resource; all
        ' other forms use the common one. The language prefix comes from Langue_Interface.
        If fwin = "" Then
            ' recherche des fichiers  3 premieres lettres du form X_*.*
            If UCase(Left(frm.Name, 3)) = UCase(rac) & "_" Then
                fwin = Langue_Interface.Value & "_forms." & rac & "X"
            Else
                fwin = Langue_Interface.Value & "_forms." & "CMN"
            End If
        End If

        fwin = dRESOURCE & fwin

        If Not My.Computer.FileSystem.FileExists(fwin) Then Exit Sub

        fich = FreeFile()

        FileOpen(fich, fwin, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        While Not EOF(fich)
            t = LineInput(fich)
            t = Trim(t)
            DecompString(UCase(t), " ", 100, s, i, False)
            ' Tokens are compared in upper case, so matching the form name is case-insensitive.
            If s(1) = "BEGIN" And _
                s(2) = "VB.FORM" _
                And s(3) = UCase(frm.Name) Then
                Do While Not EOF(fich)
                    t = LineInput(fich)
                    t = Trim(t)
                    DecompString(UCase(t), " ", 100, s, i, False)
                    ' The third token names the control. indxf stays -1 when no child control has
                    ' that name, and its properties are then skipped.
                    If s(1) = "BEGIN" Then
                        indxf = -1 : ReDim Ctrls(0)
                        getAllChildControls(frm, Ctrls)
                        For indxo = 0 To UBound(Ctrls)
                            If UCase(Ctrls(indxo).Name) = s(3) Then indxf = indxo : Exit For
                        Next
                        Do While Not EOF(fich)
                            t = LineInput(fich)
                            t = Trim(t)
                            DecompString(UCase(t), " ", 100, s, i, False)
                            Select Case s(1)
                                Case "END"
                                    cle = ""
                                    Exit Do
                                ' cle keeps the latest KEY for the ADDITEM lines that follow, and
                                ' is reset at the block's END.
                                Case "KEY" : cle = ReadStringFrm(t)
                                Case "TOOLTIPTEXT"        ' ToolTip
                                    If indxf > -1 Then frm.ToolTip1.SetToolTip(Ctrls(indxf), ReadStringFrm(t))
                                Case "TEXT"               ' TextBox
                                    ' Values are read from t, not the upper-cased tokens, so
                                    ' translated text keeps its case.
                                    If indxf > -1 Then If TypeOf Ctrls(indxf) Is TextBox Then Ctrls(indxf).Text = ReadStringFrm(t)
                                Case "CAPTION"            ' Label
                                    If indxf > -1 Then If TypeOf Ctrls(indxf) Is Label Then Ctrls(indxf).Text = ReadStringFrm(t)
                                Case "ADDITEM"            ' ComboBox
                                    If indxf > -1 Then If TypeOf Ctrls(indxf) Is ComboBox Then CObj(Ctrls(indxf)).Items.Add(Cmb_Item_SubItem(ReadStringFrm(t), cle, False))
                            End Select
                        Loop
                    Else
                        Select Case s(1)
                            ' Lines outside any control block apply to the form; END here closes
                            ' the form block, and the While loop is then left.
                            Case "CAPTION" : frm.Text = ReadStringFrm(t)
                            Case "END" : Exit Do
                        End Select
                    End If
                Loop

                Exit While

            End If

        End While

        FileClose(fich)
    End Sub

    ''' <summary>
    ''' Uses the current record read by UTILectLig: xac(2) names the target by Tag, matched
    ''' case-insensitively, and xac(3) is the text to set. Only the first matching TextBox or
    ''' NumericUpDown is changed.
    ''' </summary>
    Public Sub txt_activate(ByRef f As Windows.Forms.Form)
        Dim t As String
        Dim texte As String
        Dim Ctrls() As Windows.Forms.Control
        Dim indxo As Short
        t = UCase(xac(2))
        texte = xac(3)

        ReDim Ctrls(0)
        getAllChildControls(f, Ctrls)
        For indxo = 0 To UBound(Ctrls)
            If TypeOf Ctrls(indxo) Is TextBox Or TypeOf Ctrls(indxo) Is NumericUpDown Then
                If UCase(Ctrls(indxo).Tag) = t Then
                    Ctrls(indxo).Text = texte
                    Exit Sub
                End If
            End If
        Next
        ' Reached only when no control matched; reports message -37 with the requested tag and the
        ' form's Tag.
        affmsg(-37, "TXT " & xac(2), f.Tag, "", "")
    End Sub

End Module
