' Shared helper routines: window captions built from program globals and the current folder,
' material lookup by name, a recent-files list kept through configuration reads and writes,
' message text lookup with placeholder filling, numbered file names, zoom rectangle ordering,
' trimming, title printing to channel Nued, and array fill and minimum helpers. Title printing
' shares the tittit field: Pnutitre stores a suffix there, and ptitre or PsouTitre appends it and
' then clears it, so it affects one title only. msgout returns text and also writes a type code
' back into its ByRef message number, which is why MsgOutX calls it with a local copy.
Imports Microsoft.VisualBasic.Compatibility

Partial Module COMMUN



    ''' <summary>
    ''' Builds the caption from title, version, optional revision, service pack, country name
    ''' (skipped for France) and client name, then appends the folder disc in brackets. For example,
    ''' disc "C:\data\job\" gives "[\data\job]".
    ''' </summary>
    Public Sub maincaption_disc()
        Dim l As String
        Dim s, d, p As String

        l = titre_prog & " " & vers
        If Revi > "" Then l = l & "." & Revi
        If ServicePackNum > 0 Then l = l & " SP" & ServicePackNum
        If GARBERO_Country <> e_Country.France Then l += " " & GARBEROCountry_Name()
        If Hasp_NomClient > "" Then l = l & " " & Hasp_NomClient

        ' A colon as second character marks a drive letter, which is kept apart so only the path
        ' part is shown.
        If Mid$(disc, 2, 1) = ":" Then
            p = Left$(disc, 2)
            s = Mid$(disc, 3)
        Else
            s = disc
        End If
        If StrRight(s, "\", False) Then s = Left$(s, Len(s) - 1)
        ' Skips the fixed projects prefix plus the backslash after it, so only the part below that
        ' folder is shown.
        d = "\welvidex\projects" : If StrLeft(s, d, False) Then s = Mid$(s, Len("\welvidex\projects") + 2)
        ' A root folder, or a folder equal to the prefix, leaves s empty, and then no brackets are
        ' added.
        If s > "" Then l = l & " [" & s & "]"

        MainForm.Text = l
    End Sub

    ''' <summary>
    ''' Set after the first call to maincaption with no text, so the folder caption is built only
    ''' once.
    ''' </summary>
    Dim ac As Boolean
    ''' <summary>
    ''' First call with empty l shows the folder caption. Later calls show "title : l", or the
    ''' demonstration title when serie is 999 or negative.
    ''' </summary>
    Public Sub maincaption(Optional ByRef l As String = "")
        Dim pat As String

        If ac = False And l = "" Then
            maincaption_disc()
            ac = True : Exit Sub
        End If

        If serie = 999 Or serie < 0 Then
            pat = titre_prog & " - DEMONSTRATION "
        Else
            pat = titre_prog : If l > "" Then pat = pat & " : " & l Else pat = titre_prog
        End If


        MainForm.Text = pat

        pat = Prog : If l > "" Then pat = pat & " : " & l
    End Sub

    ''' <summary>
    ''' Returns the 1-based index of nomMAT in NomMateriau. The sentinel -2147484 means "use
    ''' nuMatAcier". An empty name returns the default without a message. An unknown name shows
    ''' message -49 unless NoAffMsg is set, then returns the default.
    ''' </summary>
    Public Function NuMaterio(ByRef nomMAT As String, Optional ByRef NoAffMsg As Boolean = False, Optional ByVal numatdef As Integer = -2147484) As Short
        Dim i As Short

        If numatdef = -2147484 Then numatdef = nuMatAcier
        If nomMAT > "" Then
            ' Because nomMAT is ByRef, the caller's variable is also changed from S460 to S450.
            If nomMAT = "S460" Then nomMAT = "S450"
            For i = 1 To NBMATER
                If nomMAT = NomMateriau(i) Then Return i
            Next
            If Not NoAffMsg Then affmsg(-49, nomMAT, "", "", "")
        End If
        Return CShort(numatdef)
    End Function

    '-------------------- materio
    Public Sub materio(ByRef nom As String, ByRef trouve As Boolean, ByRef mat As Tmat, Optional ByRef NoAffMsg As Boolean = False, Optional ByVal ObjectName As String = "")
        Dim i As Short
        Dim mats(), MSGPremFIC As String
        Dim nbrmats, LngMAtrio, fi, nuficTmp As Short
        Dim nbrPROP As Short
        Dim TabPROP() As Single
        Dim Whe As Single
        Dim Nmag As Short

        ' nom is ByRef, so the caller's string is uppercased as well.
        nom = UCase(nom)
        ' Clears mat so a failed lookup carries no values from an earlier call.
        mat = Nothing
        Select Case nom
            ' "=ACIER" is served from built-in constants without opening ficMATERIO, and mat.nu
            ' stays 0 to show no file record was used.
            Case "=ACIER"
                mat.e = 2.1 * 10 ^ 7
                mat.g = 8.1 * 10 ^ 6
                mat.d = 7.85
                mat.fy = 24000
                mat.dil = 0.000011
                mat.fu = 36000
                mat.typ = e_MaterialType.steel
                mat.nu = 0
                trouve = True
                Exit Sub

            Case Else
                trouve = False
                fi = FreeFile()
                FileOpen(fi, ficMATERIO, OpenMode.Input)
                ' The file header gives the record count, the strings per record and the
                ' properties per record, in that order. Each record is then those strings followed
                ' by those numbers.
                Input(fi, LngMAtrio)
                Input(fi, nbrmats)
                Input(fi, nbrPROP)
                ReDim TabPROP(nbrPROP), mats(nbrmats)
                For nuficTmp = 1 To LngMAtrio
                    For Nmag = 1 To nbrmats : Input(fi, mats(Nmag)) : Next Nmag
                    For Nmag = 1 To nbrPROP : Input(fi, TabPROP(Nmag)) : Next Nmag

                    ' The first string of a record is the name, compared in uppercase. The record
                    ' number becomes mat.nu.
                    If UCase(mats(1)) = nom Then
                        mat.nu = (nuficTmp)
                        trouve = True
                        ' In the file, the properties are ordered e, g, dil, d, fy, fu, typ. This
                        ' differs from the order of the built-in assignments, so at least seven
                        ' properties per record are required.
                        mat.e = TabPROP(1)
                        mat.g = TabPROP(2)
                        mat.dil = TabPROP(3)
                        mat.d = TabPROP(4)
                        mat.fy = TabPROP(5)
                        mat.fu = TabPROP(6)
                        mat.typ = TabPROP(7)
                        Exit For
                    End If

                Next nuficTmp
                FileClose(fi)
                If Not trouve And Not NoAffMsg Then
                    MSGPremFIC = ""
                    ' An object name, when given, comes before the message, separated by a blank
                    ' line.
                    If ObjectName > "" Then MSGPremFIC = ObjectName & vbCr & vbCr
                    MsgBox(MSGPremFIC & msgout(-49, nom))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Rewrites the recent-files list with nomficuti first, followed by the earlier entries in
    ''' their order, skipping duplicates of it, up to 10 entries. For example, stored A, B, C and
    ''' opening B gives B, A, C.
    ''' </summary>
    Public Sub ModifDer(ByRef nomficuti As String, ByRef xprog As String)
        Dim nuDer As Short
        Dim maxder As Short = 10
        Dim dernier(maxder) As String
        Dim fic As String, i As Short
        dernier(1) = UCase(nomficuti)
        nuDer = 1
        For i = 1 To maxder
            ' Keys are "Dernier" plus Chr(i + 48): i = 1 to 9 gives digits, and i = 10 gives ":".
            ' Reading stops at the first empty key.
            fic = GCfgStr(xprog, "Dernier" & Chr(i + 48), "", False)
            If fic = "" Then Exit For
            ' Comparison is against the uppercased new name. Once 10 entries are kept, any further
            ' old entries are dropped.
            If fic <> dernier(1) And nuDer < maxder Then
                nuDer = nuDer + 1 : dernier(nuDer) = fic
            End If
        Next
        For i = 1 To nuDer : WCfgStr(xprog, "Dernier" & Chr(i + 48), dernier(i), False)
        Next
    End Sub

    ''' <summary>
    ''' Reads record |nomess| from the open random-access file nuficFen, converts it with cvDosWin,
    ''' cuts it at Chr(254), trims it, fills the "&amp;" placeholders with par1 to par3 in turn and
    ''' removes any "þ".
    ''' </summary>
    Public Function msgfic(ByRef nuficFen As Short, ByRef nomess As Short, ByRef par1 As String, ByRef par2 As String, ByRef par3 As String) As String
        Dim ms As New message(0)
        Dim p As Short

        FileGet(nuficFen, ms, Math.Abs(nomess))
        msgfic = cvDosWin(ms.txt)
        p = InStr(msgfic, Chr(254))
        If p > 0 Then msgfic = Left(msgfic, p - 1)
        msgfic = LTrim(RTrim(msgfic))
        remplace(msgfic, "&", par1, 1)
        remplace(msgfic, "&", par2, 1)
        remplace(msgfic, "&", par3, 1)
        remplace(msgfic, "þ", "", 0)
    End Function


    ''' <summary>
    ''' Positive numbers index ProgramMessages, negative numbers index CommonMessages, and 0 returns
    ''' "". An index beyond the table's upper bound leaves ms as created empty.
    ''' </summary>
    Public Function msgout(ByRef nomess As Short, Optional ByVal par1 As String = "", Optional ByVal par2 As String = "", Optional ByVal par3 As String = "") As String
        Dim ms As New message(0)
        Dim l As String
        Dim p As Short

        msgout = ""
        Select Case nomess
            Case Is > 0
                If Math.Abs(nomess) <= UBound(ProgramMessages) Then
                    ms = ProgramMessages(Math.Abs(nomess))
                End If
            Case Is < 0
                If Math.Abs(nomess) <= UBound(CommonMessages) Then
                    ms = CommonMessages(Math.Abs(nomess))
                End If
            Case 0 : Exit Function
        End Select
        l = cvDosWin(ms.txt)
        p = InStr(l, Chr(254))
        If p > 0 Then l = Left(l, p - 1)
        l = LTrim(RTrim(l))

        ' Each call fills the next "&" placeholder, so par1, par2 and par3 map to the first,
        ' second and third placeholders.
        remplace(l, "&", par1, 1)
        remplace(l, "&", par2, 1)
        remplace(l, "&", par3, 1)
        remplace(l, "þ", "", 0)
        msgout = l

        ' Overwrites the caller's ByRef nomess with a code from ms.typ: I→10, i→-10, A→11, E→12,
        ' and anything else →14.
        Select Case ms.typ
            Case "I" : nomess = 10
            Case "i" : nomess = -10
            Case "A" : nomess = 11
            Case "E" : nomess = 12
            Case Else : nomess = 14
        End Select
    End Function

    Public Function MsgOutX(ByVal numsg As Short, ByVal rang As Short) As String
        Dim n As Short


        ' n is a copy, so the type code that msgout writes back does not reach numsg. extraitrang
        ' then takes the piece at position rang.
        n = numsg : MsgOutX = msgout(n)
        MsgOutX = extraitrang(MsgOutX, rang)
    End Function

    Public Function NameFile(ByRef FileName As String) As String

        Dim Nom, xex As String

        Nom = "" : xex = ""
        DecompNomFic(FileName, "", "", Nom, xex)
        ' An extension of "*" means the name alone is returned. Otherwise the result is
        ' name.extension, both in uppercase.
        NameFile = UCase(IIf(xex = "*", Nom, Nom & "." & xex))
    End Function

    Public Function NameFileRed(ByRef FileName As String) As String
        Dim Nom As String

        Nom = ""
        DecompNomFic(FileName, "", "", Nom, "")
        NameFileRed = Nom
    End Function
    ''' <summary>
    ''' Returns the next free numbered name in folder. For example, Portique_0003.MLF and
    ''' Portique_0007.MLF give Portique_0008.MLF. debut is ByRef and is replaced by the MsgNum
    ''' result.
    ''' </summary>
    Public Function AutoFileName(ByRef folder As String, ByRef debut As String, ByRef e As String) As String
        Dim nbr As Short
        Dim lgn, n As Short
        Dim f, xx As String

        debut = MsgNum(debut, False)
        ' The length is taken after MsgNum, so the number is read just after the converted prefix.
        lgn = Len(debut)
        f = folder & debut & "*." & e

        ' If Dir$ fails, xx stays empty, the loop is skipped, and numbering starts at 0001.
        On Error GoTo A
        xx = Dir$(f)
A:
        On Error GoTo 0

        Do While xx > ""
            ' Val reads the leading digits of "0007.MLF" as 7, stopping at the dot.
            n = Val(Mid(xx, lgn + 1))
            If n > nbr Then nbr = n
            xx = Dir()
        Loop
        AutoFileName = folder & debut & VB6.Format(nbr + 1, "0000") & "." & e
    End Function

    ''' <summary>
    ''' Chooses a prefix from rac (and typfic for BL and JV) with extension rac &amp; "F". BL uses
    ''' "BLF" plus a two-digit typfic, so typfic 3 gives "Attache_Plancher_" with extension BLF03.
    ''' Unlisted cases keep "sans_nom_". Prefixes of the form #-n#_ are passed through MsgNum inside
    ''' AutoFileName.
    ''' </summary>
    Public Function newFileAutoNum(Optional ByVal typfic As Single = 0) As String
        Dim a, pat As String

        pat = "sans_nom_"
        a = rac & "F"
        Select Case rac
            Case "RL" : pat = "Chemin_roulement_"
            Case "BL"
                Select Case typfic
                    Case 1 : pat = "Encastrement_"
                    Case 2 : pat = "Pied_de_poteau_"
                    Case 3 : pat = "Attache_Plancher_"
                    Case 4 : pat = "Attache_Cornières_"
                    Case 5 : pat = "Tubes_Platine_"
                    Case 6 : pat = "#-521#_"
                    Case 7 : pat = "Encastrement_"
                    Case 9 : pat = "Tubes_Brides_"
                    Case 10 : pat = "Tubes_Gousset_"
                    Case 11 : pat = "Tubes_Soudure_"
                    Case 12 : pat = "PiedRect_"
                    Case 13 : pat = "PiedCirc_Platine_"
                    Case 14 : pat = "PiedCirc_Bride_"
                End Select
                a = "BLF" & VB6.Format(typfic, "00")
            Case "ML" : If nef > 0 Then pat = "Portique_"
            Case "MB" : pat = "Batiment_"
            Case "JV" : If Math.Abs(typfic) = 1 Then pat = "Façade_" Else pat = "#-634#_"
        End Select

        newFileAutoNum = AutoFileName(disc, pat, a)
    End Function

    ''' <summary>
    ''' Orders the corners between the anchor (iniZoomX, iniZoomY) and the current point so that
    ''' left ≤ right and top ≤ bottom. For example, anchor (10, 20) and point (4, 30) give left 4,
    ''' right 10, top 20, bottom 30.
    ''' </summary>
    Public Sub newzoom(ByRef x As Single, ByRef y As Single)

        If x >= iniZoomX Then
            fenZoom.right = x
            fenZoom.left = iniZoomX
        Else
            fenZoom.left = x
            fenZoom.right = iniZoomX
        End If

        If y >= iniZoomY Then
            fenZoom.top = iniZoomY
            fenZoom.bottom = y
        Else
            fenZoom.bottom = iniZoomY
            fenZoom.top = y
        End If
    End Sub

    Public Function NoBlanc(ByVal t As String) As String
        ' Tabs and nulls inside the text also become spaces, not only those at the ends.
        t = Replace(t, Chr(Keys.Tab), " ")
        t = Replace(t, Chr(0), " ")
        NoBlanc = Trim(t)
    End Function

    ''' <summary>
    ''' Strips only trailing null, space and tab characters, leaving leading ones. An all-blank
    ''' string gives "".
    ''' </summary>
    Public Function RTrimX(ByRef l As String) As String
        Dim car As String
        Dim p As Short
        For p = Len(l) To 1 Step -1
            car = Mid$(l, p, 1)
            Select Case car
                Case Chr(0), Chr(32), Chr(Keys.Tab)
                Case Else : Return Left$(l, p)
            End Select
        Next
        Return ""
    End Function

    Public Sub nofonction()
        MsgBox("fonction non disponible")
    End Sub

    Public Sub NoTopMost(ByRef Fen As Form)
        SetWindowPos(Fen.Handle.ToInt32, -2, 0, 0, 0, 0, &H50)
    End Sub


    ''' <summary>
    ''' Style 1 or 2 gives the number plus ". " or ") ". Style 3 or 4 gives a letter, where 1 is
    ''' "A", so letters are meaningful only for 1 to 26.
    ''' </summary>
    Public Function NumTIT(ByRef typnumtit As Short, ByRef nutit As Short) As String
        Select Case typnumtit
            Case 0 : NumTIT = ""
            Case 1 : NumTIT = frmtBUF(nutit, "##", 2) & ". "
            Case 2 : NumTIT = frmtBUF(nutit, "##", 2) & ") "
            Case 3 : NumTIT = Chr(64 + nutit) & ". "
            Case 4 : NumTIT = Chr(64 + nutit) & ") "
            Case Else : NumTIT = ""
        End Select

    End Function

    Public Sub Pnusoutitre(ByRef nu As Short, Optional ByVal suffix As String = "", Optional ByRef line_before As Boolean = True, Optional ByRef line_after As Boolean = True)
        PsouTitre(imag(nu, False, False) & suffix, line_before, line_after)
    End Sub
    ''' <summary>
    ''' The suffix is held in tittit and added by ptitre, which clears it afterwards.
    ''' </summary>
    Public Sub Pnutitre(ByRef nu As Short, Optional ByVal suffix As String = "", Optional ByRef No_Stl_after As Boolean = False, Optional ByRef line_before As Boolean = True)
        tittit = suffix
        ptitre(imag(nu, False, False), No_Stl_after, line_before)
    End Sub
    ''' <summary>
    ''' Prefix and suffix are joined to the message text with single spaces when they are present.
    ''' </summary>
    Public Sub PnutitreFix(ByRef nu As Short, Optional ByRef prefix As String = "", Optional ByVal suffix As String = "")
        Dim l As String

        'Point 404 Chemise + revendeur
        l = ""
        If prefix > "" Then l = prefix & " "

        l = l & imag(nu, False, False)
        If suffix > "" Then l = l & " " & suffix
        ptitre(l, False, True)
    End Sub
    Public Sub Pimag(ByRef nu As Short, Optional ByRef cr As Boolean = True)
        Print(Nued, imag(nu, False, False))
        If cr Then PrintLine(Nued, "")
    End Sub
    Public Sub Pusin(ByVal nu As String, Optional ByRef cr As Boolean = True)
        ' A numeric string is treated as a message number and passed through imag before usin.
        If IsNumeric(nu) Then nu = imag(CShort(Val(nu)), False, False)
        Print(Nued, usin(nu))
        If cr Then PrintLine(Nued, "")
    End Sub
    Public Sub PsouTitre(ByRef l As String, Optional ByRef line_before As Boolean = True, Optional ByRef line_after As Boolean = True)
        If line_before Then stl()
        PrintLine(Nued, l & tittit)
        If line_after Then stl()
        tittit = ""
    End Sub
    ''' <summary>
    ''' Title lines start with "{", and a "." line follows unless No_Stl_after is set. A numeric l
    ''' is treated as a message number.
    ''' </summary>
    Public Sub ptitre(ByVal l As String, Optional ByRef No_Stl_after As Boolean = False, Optional ByRef line_before As Boolean = True)
        If IsNumeric(l) Then l = imag(CShort(Val(l)), False, False)

        If line_before Then stl()
        PrintLine(Nued, "{" & l & tittit)

        If No_Stl_after = False Then PrintLine(Nued, ".")
        tittit = ""
    End Sub


    '-------------------- RAZ de Matrices
    Public Sub Mat_raz(ByRef v() As Short, Optional ByVal Vini As Short = 0)
        Dim i As Short
        For i = LBound(v) To UBound(v)
            v(i) = Vini
        Next
    End Sub
    Public Sub Mat_raz(ByRef v() As Integer, Optional ByVal Vini As Integer = 0)
        Dim i As Short
        For i = LBound(v) To UBound(v)
            v(i) = Vini
        Next
    End Sub
    ''' <summary>
    ''' Fills v(1..n) with its own index, where n = 0 means up to UBound. Element 0 is left
    ''' untouched.
    ''' </summary>
    Public Sub Mat_ini_1aN(ByRef v() As Short, Optional ByVal n As Short = 0)
        Dim i As Short
        If n = 0 Then n = UBound(v)
        For i = 1 To n
            v(i) = i
        Next
    End Sub
    Public Sub Mat_raz(ByRef v(,) As Double, Optional ByVal Vini As Double = 0)
        Dim i, j As Short

        For i = LBound(v, 1) To UBound(v, 1)
            For j = LBound(v, 2) To UBound(v, 2)
                v(i, j) = Vini
            Next
        Next
    End Sub
    ''' <summary>
    ''' Returns how many elements equal to v0 were replaced by v1.
    ''' </summary>
    Public Function Mat_replace(ByRef v() As Short, ByVal v0 As Short, ByVal v1 As Short) As Short
        Dim i As Short
        For i = LBound(v) To UBound(v)
            If v(i) = v0 Then v(i) = v1 : Mat_replace += 1
        Next
    End Function

    Public Sub Mat_raz(ByRef v(,) As Boolean, Optional ByVal Vini As Boolean = False, Optional ByVal nuRange As Short = -1)
        Dim i, j, b0, b1 As Short

        b1 = UBound(v, 2)
        b0 = LBound(v, 2)
        '-- range suivant l'articulation lue --nuRange
        Select Case nuRange
            Case b0 To b1 : b1 = nuRange : b0 = nuRange
        End Select

        For i = LBound(v, 1) To UBound(v, 1)
            For j = b0 To b1
                v(i, j) = Vini
            Next
        Next
    End Sub
    Public Sub Mat_raz(ByRef v() As Boolean, Optional ByVal Vini As Boolean = False, Optional ByRef b0 As Short = -1, Optional ByRef b1 As Short = -1)
        Dim i, i0, i1 As Short
        ' -1 for b0 or b1 means the array's own lower or upper bound.
        i0 = IIf(b0 = -1, LBound(v), b0)
        i1 = IIf(b1 = -1, UBound(v), b1)
        For i = i0 To i1
            v(i) = Vini
        Next
    End Sub

    ''' <summary>
    ''' -999 for b0 or b1 means the array bound. If i1 is not above i0, the result is just v(i0).
    ''' </summary>
    Public Function Mat_mini(ByRef v() As Double, Optional ByRef b0 As Short = -999, Optional ByRef b1 As Short = -999) As Double
        Dim i, i0, i1 As Short
        i0 = IIf(b0 = -999, LBound(v), b0)
        i1 = IIf(b1 = -999, UBound(v), b1)
        Mat_mini = v(i0)
        For i = i0 + 1 To i1
            Mat_mini = mini(v(i), Mat_mini)
        Next
    End Function
    Public Function Mat_mini(ByRef v() As Single, Optional ByRef b0 As Short = -999, Optional ByRef b1 As Short = -999) As Single
        Dim i, i0, i1 As Short
        i0 = IIf(b0 = -999, LBound(v), b0)
        i1 = IIf(b1 = -999, UBound(v), b1)
        Mat_mini = v(i0)
        For i = i0 + 1 To i1
            Mat_mini = mini(v(i), Mat_mini)
        Next
    End Function

End Module
