' Shared helpers for arrays, strings, printing, the recent-file list, window placement and
' undo/redo. Mat_maxi and Mat_raz scan or fill arrays of several ranks. remplace edits a string in
' place, and the strLst… and StrLst… functions turn number lists into text, with StrLstCondens
' writing ranges. SetupFormSave stores a window as a "FEN.<Tag>" config entry in twips, and
' SetupFormRead parses that same field order back. redo and undo copy the file names, trace plane
' and zoom window into locals, reload an autosave file through loadDATA, then put those values
' back so the reload changes only the data.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Partial Module COMMUN

    '----------------------------------------------------------------------------------------------

    '                       fonction principale de comAP,ex-XNMEL

    '----------------------------------------------------------------------------------------------




    'ordres de prise en compte de l'entete

    '----------------------------------------------------------------------------------------------



    '/garde les parametres de l'image a  l'ecran durant l'execution du programme

    '----------------------------------------------------------------------------------------------
    '------------------ variables en relation avec la formattage du numero de page

    '----------------------  variables de gestion de l'autoSave


    'avec redo-undo


    '--------------------------------------
    '     concernant les vecteurs
    '--------------------------------------

    '----------------------------------------------------------------------------------------------
    '                             declaraciones
    '----------------------------------------------------------------------------------------------


    '------------------------------------------------------------------------------------------

    Public Function Mat_maxi(ByRef v() As Single, _
                   Optional ByRef b0 As Short = -999, Optional ByRef b1 As Short = -999) As Single
        ' The sentinel -999 means "use the array's own bound". For example, with bounds 0..4 and
        ' b0 = 2, elements 2 to 4 are scanned, each folded into the running value through maxi. If
        ' b0 > b1 the loop never runs and v(b0) is returned.
        Dim i, i0, i1 As Short
        i0 = IIf(b0 = -999, LBound(v, 1), b0)
        i1 = IIf(b1 = -999, UBound(v, 1), b1)
        Mat_maxi = v(i0)
        For i = i0 + 1 To i1
            Mat_maxi = maxi(v(i), Mat_maxi)
        Next
    End Function

    ''' <summary>
    ''' Same scan as the Single overload. The indexes are Short, so bounds must stay within
    ''' -32768..32767.
    ''' </summary>
    Public Function Mat_maxi(ByRef v() As Short, _
                   Optional ByRef b0 As Short = -999, Optional ByRef b1 As Short = -999) As Short
        Dim i, i0, i1 As Short
        i0 = IIf(b0 = -999, LBound(v, 1), b0)
        i1 = IIf(b1 = -999, UBound(v, 1), b1)
        Mat_maxi = v(i0)
        For i = i0 + 1 To i1
            Mat_maxi = maxi(v(i), Mat_maxi)
        Next
    End Function
    '------------------------------------------------------------------------------------------
    '                        MATRICES
    '------------------------------------------------------------------------------------------


    Sub Mat_raz(ByRef v() As String, _
                    Optional ByVal Vini As String = "")

        ' Sets every element from LBound to UBound to Vini, so arrays that start at 0 or 1 are
        ' both fully covered. The default fill is the empty string.
        Dim i As Short
        For i = LBound(v) To UBound(v)
            v(i) = Vini
        Next

    End Sub

    '------------------------------------------------------------------------------------------

    Sub Mat_raz(ByRef v() As Double, _
                Optional ByVal Vini As Single = 0)

        ' The fill value is a Single and is widened to Double on each assignment, so a Double
        ' array can only be reset to values a Single can hold.
        Dim i As Short
        For i = LBound(v) To UBound(v)
            v(i) = Vini
        Next

    End Sub

    '--------------------------------------------------------------------------------------------

    Sub Mat_raz(ByRef v() As Single, _
                Optional ByVal Vini As Single = 0)

        Dim i As Short
        For i = LBound(v) To UBound(v)
            v(i) = Vini
        Next

    End Sub

    '------------------------------------------------------------------------------------------------
    Sub Mat_raz(ByRef v(,) As Single, _
                Optional ByVal Vini As Single = 0)

        Dim i, j As Short
        Dim y2, y1 As Integer
        ' The bounds of the inner dimension are read once, outside the loops. Each dimension uses
        ' its own LBound, so non-zero lower bounds are filled too.
        y2 = UBound(v, 2) : y1 = LBound(v, 2)
        For i = LBound(v, 1) To UBound(v, 1)
            For j = y1 To y2
                v(i, j) = Vini
            Next
        Next

    End Sub
    '------------------------------------------------------------------------------------------------
    Sub Mat_raz(ByRef v(,) As Short, _
                Optional ByVal Vini As Short = 0)

        Dim i, j As Short
        Dim y2, y1 As Integer
        y2 = UBound(v, 2) : y1 = LBound(v, 2)
        For i = LBound(v, 1) To UBound(v, 1)
            For j = y1 To y2
                v(i, j) = Vini
            Next
        Next

    End Sub
    '------------------------------------------------------------------------------------------------
    Sub Mat_raz(ByRef v(,,) As Single, _
                Optional ByVal Vini As Single = 0)

        Dim i, j, k As Short
        Dim y2, x2, y1, x1 As Integer
        ' Same pattern as the two-dimensional fill: each dimension runs from its own lower to its
        ' own upper bound.
        y2 = UBound(v, 2) : y1 = LBound(v, 2)
        x2 = UBound(v, 3) : x1 = LBound(v, 3)
        For i = LBound(v, 1) To UBound(v, 1)
            For j = y1 To y2
                For k = x1 To x2
                    v(i, j, k) = Vini
                Next
            Next
        Next

    End Sub
    '------------------------------------------------------------------------------------------------
    Sub Mat_raz(ByRef v(,,,) As Single, _
                Optional ByVal Vini As Single = 0)

        Dim i, j, k, p As Short
        Dim y2, x2, y1, x1, z2, z1 As Integer
        ' All three inner ranges are computed once before the four nested loops, which then set
        ' every cell to Vini.
        y2 = UBound(v, 2) : y1 = LBound(v, 2)
        x2 = UBound(v, 3) : x1 = LBound(v, 3)
        z2 = UBound(v, 4) : z1 = LBound(v, 4)
        For i = LBound(v, 1) To UBound(v, 1)
            For j = y1 To y2
                For k = x1 To x2
                    For p = z1 To z2
                        v(i, j, k, p) = Vini
                    Next
                Next
            Next
        Next

    End Sub

    Sub remplace(ByRef t As String, ByVal c0 As String, ByVal C1 As String, _
              Optional ByVal n As Short = -1)

        ' Replaces at most n occurrences of c0 with C1, working left to right in t itself. With n
        ' <= 0 every occurrence is replaced. Example: t = "a-b-c", c0 = "-", C1 = "+", n = 1. p =
        ' 2, t becomes "a+b-c", then the next search from position 3 finds p = 4, but i = 1 ends
        ' the loop, giving "a+b-c".
        Dim p As Short, i As Integer
        p = InStr(t, c0) : i = 0
        Do While p > 0 And (i < n Or n <= 0)
            t = Left(t, p - 1) + C1 + Mid(t, p + Len(c0))
            ' The next search starts just after the inserted text, so that text is not searched
            ' again.
            p = InStr(p + Len(C1), t, c0)
            ' i counts completed replacements and is compared against n on the next test.
            i = i + 1
        Loop

    End Sub

    '-------------------------------------------------------------------------------------------------
    '                       fonction de trace
    '-------------------------------------------------------------------------------------------------

    Sub SautPage()

        ' Starts a printed page and, when entete = 1, writes a header line. The program name with
        ' version and revision, plus an optional date and time, goes at the left margin. The file
        ' name is centred and the page number is aligned to the right margin.
        Dim p As ObvaLin '             referencia a la impresora activa
        Dim t1 As String
        p = Printer
        ' A new page is requested only if something was already printed, so calling this at the
        ' start of a job does not produce a blank first page.
        If p.CurrentY > 0 Then

            p.NewPage()

        End If
        p.CurrentY = PageMargeSup

        '----------------------------------------- gestion de l'entete

        If entete = 1 Then

            t1 = Prog & " " & vers & "." & Revi
            If EntDATe = 1 Then t1 = t1 + " " + VB6.Format(Today, "dd/mm/yyyy")
            If EntTIMe = 1 Then t1 = t1 + " " + VB6.Format(TimeOfDay, "hh:mm")
            p.CurrentX = PageMargeG
            p.Write(t1)

            If EntNFic = 1 Then

                t1 = ficref
                ' With no reference name, in the "BL" program with a linked file set, t1 is passed
                ' to DecompNomFic and then printed, followed by assUTI.
                If t1 = "" And rac = "BL" And ficlia > "" Then
                    DecompNomFic(ficlia, "", "", t1, "")
                    t1 = t1 + " " + assUTI
                End If
                ' Centring: x = (ScaleWidth - text width) / 2.
                p.CurrentX = (p.ScaleWidth - p.TextWidth(t1)) / 2
                p.Write(t1)

            End If
            If EntNuPag = 1 Then

                If RepPage > "" Then

                    ' + binds tighter than &, so the printed number is p.Page + NbPagImp. For
                    ' example, page 2 with NbPagImp = 10 prints 12. With a non-empty RepPage the
                    ' number is unpadded; otherwise it goes through frmtBUF with "###".
                    t1 = "page " & RepPage & p.Page + NbPagImp

                Else

                    t1 = "page " & RepPage & frmtBUF(p.Page + NbPagImp, "###", 3)

                End If
                t1 = t1 + RepPag2
                ' Right-aligns the page text so it ends PageMargeD before the right edge of the
                ' printable width.
                p.CurrentX = (p.ScaleWidth - p.TextWidth(t1) - PageMargeD)
                p.Write(t1)

            End If

            ' Two line feeds end the header line and leave one empty line before the body.
            p.Print() : p.Print()

        End If
        p = Nothing

    End Sub
    '-------------------------------------------------------------------------------------------------
    '                       fonction qui affiche la liste des derniers fichiers
    '-------------------------------------------------------------------------------------------------

    Sub saveder(ByVal f1 As String)

        ' Pushes f1 to the front of the recent-file list NomDer(1..Nder), keeping at most nine
        ' entries, then saves the list to the config and rebuilds the menu. f0 is sized 0..9 and
        ' only slots 1 to 9 are used.
        Dim i, n As Short
        Dim f0(9) As String
        Dim sauveron As Boolean

        ' A name counts as a data file when it ends in "." & rac & "F". Only such files become the
        ' current file below.
        sauveron = StrRight(f1, "." & rac & "F", False)

        If rac = "BL" Then

            If StrRight(f1, ".RCF", False) Or StrRight(f1, ".UTI", False) Then sauveron = True
            ' For the "BL" program, .RCF, .UTI, .BL1 to .BL30 and .BLF01 to .BLF30 are also
            ' accepted.
            For i = 1 To 30
                If StrRight(f1, ".BL" & i, False) Then

                    sauveron = True

                    Exit For

                ElseIf StrRight(f1, ".BLF" & Format(i, "00"), False) Then

                    sauveron = True

                    Exit For

                End If
            Next

        End If
        ' Names ending in .DER are reduced to name plus extension before use.
        If StrRight(f1, ".DER", False) Then f1 = ExtractNameExtFile((f1))
        If sauveron Then

            fic = f1
            DecompNomFic(f1, "", "", ficref, "")
            ' Unless the file is on a:, MnuDer_DirDon is off, or it sits under dSTANDARD, its
            ' folder becomes disc. The recursive call then inserts that folder into the list, and
            ' this call afterwards places f1 ahead of it.
            If (Not StrLeft(f1, "a:", False) And MnuDer_DirDon And Not StrLeft(f1, dSTANDARD, False)) Then

                disc = ExtractPath((f1))

                saveder(disc)
                savDisc("")

            End If

        End If
        ' Rebuilds the list with f1 first, then the old entries minus case-insensitive copies of
        ' f1. Example: NomDer = A, B, C and f1 = "b" gives b, A, C and Nder = 3.
        i = 1
        f0(1) = f1
        For n = i To Nder
            If UCase(f1) <> UCase(NomDer(n)) Then

                i = i + 1
                f0(i) = NomDer(n)

                ' Stops once nine names are held, dropping the oldest.
                If i = 9 Then Exit For

            End If
        Next
        Nder = i

        For n = 1 To 9
            NomDer(n) = f0(n)
            ' Keys run from "Dernier1" to "Dernier9". The Chr arithmetic only yields one digit, so
            ' the list cannot grow past nine without changing this. Empty slots are written empty.
            WCfgStr(Prog, "Dernier" & VB.Chr(Asc("0") + n), NomDer(n) & "", True)
        Next

        ' Refreshes the recent-files menu from the updated NomDer.
        affMnuDer()

    End Sub
    '------------------------------------------------------------------------------------------
    '     initialisation des parametres d'affichage de la fenetre
    ' 
    '------------------------------------------------------------------------------------------

    Sub SetupFormRead(ByRef frm As System.Windows.Forms.Form, Optional ByVal nameprog As String = "")
        ' Restores a form's position and size from the config entry "FEN.<Tag>" under nameprog
        ' (Prog by default). The entry holds space-separated twip values in the order written by
        ' SetupFormSave: top, left, height, width, window state.
        Dim n As Short
        Dim cmp, t As String
        Dim lf() As String
        Dim ht, wd, X, Y As Integer

        ReDim lf(10)
        Dim form As System.Windows.Forms.Form
        ' Runs before any early exit, so the labels are set even when no placement is stored.
        iniLabelsUnités(frm)
        form = frm
        With form
            If nameprog = "" Then nameprog = Prog

            cmp = "FEN." & .Tag
            t = GCfgStr(nameprog, cmp, "", False)
            If t = "" Then Exit Sub
            ' The fields land in lf from index 1, and n receives how many were found.
            DecompString(t, " ", 10, lf, n, False)
            ' The window state is applied only when a fifth field exists. A minimized or maximized
            ' form keeps its default position and size.
            If n > 4 Then .WindowState = Val(lf(5))
            If .WindowState <> System.Windows.Forms.FormWindowState.Normal Then Exit Sub
            Y = Val(lf(1)) : X = Val(lf(2))
            wd = Val(lf(4)) : ht = Val(lf(3))
            ' Negative coordinates leave the form where it is.
            If X < 0 Or Y < 0 Then Exit Sub
            ' Saved values are in twips, so the primary screen size is converted to twips before
            ' the comparison.
            If Y + ht > VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) Or X + wd > VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) Then

                X = 50 : Y = 50

            End If
            'si la taille de la fenetre est trop grande pour l'ecran
            'on la place a  (50,50) et l'on n'en change pas la taille
            If Y < 0 Then Exit Sub

            .Top = VB6.TwipsToPixelsY(Y) : .Left = VB6.TwipsToPixelsX(X)
            ' An entry with only two fields carries a position and no size.
            If n = 2 Then Exit Sub

            ' Fixed-border forms ignore the saved size and take MinimumSize instead, but only on
            ' an axis where it is above 50 pixels.
            If (.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle Or .FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog) Then

                If .MinimumSize.Height > 50 Then
                    .Height = .MinimumSize.Height
                End If
                If .MinimumSize.Width > 50 Then
                    .Width = .MinimumSize.Width
                End If

                Exit Sub


            End If
            ' Resizable forms get the saved size, converted from twips back to pixels.
            .Height = VB6.TwipsToPixelsY(ht) : .Width = VB6.TwipsToPixelsX(wd)


        End With

    End Sub

    Sub SetupFormSave(ByRef frm As System.Windows.Forms.Form, Optional ByVal nameprog As String = "")

        Dim cmp As String
        Dim lf(8) As String

        With frm
            If nameprog = "" Then nameprog = Prog

            cmp = "FEN." & .Tag
            ' Builds "top left height width state" with single spaces by joining nine slots with
            ' an empty separator. Positions and sizes are in twips, matching what SetupFormRead
            ' expects.
            lf(0) = VB6.PixelsToTwipsY(.Top)
            lf(1) = " "
            lf(2) = VB6.PixelsToTwipsX(.Left)
            lf(3) = " "
            lf(4) = VB6.PixelsToTwipsY(.Height)
            lf(5) = " "
            lf(6) = VB6.PixelsToTwipsX(.Width)
            lf(7) = " "
            lf(8) = .WindowState
            WCfgStr(nameprog, cmp, Join(lf, ""), False)

        End With
    End Sub
    '-------------------------------------------------------------------------------------------------
    Sub stl()

        ' Writes an empty line to the file open under number Nued.
        PrintLine(Nued, "")

    End Sub
    '-------------------------------------------------------------------------------------------------
    Function strLstSng(ByRef n As Short, ByRef lst() As Single, _
     Optional ByRef separator1 As String = " ", _
     Optional ByVal forma As String = "") As String

        ' Joins lst(1..n) with separator1, formatting each value with forma when one is given. For
        ' example, 1.5 and 2 with "0.0" give "1.5 2.0". n = 0 returns "". The final Trim also
        ' strips any spaces at either end of the first or last value.
        Dim Nx As Short
        Dim Sep As String

        strLstSng = "" : Sep = ""
        For Nx = 1 To n

            strLstSng = strLstSng & Sep

            If forma = "" Then

                strLstSng = strLstSng & lst(Nx)

            Else

                strLstSng = strLstSng & VB.Format(lst(Nx), forma)

            End If
            Sep = separator1

        Next
        strLstSng = VB.Trim(strLstSng)

    End Function
    '-------------------------------------------------------------------------------------------------
    Function strLstInt(ByRef n As Short, ByRef lst() As Short, _
     Optional ByRef separator1 As String = " ") As String

        Dim Nx As Short
        Dim Sep As String

        ' Same joining as strLstSng for Short values, without a format option.
        strLstInt = "" : Sep = ""
        For Nx = 1 To n
            strLstInt = strLstInt & Sep & CStr(lst(Nx))
            Sep = separator1
        Next
        strLstInt = VB.Trim(strLstInt)

    End Function

    '-------------------------------------------------------------------------------------------------
    Function StrSelec(ByRef ns As Short, _
                          ByRef selec() As Short, _
                          Optional ByVal separator1 As String = " ", _
                          Optional ByVal Separator2 As String = "A") As String
        'renvoie la chaine de caracteres correspondante aux entiers da la liste selec() de taille ns
        'ou les termes apparaissent pour habituels ou negatifs selon le signe de selec(i)


        Dim y() As Short
        ' Collects the 1-based positions i where selec(i) is non-zero; k starts at 0. Those
        ' positions are then condensed and written as text. ns = 0 returns "" before any array is
        ' built.
        Dim i, k As Short

        If ns = 0 Then StrSelec = "" : Exit Function

        ReDim y(ns)

        For i = 1 To ns
            If selec(i) Then
                k = k + 1
                y(k) = i
            End If
        Next

        CondensLst(k, y)
        StrSelec = StrLstCondens(k, y, separator1, Separator2)

    End Function

    '-------------------------------------------------------------------------------------------------
    Function StrLstShort(ByVal n As Short, ByVal lst() As Short, _
                    Optional ByVal separator1 As String = " ", _
                    Optional ByVal Separator2 As String = "A", _
                    Optional ByVal sort As Boolean = True) As String
        'renvoie la chaine de caracteres correspondante a la liste de short lst() de taille n
        'les positifs negatifs consecutifs sont "condansés" en "a" a ou "A" a selon la valeur de separ2.(separator represente le caractere de reliure)


        If sort Then tribulINT(n, lst)
        CondensLst(n, lst)
        StrLstShort = StrLstCondens(n, lst, separator1, Separator2)

    End Function
    '-------------------------------------------------------------------------------------------------
    Function StrLstCondens(ByVal Nx As Short, _
                       ByVal lst() As Short, _
                       Optional ByVal separator1 As String = " ", _
                       Optional ByVal Separator2 As String = "A") As String

        ' A negative entry right after a value marks the end of a range and is written after
        ' Separator2. Example: lst = 1, -3, 5 gives "1A3 5". Str(3) yields " 3", and Mid(…, 2)
        ' drops that sign space.
        Dim i As Short
        Dim Sep As String

        StrLstCondens = "" : Sep = ""
        For i = 1 To Nx

            StrLstCondens = StrLstCondens + Sep + CStr(lst(i))
            If i + 1 <= Nx Then
                If lst(i + 1) < 0 Then
                    ' Advancing i inside the For skips the range-end entry, so it is not printed
                    ' again as its own item.
                    i = i + 1
                    StrLstCondens = StrLstCondens & Separator2 + Mid(Str(-lst(i)), 2)
                End If
            End If
            Sep = separator1

        Next
        StrLstCondens = VB.Trim(StrLstCondens)

    End Function
    '-------------------------------------------------------------------------------------------------
    Function c_tabsng_str(ByRef n As Short, ByRef v() As Single) As String

        Dim i As Short

        ' Every value gets a leading space and Mid(…, 2) removes the first one. n = 0 yields "".
        c_tabsng_str = ""
        For i = 1 To n
            c_tabsng_str = c_tabsng_str & " " & Uformat(v(i))
        Next
        c_tabsng_str = Mid(c_tabsng_str, 2)

    End Function

    Sub TestModeMiseAuPoint()

        Dim t1 As String
        Dim moduleName As New VB6.FixedLengthString(128)
        Dim hMain, hWnd, rcode As Integer
        ' Index -16 of GetClassLong is the window class's module handle, and GetModuleFileName
        ' reads that module's path into a 128-character buffer.
        hWnd = My.Forms.MainForm.Handle.ToInt32
        hMain = GetClassLong(hWnd, -16)
        moduleName.Value = Space(128)
        rcode = GetModuleFileName(hMain, moduleName.Value, 128)
        ' miseaupoint is set to False just before the test, so dprg is the application directory
        ' with a trailing backslash.
        miseaupoint = False
        If miseaupoint Then dprg = "c:\Melody.NET\" : HASP_Module.NiveauClé = protect Else dprg = My.Application.Info.DirectoryPath & "\"
        t1 = dprg & "\SECBA.TXT"
        ' vSECBA records only whether SECBA.TXT exists in that directory.
        vSECBA = My.Computer.FileSystem.FileExists(t1)

    End Sub

    '----------------------------------------------------------------------------------------------
    'compruba que la tira de caracteres no contiene " 
    '----------------------------------------------------------------------------------------------
    Function testTEXT(ByRef txt As String) As Boolean

        ' Returns True, after a warning, when the text contains a double quote. True therefore
        ' means the text is rejected.
        If InStr((txt), Chr(34)) > 0 Then

            MsgBox("Les double-guillemets sont interdits.", MsgBoxStyle.Exclamation, titre_prog)
            testTEXT = True

            Exit Function

        End If
        testTEXT = False

    End Function

    '----------------------------------------------------------------------------------------------
    'compruba que la tira de caracteres no contiene " 
    '----------------------------------------------------------------------------------------------
    Function testTEXT(ByRef txt As System.Windows.Forms.TextBox) As Boolean

        ' Same check on a TextBox, which also gets focus back so the user can correct it.
        If InStr((txt.Text), Chr(34)) > 0 Then

            MsgBox("Les double-guillemets sont interdits.", MsgBoxStyle.Exclamation, titre_prog)
            txt.Focus() : testTEXT = True

            Exit Function

        End If
        testTEXT = False

    End Function
    '-----------------------------------------------------------------------------------------------------------------
    Sub redo()

        Dim t1 As String
        Dim TRDir, TRDiv As Math2d.point2D
        Dim mdir As Math2d.e_plntrv_mode_dir
        Dim a1 As Single
        Dim y1, e1 As Short
        Dim z1 As COMMUN.Tcercle
        Dim x1, x2 As String
        Dim y2, y, k1, y3 As Single
        Dim m As Short

        ' NumAutoSav is the current step in the autosave chain. Redo loads file NumAutoSav + 1,
        ' and when NumAutoSav exceeds MaxAutoSav only message -875 is shown.
        If NumAutoSav > MaxAutoSav Then

            m = -875 : affmsg(m, "", "", "", "")

            Exit Sub

        End If

        t1 = AutoSavNomFic(NumAutoSav + 1)
        ' If no later autosave file exists, there is nothing to redo and nothing is logged.
        If Not My.Computer.FileSystem.FileExists(t1) Then Exit Sub
        his("' " + msgout(-875, "", "", "") + " : " + AutoSav_TitreDer((NumAutoSav + 1)), False, False)
        his("", False, False)

        '------------------ first save current data

        x1 = ficref : x2 = fic : TRDir = plntrv_p : a1 = plntrv_angle
        mdir = plntrv_mode_dir
        TRDiv = plntrv_dir : z1 = CERCON : y1 = plntrv_type
        y = xminZoom : y2 = xmaxZoom : y3 = yminZoom : k1 = ymaxZoom
        e1 = NoZoomAuto
        ' The step counter is incremented before the load, so it already names the file being
        ' loaded.
        NumAutoSav = NumAutoSav + 1
        loadDATA(t1, True)
        AutoSav_TitreDer(0)

        '------------------- then restore data

        ficref = x1 : fic = x2 : maincaption(fic)
        plntrv_type = y1 : plntrv_p = TRDir : plntrv_angle = a1
        plntrv_mode_dir = mdir
        plntrv_dir = TRDiv : CERCON = z1
        xminZoom = y : xmaxZoom = y2 : yminZoom = y3 : ymaxZoom = k1
        NoZoomAuto = e1

    End Sub

    '------------------------------------------
    'main.annule.click
    '------------------------------------------
    Sub undo()

        Dim tr, TRDiv As Math2d.point2D
        Dim mdir As Math2d.e_plntrv_mode_dir
        Dim a1 As Single
        Dim e1, y1 As Short
        Dim z1 As COMMUN.Tcercle
        Dim t1 As String
        Dim x1, x2 As String
        Dim y2, y, k, y3 As Single
        Dim m As Short

        ' Message -439 and TitreDerAutoSav are written to the history before the reload.
        m = -439
        his("' " + msgout(m, "", "", "") + " : " + TitreDerAutoSav, False, False)
        his("", False, False)

        '----------------------- first save current data

        x1 = ficref : x2 = fic : tr = plntrv_p : a1 = plntrv_angle
        mdir = plntrv_mode_dir
        TRDiv = plntrv_dir : z1 = CERCON : y1 = plntrv_type
        y = xminZoom : y2 = xmaxZoom : y3 = yminZoom : k = ymaxZoom
        e1 = NoZoomAuto

        '------------------- then restore data

        t1 = AutoSavNomFic(0)
        loadDATA(t1, True)
        ' AutoSavAnnule runs after the load and before the saved values are put back.
        AutoSavAnnule()
        ficref = x1 : fic = x2 : maincaption(fic)
        plntrv_type = y1 : plntrv_p = tr : plntrv_angle = a1
        plntrv_mode_dir = mdir
        plntrv_dir = TRDiv : CERCON = z1
        xminZoom = y : xmaxZoom = y2 : yminZoom = y3 : ymaxZoom = k
        NoZoomAuto = e1
    End Sub
End Module
