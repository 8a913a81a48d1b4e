Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms  'def. de keys.sendwait ...
Imports System.Runtime.InteropServices.Marshal

Imports System.Runtime.InteropServices


Partial Module COMMUN
    'appel      :copyfile(0,fcmd) pour une copie de fichier
    'prin     : nom du fichier à créer 
    'fic      : nom du fichier à copier
    'titlecass: flags,on maj/min 0:mod.normal,1=maj,2=min 3=1èrelett en caps
    Public Sub CopyFile(ByRef inific As Short, ByRef f As String)
        Dim l As String    'lecture du fichier
        Dim fin, fou As Short
        fin = FreeFile()
        FileOpen(fin, f, OpenMode.Input) 'fichier en lecture
        fou = FreeFile()
        Try
        If prin = "" Then prin = "SANS_NOM.TXT"
        ' A nonzero inific creates or truncates prin; zero appends to it.
        If inific Then
            FileOpen(fou, prin, OpenMode.Output) 'fichier nouveau 
        Else
            FileOpen(fou, prin, OpenMode.Append) 'fichier en ajout
        End If
        Do While Not EOF(fin)
            l = LineInput(fin)
            testL(l, titlecasse)
            PrintLine(fou, l)
        Loop
        Finally
        FileClose(fin, fou)
        End Try
    End Sub
    Private Sub testL(ByRef l As String, ByVal titlecasse As Short)
        ' A line holding only "." becomes an empty line; the other branch hands castit the line
        ' from its second character.
        If l = "." Then
            l = ""
        ElseIf StrLeft(l, "{", False) Then
            l = castit(titlecasse, Mid(l, 2))
        End If
    End Sub
    Function Str_NoAccent(ByRef l As String) As String
        Dim c As String
        c = l
        c = Replace(c, "é", "e")
        c = Replace(c, "è", "e")
        c = Replace(c, "à", "a")
        c = Replace(c, "ê", "e")
        c = Replace(c, "â", "a")
        c = Replace(c, "—", "ù")
        Str_NoAccent = c
    End Function
    Function cvDosWin(ByRef l As String) As String
        Dim c As String
        c = l
        ' Chr with codes above 127 uses the system ANSI code page, so the characters these replace
        ' depend on it.
        c = Replace(c, Chr(&H82), "é")
        c = Replace(c, Chr(&H8A), "è")
        c = Replace(c, Chr(&H85), "à")
        c = Replace(c, Chr(&HFD), "²")
        c = Replace(c, Chr(&H88), "ê")
        c = Replace(c, Chr(&H83), "â")
        c = Replace(c, Chr(&HF8), "°")
        c = Replace(c, "—", "ù")
        cvDosWin = c
    End Function
    'cvLstElt() : Convertit un tableau de N° de sélection codés
    'N° Seul      : ce nombre est sélectionné
    'I     A  Z     : tous les éléments de I à Z (inclus)
    '  cvLstElt = I  A  Y,Z ,X  A  Y  W  F
    'appel: nbelt = cvLstElt(12, elt)   (si l'on utilise les separat.par défaut: ' AY,Z,X AY WF,')
    '  ou   nbelt = cvLstElt(12, elt, "#", "_", "")
    '  ou   nbelt = cvLstElt(12, elt, "", "-:, " & cr)
    'I     A  Z W   : tous les éléments de I à Z par saut de W (inclus)
    Public Function cvLstElt(ByRef NbElt As Short, ByRef f() As Short, Optional ByRef SeparLst As String = " ", Optional ByRef SeparEltLst As String = "A", Optional ByRef SeparIncr As String = "") As String
        'NbElt=Nombre d'éléments
        'f() tableau de selection des éléments
        'Separlst:caractère de separation entre sous listes
        'SeparEltlst:caractère d'enchainement d'éléments d'une sous liste
        'SeparIncr: caractère indiquant un incrément de suite :  saut de 2
        Dim I, inci, tmp As Short
        Dim R As String
        R = ""
        ' With NbElt = 6, f(1..6) = -1,-1,-1,0,0,-1 and default separators, the result is "1A3 6".
        For I = 1 To NbElt
            If f(I) <> 0 Then
                'ça cherche le prochain elt stocké
                tmp = I
                inci = 1
                Do
                    If tmp = NbElt Then Exit Do
                    If tmp > NbElt Then
                        tmp = NbElt
                        Exit Do
                    End If
                    If tmp + inci > NbElt Then
                        tmp = CShort(Math2d.mini(NbElt, tmp + 2))
                        Exit Do
                    End If
                    ' Not is bitwise on Short, so a run only continues over entries equal to -1; a
                    ' stored 1 gives Not 1 = -2, which counts as true and ends the run. Mark
                    ' selections with -1 (True).
                    If Not f(tmp + inci) Then
                        If tmp + 2 <= NbElt Then
                            If (tmp = I And SeparIncr > "" And inci = 1) And f(tmp + 2) Then
                                inci = 2
                            Else
                                Exit Do
                            End If
                        Else
                            Exit Do
                        End If
                    End If
                    tmp = tmp + inci
                Loop
                'ECRITURE de l'info prev récup.dans f()
                R = R & SeparLst & CStr(I) 'cr
                If tmp <> I Then
                    R = R & SeparEltLst & CStr(tmp)
                    'traitement de l'incr.(sauf si =+1)
                    If inci <> 1 Then R = R & SeparIncr & CStr(inci)
                End If
                I = tmp
            End If
        Next I
        ' Only one character is dropped, so this assumes a one-character SeparLst; Trim then
        ' removes leftover blanks.
        If StrLeft(R, SeparLst, False) Then
            R = Mid(R, 2)
        End If
        cvLstElt = Trim(R)
    End Function
    'cvLstInt() : Convertit un tableau de N° de sélection codés
    '  pour les groupes de niveaux consécutifs ayant n° de cle reference commune
    '  ex: lesnie() : 1 1 1 0 0 0 2 2 0 0 2 0 0
    '  cvLstInt = 1 A 3,7 A 8,11,12 A 13
    'appel: nbelt = cvLstInt(12, elt,Vref)   (si l'on utilise les separat.par défaut: ' A_,_ A_,'
    '  ou   nbelt = cvLstInt(12, elt,Vref, "#", "_", "")
    '  ou   nbelt = cvLstInt(12, elt,Vref, "", "-:, " & cr)
    Public Function cvLstInt(ByRef NbElt As Short, ByRef LstV() As Short, ByRef Vref As Short, Optional ByRef SeparLst As String = " ", Optional ByRef SeparEltLst As String = "A", Optional ByRef SeparIncr As String = "") As String
        'NbElt=Nombre d'éléments
        'LstV() tableau des valeurs des éléments
        'Vref:valeur à prendre en compte
        'Separlst:caractère de separation entre sous listes
        'SeparEltlst:caractère d'enchainement d'éléments d'une sous liste
        'SeparIncr: caractère indiquant un incrément de suite :  saut de 2
        Dim I, inci, tmp As Short
        Dim R As String
        R = ""
        inci = 1
        For I = 1 To NbElt
            If LstV(I) = Vref Then
                'ça cherche le prochain elt stocké
                tmp = I
                inci = 1
                Do
                    If tmp = NbElt Then Exit Do
                    If tmp > NbElt Then
                        tmp = NbElt
                        Exit Do
                    End If
                    If LstV(tmp + inci) <> Vref Then
                        ' And does not short-circuit, so LstV(tmp + 2) is read even when SeparIncr
                        ' is empty; LstV needs an upper bound of at least NbElt + 1.
                        If Not (tmp = I And SeparIncr > "" And inci = 1 And LstV(tmp + 2) = Vref) Then
                            Exit Do
                        Else
                            inci = 2
                        End If
                    End If
                    tmp = tmp + inci
                Loop
                'ECRITURE de l'info prev récup.dans LstV()
                R = R & SeparLst & CStr(I) 'cr
                If tmp <> I Then
                    R = R & SeparEltLst & CStr(tmp)
                    'traitement de l'incr.(sauf si =+1)
                    If inci <> 1 Then R = R & SeparIncr & CStr(inci)
                End If
                I = tmp
            End If
        Next I
        If StrLeft(R, SeparLst, False) Then
            R = Mid(R, 2)
        End If
        cvLstInt = Trim(R)
    End Function
    Public Function cvSeqAscii(ByRef Source As String) As String
        Dim n As Short
        Dim nc As Short
        Dim retour As String
        Dim t As String
        t = Source
        retour = ""
        ' Text after the last comma is never read, so the source must end with a comma.
        Do While InStr(t, ",") <> 0
            n = InStr(t, ",")
            If StrLeft(t, """", False) Then
                ' A quoted item keeps what lies between the opening quote and the character before
                ' the comma, e.g. "AB", gives AB.
                retour = retour & Mid(t, 2, n - 3)
            Else
                nc = Val(Mid(t, 1, n - 1))
                ' A negative code ends decoding; what was already built is still returned.
                If nc < 0 Then Exit Do
                retour = retour & Chr(nc)
            End If
            t = Mid(t, n + 1)
        Loop
        cvSeqAscii = retour
    End Function
    'decomelt()    décomposition d'un élément de liste
    '   da et a mis en majuscule pour ajustage de P
    '   accepte da seul,da A a : saut calculé ,da R p , da A a P p
    'appel   : decomelt(elt,e1,e2,p)
    Public Sub decomelt(ByRef elt As String, ByRef e1 As Short, ByRef e2 As Short, ByRef p As Short)
        Dim i As Short
        ' elt is ByRef, so the caller's string is left uppercased.
        elt = UCase(elt)
        e1 = Val(elt)
        e2 = e1
        'elt =da A a P p  ou da R a P p
        i = InStr(elt, "P")
        If i > 0 Then
            ' Example: "3R4P2" gives e1 = 3, p = 2, e2 = 3 + 4 * 2 = 11; "10A2P3" gives e2 = 2 and
            ' p = -3.
            p = CShort(Val(Mid(elt, i + 1)))
        Else
            p = 1
        End If
        i = InStr(elt, "A")
        If i = 0 Then
            i = InStr(elt, "R")
            If i > 0 Then
                e2 = CShort(Val(Mid(elt, i + 1)))
                If e2 < 0 Then e2 = 0
                e2 = e1 + e2 * p
            End If
        Else
            e2 = CShort(Val(Mid(elt, i + 1)))
        End If
        ' A negative start with a positive end mirrors the end: "-5A8" gives e1 = -5, e2 = -8, p =
        ' -1.
        If e1 < 0 And e2 > 0 Then e2 = -e2
        i = Math.Sign(e2 - e1)
        If i <> 0 Then
            p = i * Math.Abs(p)
        End If
    End Sub
    'DecomEltNBR permet la conversion de la liste des numero elt en valeur numerique
    '   accepte da seul,da A a : saut calculé ,da R p , da A a P p
    '   si da est absent ou nul, on prend nbre+1
    'appel   : DecomEltNBR(elt,e1,e2,p,nbre)
    Public Sub DecomEltNBR(ByRef elt As String, ByRef e1 As Short, ByRef e2 As Short, ByRef p As Short, Optional ByRef nbre As Short = 0)
        Dim i As Short
        ' elt is ByRef, so the caller's string is left uppercased.
        elt = UCase(elt)
        e1 = CShort(Val(elt))
        ' A missing or zero start becomes nbre + 1, e.g. "A7" with nbre = 4 gives e1 = 5, e2 = 7.
        If e1 = 0 Then e1 = nbre + 1
        e2 = e1
        'elt =da A a P p  ou da R a P p
        i = InStr(elt, "P")
        If i > 0 Then
            p = CShort(Val(Mid(elt, i + 1)))
        Else
            p = 1
        End If
        i = InStr(elt, "A")
        If i = 0 Then
            i = InStr(elt, "R")
            If i > 0 Then
                e2 = CShort(Val(Mid(elt, i + 1)))
                If e2 < 0 Then e2 = 0
                e2 = e1 + e2 * p
            End If
        Else
            e2 = CShort(Val(Mid(elt, i + 1)))
        End If
        i = Math.Sign(e2 - e1)
        If i <> 0 Then
            p = i * Math.Abs(p)
        End If
    End Sub
    Public Sub DecompLineInput(ByVal t As String, Optional ByRef s As String = " ")
        'decomposition ligne selon separateur
        'entree:t:ligne à decomposer
        '      s:caractère de separation
        'resultat: tableaux de valeurs de sortie
        'xai(i) entiers (si |valeur| < 32767)
        'xad(i) reels doubles
        'xac(i) chaine
        'xas(i) reels simples (si |valeur| < MAXSNG)
        Dim i As Short
        ' xai, xad, xac and xas need an upper bound of at least 1000; xi is the shared module
        ' counter.
        For xi = 1 To 1000
            'ERAZ
            xai(xi) = 0
            xad(xi) = 0
            xac(xi) = ""
            xas(xi) = 0
        Next xi
        If s = " " Then ChgComma(t, "", "", "", "", "", "")
        ' xi receives the item count here, overwriting the loop value.
        DecompString(t, s, 1000, xac, xi, False)
        'mise à jour des variables pour les numériques
        For i = 1 To xi
            Select Case UCase(xac(i))
                Case "#FALSE#"
                    xac(i) = CStr(False)
                Case "#TRUE#"
                    xac(i) = CStr(True)
            End Select
            xad(i) = Val(xac(i))
            ' At or beyond MAXSNG xas(i) stays 0 so CSng cannot overflow; likewise xai(i) stays 0
            ' from 32767 up, and CShort rounds the rest.
            If Math.Abs(xad(i)) < MAXSNG Then xas(i) = CSng(xad(i))
            If Math.Abs(xad(i)) < 32767.0# Then xai(i) = CShort(xad(i))
        Next i
    End Sub
    'fonction de décomposition d'un nom de fichier
    ' fullname = NOM     + chemin
    '          = [U:]\[PathChemin\]Chemin.ext
    '          = U?Chemin.ext
    '      ou  = U:\PATH\
    'Appel:
    '  DecompNomFic 'C:\UTIL\VSB\ESSAI.BAS',U,C,P,E
    Public Sub DecompNomFic(ByRef f As String, Optional ByRef U As String = "", Optional ByRef c As String = "", Optional ByRef p As String = "", Optional ByRef e As String = "")
        Dim i, idd As Short
        U = ""
        c = ""
        e = "*"
        ' On empty f, U and c are cleared and e is "*", but p keeps the caller's value.
        If f = "" Then Exit Sub
        'indice du dernier séparateur drive path:id
        idd = 0
        ' Each pass moves idd to a later ":", "\" or "/" (the folder separator on Linux), so the
        ' loop ends at the last one. Example
        ' "C:\UTIL\VSB\ESSAI.BAS": idd = 12, U = "C:", c = "\UTIL\VSB\", p = "ESSAI", e = "BAS".
        Do While (InStr(idd + 1, f, ":") > 0 Or InStr(idd + 1, f, "\") > 0 Or InStr(idd + 1, f, "/") > 0)
            i = InStr(idd + 1, f, ":")
            If i > idd Then idd = i     '  \ OU:?
            i = InStr(idd + 1, f, "\")
            If i > idd Then idd = i
            i = InStr(idd + 1, f, "/")
            If i > idd Then idd = i
        Loop
        If idd > 0 Then c = Microsoft.VisualBasic.Left(f, idd)
        If InStr(c, ":") > 0 Then
            ' The drive is the first two characters whenever the path part contains ":".
            U = Microsoft.VisualBasic.Left(c, 2)
            c = Mid(c, 3)
        End If
        p = Mid(f, idd + 1)
        idd = InStr(p, ".")
        ' The last dot splits name and extension, so "A.B.TXT" gives p = "A.B", e = "TXT"; with no
        ' dot e stays "*".
        Do
            i = InStr(idd + 1, p, ".")
            If i = 0 Then Exit Do
            idd = i
        Loop
        If idd > 0 Then
            e = Mid(p, idd + 1)
            p = Microsoft.VisualBasic.Left(p, idd - 1)
        End If
        If p = "" Then p = "*"
        If StrLeft(p, "*", False) Then p = "*"
        If StrLeft(e, "*", False) Then e = "*"
    End Sub
    'métode de décomposition en sous chaines d'un groupe separées par separateur x
    'tt       : chaine à décomposer
    'Separtor : separateur àutiliser (demandé dans tt)
    'nmax     : nombre de sous-chaines maxi possible
    ' 1er elt x(1)
    'n        : nombre de sous-chaines effectivement trouvées
    ' si blanc: tout est un seul separateur
    Public Sub DecompString(ByRef tt As String, ByRef Separator As String, ByVal nmax As Short, ByRef x() As String, ByRef n As Short, Optional ByRef VirguleIsNotSeparator As Boolean = False)  '16/02/03 
        Dim m, i As Short
        Dim t As String
        ' Pieces start at x(1); x(0) is never touched.
        If nmax = 0 Then
            nmax = UBound(x)
        End If
        t = Trim(tt)
        remplace(t, ControlChars.Tab, " ", -1) 'on remplace tabs par espaces
        remplace(t, Chr(0), " ", -1) 'on remplace null char par espaces
        If Separator = " " Then  'BLANC  On a plusieurs separateur possibles , la virgule et le blanc 
            If Not VirguleIsNotSeparator Then remplace(t, ",", " ", -1) 'on remplace virgule par espace
            remplace(t, "  ", " ", -1) 'on reduit espaces multiples par 1 seul
        ElseIf Separator <> "\" Then  'si c'est un path ne pas traiter
            remplace(t, " ", "", -1) 'on supprime les espaces
        End If
        t = Trim(t)
        n = 0
        m = InStr(t, Separator)
        ' Once nmax pieces are stored the loop stops and the remaining text is discarded.
        Do While m > 0 And n < nmax
            n = n + 1
            If m = 0 Then
                x(n) = t
                t = ""
            Else
                x(n) = Mid(t, 1, m - 1)
                t = Mid(t, m + 1)
                ' Consecutive separators are skipped, so "a;b;;c" with ";" gives a, b, c and n =
                ' 3.
                Do While Microsoft.VisualBasic.Left(t, 1) = Separator
                    t = Mid(t, 2)
                Loop
            End If
            m = InStr(t, Separator)
        Loop
        If t > "" And n < nmax Then
            n = n + 1
            x(n) = t
        End If  'ERAZ des tableaux non utilisés
        ' Slots after the last piece are cleared so values from an earlier call do not remain.
        For i = n + 1 To UBound(x)
            x(i) = ""
        Next i
    End Sub
    'modif des données communes pour editions respectives
    Public Sub DonModif(Optional ByRef flag As Short = -1)
        ' A nonzero flag (default -1) clears bit &H10 of sys(27); 0 sets it.
        If flag Then sys(27) = sys(27) And &HFFFFFFEF Else sys(27) = sys(27) Or &H10
    End Sub
    Public Sub Editeur(ByRef f As String, Optional ByRef edit_with_write As Boolean = False)
        Dim cmd As String
        If Not FichierExiste(f, True) Then Exit Sub
        If FileLen(f) > 32767 Or edit_with_write Then 'word wrap ok with write.exe
            cmd = "WRITE.EXE """ & f & """"
        Else
            cmd = "NOTEPAD.EXE """ & f & """"
        End If
        ExecCmd(cmd)
    End Sub
    'enlève les remarques d'une ligne
    Public Function EnlevRem(ByRef t As String) As String
        Dim i As Short
        Dim mot As String
        mot = t
        i = InStr(mot, "'")
        ' Everything from the first apostrophe on is dropped.
        If i > 0 Then mot = Microsoft.VisualBasic.Left(t, i - 1)
        EnlevRem = Trim(mot)
    End Function
    Public Sub Erreur(ByRef titre As String)
        Dim s, T1 As String
        ' Err.Number is read at call time, so call this from an error handler before the error is
        ' cleared.
        Select Case Err.Number
            Case 53 : s = "Fichier introuvable"
            Case 24 : s = "UNITE (depassem.t delai d'attente) "
            Case 25 : s = "UNITE (erreur) ou voir imprimante  "
            Case 27 : s = "IMPRIMANTE (hors tension / papier) "
            Case 55 : s = "FICHIER (deja ouvert)              " '55=Already Open - check File IO
            Case 57 : s = "UNITE (erreur entree/sortie)       "
            Case 61 : s = "DISQUE (plein)                     "
            Case 64 : s = "FICHIER (nom invalide)             "
            Case 70 : s = "DISQUETTE (protegee en ecriture)   "
            Case 71 : s = "DISQUE (non pret)                  "
            Case 72 : s = "DISQUE (erreur physique)           "
            Case 76 : s = "PERIPHERIQUE (adresse incorrecte)  "
            Case Else
                s = ErrorToString(Err.Number)
        End Select
        T1 = titre & cr & "Erreur n°" & CStr(Err.Number) & cr & s
        MsgBox(T1)
    End Sub
    Public Sub EscTIT()
        ' Resume Next skips any font property the printer rejects and still applies the others.
        On Error GoTo Erreur_Esc
        With Printer
            .FontBold = TitleBold <> 0
            .FontUnderline = TitleUnderline <> 0
            .FontItalic = TitleItalic <> 0
            .FontName = TitleFontName
            .FontSize = TitleFontSize
            .ForeColor = TitleColor
            .FontStrikethru = TitleStrikeThru <> 0
        End With
        On Error GoTo 0
        Exit Sub
Erreur_Esc:
        Resume Next
    End Sub
    Public Sub EscTXT()
        ' Resume Next skips any font property the printer rejects and still applies the others.
        On Error GoTo Erreur_Esc
        With Printer
            .FontBold = TexteBold <> 0
            .FontUnderline = False
            .FontItalic = TexteItalic <> 0
            .FontName = TexteFontName
            .FontSize = TexteFontSize
            .FontStrikethru = False
            .ForeColor = TexteColor
        End With
        On Error GoTo 0
        Exit Sub
Erreur_Esc:
        Resume Next
    End Sub
    Public Sub exportexcel(Optional ByRef fic As String = "")
        Dim msg As String
        Dim nrows As Integer
        Dim lng As Integer
        If FullPathExcel = "" Then ExportExcel_CHG()
        If FullPathExcel = "" Then Exit Sub ' J'ai quand même vérifié
        If Not FichierExiste(FullPathExcel, False) Then ExportExcel_CHG()
        ' fic is ByRef, so the caller's empty argument is set to NomFicEdit.
        If fic = "" Then
            fic = NomFicEdit
        End If
        ' The clipboard is filled before the spreadsheet starts so that Shift+Insert has data to
        ' paste; nrows as left here sets how many Down keys follow.
        CopyClipBoard(fic, -1, nrows)
        On Error GoTo erreur
        ' With Wait False, Shell returns at once with the process id; the keys are sent once the
        ' spreadsheet waits for input and has the focus.
        lng = Shell(FullPathExcel, AppWinStyle.NormalFocus, False, -1)
        System.Diagnostics.Process.GetProcessById(lng).WaitForInputIdle()
        AppActivate(lng)
        SendKeys.SendWait("+{INSERT}")
        For lng = 1 To nrows + 1
            SendKeys.Send("{DOWN}")
        Next lng
OK:
        On Error GoTo 0
        Exit Sub
erreur:
        msg = ErrorToString()
        ' Error 53 is file not found, so the path tried is shown.
        If Err.Number = 53 Then msg = msg & " " & FullPathExcel
        MsgBox(msg)
        Resume OK
    End Sub
    Public Sub ExportExcel_CHG()
        Dim f As String
        f = Main_ShowOpen("Programmes|*.EXE", "EXE", "Emplacement de Excel (c) Microsoft", "", "", FullPathExcel, False, False)
        ' A result ending in "*.EXE" is taken as no choice and the stored path is kept.
        If f > "" And Microsoft.VisualBasic.Right(f, 5) <> "*.EXE" Then FullPathExcel = f : WCfgStr("PATH", "EXCEL", FullPathExcel, False)
    End Sub
    Public Sub ExportExcel_MSG()
        Dim msg As String
        msg = ""
        If FullPathExcel > "" Then msg = "#-603# pour lancer export vers " & FullPathExcel & ", "
        msg = msg & "#-607# pour changer le chemin vers un tableur"
        MainMESSAGE(msg, False)
    End Sub
    Public Function ExtractFolder(ByVal FileName As String) As String
        Dim Folder As String = "", CurChar As String = "", Temp As String, I As Short
        Dim dqte As String = "", nf As String = "", pt As String = ""
        DecompNomFic(FileName, dqte, CurChar, pt, nf)
        'Gets rid of file name
        If StrRight(CurChar, "\", False) Then CurChar = StrDelRight(CurChar, 1)
        'Loops backwards looking for the separation char
        For I = Len(CurChar) To 1 Step -1
            Temp = Mid(CurChar, I, 1)
            If Temp = "\" Then Exit For
            Folder = Temp & Folder
        Next I
        ExtractFolder = Folder
    End Function
    Public Function ExtractPath(ByVal FileName As String) As String
        Dim CurChar As String = ""
        Dim dqte As String = "", nf As String = "", pt As String = ""
        DecompNomFic(FileName, dqte, CurChar, pt, nf)
        CurChar = dqte & CurChar
        'ajoute un \ final si besoin
        If Not (Microsoft.VisualBasic.Right(CurChar, 1) = ":") And Not (Microsoft.VisualBasic.Right(CurChar, 1) = "\") And Not (Microsoft.VisualBasic.Right(CurChar, 1) = "/") And CurChar > "" Then CurChar = CurChar & "\"
        ExtractPath = CurChar
    End Function
    Public Function ExtractNameFile(ByVal FullName As String) As String
        Dim dqte As String = "", CurChar As String = ""
        Dim f As String = "", e As String = ""
        DecompNomFic(FullName, dqte, CurChar, f, e)
        ExtractNameFile = f
        Exit Function
    End Function
    Public Function ExtractExtFile(ByVal FullName As String, Optional ByRef No_Ucase As Boolean = False) As String
        Dim ext As String = "", dqte As String = "", CurChar As String = ""
        Dim f As String = ""
        DecompNomFic(FullName, dqte, CurChar, f, ext)
        If No_Ucase Then
            ExtractExtFile = ext
        Else
            ' A name without extension gives "*".
            ExtractExtFile = UCase(ext)
        End If
        Exit Function
    End Function
    Public Function ExtractNameExtFile(ByVal FullName As String) As String
        Dim ext As String = "", dqte As String = "", CurChar As String = ""
        Dim f As String = ""
        DecompNomFic(FullName, dqte, CurChar, f, ext)
        ' DecompNomFic returns "*" when there is no extension, so such a name comes back as
        ' NAME.*.
        ExtractNameExtFile = f & IIf(ext > "", "." & ext, "")
        Exit Function
    End Function
    'extrait la chaine contenue entre le (rang)eme separateur '|'
    '  et le separateur suivant
    Public Function extraitrang(ByRef M As String, ByRef rang As Short) As String
        Dim ip, i As Short
        Dim i1, i2, n As Integer
        i = 0
        ' rang = 0 leaves i at 0, so "" is returned.
        For ip = 1 To rang
            i = InStr(i + 1, M, "|")
            If i = 0 Then Exit For
        Next ip
        n = Len(M)
        i1 = i
        If i1 < 1 Or i1 >= n Then
            extraitrang = ""
            Exit Function
        End If
        i2 = InStr(i1 + 1, M, "|")
        If i2 = 0 Then i2 = n + 1
        ' Example: M = "x|ab|cd", rang 1 gives "ab", rang 2 gives "cd"; text before the first "|"
        ' is never returned.
        extraitrang = Mid(M, i1 + 1, i2 - i1 - 1)
    End Function
End Module
