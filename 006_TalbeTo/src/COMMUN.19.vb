' Shared helpers: 1-based list routines over parallel arrays, TreeView walkers, and helpers for
' slopes, message text, file lookup and distance text boxes. Lists keep their count in a ByRef
' Short, and the add functions return the item's position, or 0 when the array is full. The
' TreeView routines all work on one depth-first flat array of nodes built by treeview_items, so an
' index means the same node in each of them. LstPente and NbLstPente are shared by LstPente_Load,
' LstPente_Save and LstPente_InitCmb, so Load must run before the other two.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ML_Str
Imports MATHS
Imports System.Drawing
Imports System.Drawing.Printing
Partial Module COMMUN


    ''' <summary>
    ''' Bubble sort of v(1..n) ascending that applies the same swaps to ind, so ind keeps each
    ''' value's original tag; passes repeat until one makes no change. With SupprDoublons a value
    ''' equal to its neighbour is swapped to the end and n shrinks, which changes the caller's
    ''' count. Example: B,A,A gives A,A,B, then the duplicate goes to slot 3 with n=2, and a last
    ''' pass gives A,B.
    ''' </summary>
    Public Sub StrTri2(ByRef n As Short, ByRef v() As String, ByRef ind() As Short, Optional ByVal SupprDoublons As Boolean = False)

        Dim o As Short
        Dim N1, N2 As Short

        o = 0
        ' o is set to 0 by any swap or removal, so the outer loop stops only after a full pass
        ' that changes nothing.
        Do While o = 0
            o = 1
            N1 = 1
            N2 = 2
            Do While N1 <= n - 1
                If v(N1) > v(N2) Then
                    swap(v(N1), v(N2))
                    swap(ind(N1), ind(N2))
                    o = 0
                End If
                ' This runs after the possible swap, so it compares the pair in sorted order;
                ' after the removal, the value moved into N1 is checked on a later pass.
                If SupprDoublons And v(N2) = v(N1) Then
                    swap(v(N1), v(n))
                    swap(ind(N1), ind(n))
                    n = n - 1
                    o = 0
                End If
                N1 = N2
                N2 = N2 + 1
            Loop

        Loop


    End Sub

    ''' <summary>
    ''' Builds runs of equal positive distances from dist(1..nDist): LDist holds each run's value
    ''' and nLDist how many it holds. Zero and negative entries are skipped. A value merges only
    ''' with the last group, so runs must be consecutive. Example with DistCourte=0: 2,2,3,2 gives
    ''' LDist 2,3,2 and nLDist 2,1,1. With DistCourte&gt;0, longer distances each get their own
    ''' entry.
    ''' </summary>
    Public Sub Condens_Dist( _
                ByRef nDist As Short, ByRef dist() As Single, _
                ByRef nlst As Short, ByRef nLDist() As Short, ByRef LDist() As Single, _
                Optional ByRef DistCourte As Single = 0 _
              )
        'entrée
        'nDist                tableau de distances(0 à nb-1)
        'dist()
        'DistCourte           longueur minimale à prendre en compte - 0 = toutes les longueurs
        'pour < DistCourte, on considère que ça fait partie de la même 'famille et on additionne dans la deuxième valeur du tableau
        'sortie
        'tableau de longueur avec accumulation de la longueur courte

        Dim n As Short
        ' False until the first positive distance opens group 1.
        Dim bDistZero As Boolean
        ' Reset first, so an empty or all-zero input returns an empty list.
        nlst = 0
        If nDist = 0 Then Exit Sub

        bDistZero = False
        For n = 1 To nDist
            If dist(n) > 0 Then
                If Not bDistZero Then
                    bDistZero = True
                    nlst = 1
                    nLDist(1) = 1
                    LDist(1) = dist(n)
                Else
                    ' Values within 0.0001 of each other count as equal.
                    If Math.Abs(dist(n) - LDist(nlst)) <= 0.0001 And (dist(n) <= DistCourte Or DistCourte = 0) Then
                        'When we set a threshold on distance, we accept compensation I had to ignore for stair rise
                        nLDist(nlst) += 1
                    Else
                        nlst += 1
                        nLDist(nlst) = 1
                        LDist(nlst) = dist(n)
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the 1-based position of v in lst(1..nlst). If v is absent it is appended and nlst
    ''' grows. It returns 0 when v is absent and lst has no free slot.
    ''' </summary>
    Public Function Aj_LstLng(ByVal v As Integer, ByRef nlst As Short, ByRef lst() As Integer) As Short


        Dim n As Short


        For n = 1 To nlst
            If v = lst(n) Then
                Aj_LstLng = n
                Exit Function
            End If
        Next

        ' Full means nlst has reached the array's upper bound; the list is left unchanged.
        If nlst = VB.UBound(lst) Then Aj_LstLng = 0 : Exit Function
        nlst = nlst + 1
        lst(nlst) = v

        Aj_LstLng = nlst


    End Function
    ''' <summary>
    ''' Short version of the find-or-append list rule.
    ''' </summary>
    Public Function Aj_LstInt(ByVal v As Short, ByRef nlst As Short, ByRef lst() As Short) As Short


        Dim n As Short


        For n = 1 To nlst
            If v = lst(n) Then
                Aj_LstInt = n
                Exit Function
            End If
        Next

        If nlst = VB.UBound(lst) Then Aj_LstInt = 0 : Exit Function
        nlst = nlst + 1
        lst(nlst) = v

        Aj_LstInt = nlst


    End Function
    ''' <summary>
    ''' Returns the position of v in lst(1..nlst), or the function's default 0 when v is absent; the
    ''' list is never changed.
    ''' </summary>
    Public Function InLst(ByVal v As Short, ByRef nlst As Short, ByRef lst() As Short) As Short


        Dim n As Short


        For n = 1 To nlst
            If v = lst(n) Then
                InLst = n
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' Uses exact Single equality, so values that differ only by rounding are not found.
    ''' </summary>
    Public Function InLst(ByVal v As Single, ByRef nlst As Short, ByRef lst() As Single) As Short
        Dim n As Short


        For n = 1 To nlst
            If v = lst(n) Then
                InLst = n
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' StrLst is a space-separated word list. An empty s is ignored. Padding StrLst with spaces
    ''' lets the search match its first word. Only a leading space is required, so a word that
    ''' begins with s also counts as present.
    ''' </summary>
    Public Sub StrAddOnce(ByRef StrLst As String, ByVal s As String)
        If s = "" Then Exit Sub
        If InStr(" " & StrLst & " ", " " & s) = 0 Then StrLst = StrLst & " " & s
    End Sub
    ''' <summary>
    ''' Single version of the find-or-append list rule; the match is exact equality.
    ''' </summary>
    Public Function Aj_LstSng(ByVal v As Single, ByRef nlst As Short, ByRef lst() As Single) As Short


        Dim n As Short


        For n = 1 To nlst
            If v = lst(n) Then
                Aj_LstSng = n
                Exit Function
            End If
        Next

        If nlst = VB.UBound(lst) Then Aj_LstSng = 0 : Exit Function
        nlst = nlst + 1
        lst(nlst) = v

        Aj_LstSng = nlst


    End Function
    ''' <summary>
    ''' The match ignores case through UCase; the list keeps the casing of the first value stored.
    ''' </summary>
    Public Function Aj_LstStr(ByVal v As String, ByRef nlst As Short, ByRef lst() As String) As Short

        Dim n As Short

        For n = 1 To nlst
            If VB.UCase(v) = VB.UCase(lst(n)) Then
                Aj_LstStr = n
                Exit Function
            End If
        Next

        If nlst = VB.UBound(lst) Then Aj_LstStr = 0 : Exit Function

        nlst = nlst + 1
        lst(nlst) = v

        Aj_LstStr = nlst

    End Function

    ''' <summary>
    ''' Removes root nodes one at a time from index 0; each root takes its subtree with it.
    ''' </summary>
    Public Sub treeview_clear(ByRef t As System.Windows.Forms.TreeView)
        While t.Nodes.Count > 0
            t.Nodes.RemoveAt(0)
        End While
    End Sub

    ''' <summary>
    ''' The tree is hidden while it works. Each treeview_item call rebuilds the whole flat array, so
    ''' the cost grows with the square of the node count.
    ''' </summary>
    Public Sub treeview_expanded_all(ByRef t As System.Windows.Forms.TreeView)
        Dim c As Integer
        Dim i As Short

        c = treeview_count(t)

        t.Visible = False

        For i = 0 To c - 1
            treeview_item(t, i).Expand()
        Next

        t.Visible = True


    End Sub
    Public Sub treeview_expanded_none(ByRef t As System.Windows.Forms.TreeView)
        Dim c As Integer
        Dim i As Short

        c = treeview_count(t)

        t.Visible = False

        For i = 0 To c - 1
            treeview_item(t, i).Collapse()
        Next

        t.Visible = True


    End Sub

    ''' <summary>
    ''' treeview_items always returns at least one slot, and a Nothing in slot 0 means the tree is
    ''' empty, so the count is 0.
    ''' </summary>
    Public Function treeview_count(ByVal t As System.Windows.Forms.TreeView) As Integer
        Dim itms() As System.Windows.Forms.TreeNode

        Dim c As Integer

        c = 0
        itms = treeview_items(t)
        If Not IsNothing(itms(0)) Then
            c = UBound(itms) + 1
        End If

        Return c

    End Function

    Public Function treeview_item(ByVal t As System.Windows.Forms.TreeView, ByVal index As Integer) As System.Windows.Forms.TreeNode
        Dim itms() As System.Windows.Forms.TreeNode

        itms = treeview_items(t)

        Return itms(index)


    End Function
    ''' <summary>
    ''' Lists every node depth-first, each root followed by all its descendants. Example: roots A
    ''' (children A1, A2) and B give A, A1, A2, B. Slot 0 is filled first without growing the array;
    ''' later nodes each add one slot with ReDim Preserve.
    ''' </summary>
    Public Function treeview_items(ByVal t As System.Windows.Forms.TreeView) As System.Windows.Forms.TreeNode()
        Dim itms() As System.Windows.Forms.TreeNode
        Dim i As Short

        ReDim itms(0)

        For i = 0 To t.Nodes.Count - 1
            If IsNothing(itms(0)) Then
                itms(UBound(itms)) = t.Nodes(i)
            Else
                ReDim Preserve itms(UBound(itms) + 1)
                itms(UBound(itms)) = t.Nodes(i)
            End If
            treeview_additems(t.Nodes(i), itms)
        Next

        Return itms

    End Function
    ''' <summary>
    ''' Recursive helper for treeview_items with the same slot-0 rule; itms is ByRef, so growth made
    ''' here is seen by the caller.
    ''' </summary>
    Public Sub treeview_additems(ByVal t As System.Windows.Forms.TreeNode, ByRef itms() As System.Windows.Forms.TreeNode)
        Dim i As Short

        If t.Nodes.Count = 0 Then Exit Sub

        For i = 0 To t.Nodes.Count - 1
            If IsNothing(itms(0)) Then
                itms(UBound(itms)) = t.Nodes(i)
            Else
                ReDim Preserve itms(UBound(itms) + 1)
                itms(UBound(itms)) = t.Nodes(i)
            End If
            treeview_additems(t.Nodes(i), itms)
        Next

    End Sub

    ''' <summary>
    ''' Matches on FullPath with no early exit, so the last node with that path wins. No match
    ''' returns 0, the same as the first node's index.
    ''' </summary>
    Public Function treeview_index(ByVal t As System.Windows.Forms.TreeView, ByVal n As System.Windows.Forms.TreeNode) As Integer
        Dim i As Short
        Dim itms() As System.Windows.Forms.TreeNode


        treeview_index = 0

        itms = treeview_items(t)
        For i = 0 To UBound(itms)
            If itms(i).FullPath = n.FullPath Then
                treeview_index = i
            End If
        Next

    End Function
    ''' <summary>
    ''' n is an index into the flat array. The node is removed from its parent's collection, or from
    ''' the root collection when it has no parent, and its subtree goes with it.
    ''' </summary>
    Public Sub treeview_removeAt(ByRef t As System.Windows.Forms.TreeView, ByVal n As Integer)
        Dim itms() As System.Windows.Forms.TreeNode

        itms = treeview_items(t)
        If Not IsNothing(itms(n).Parent) Then
            itms(n).Parent.Nodes.Remove(itms(n))
        Else
            t.Nodes.Remove(itms(n))
        End If


    End Sub
    ''' <summary>
    ''' Returns the text before the first null character; InStr gives 0 when there is none, and any
    ''' nonzero position counts as True.
    ''' </summary>
    Public Function TrimNull(ByRef Item As String) As String
        Dim pos As Short

        pos = InStr(Item, vbNullChar)

        If pos Then
            TrimNull = Left(Item, pos - 1)
        Else
            TrimNull = Item
        End If
    End Function
    ''' <summary>
    ''' Only the version strings "Me", "98" and "95" show message -315 and set uRTF to False; other
    ''' versions leave uRTF unchanged.
    ''' </summary>
    Public Sub msgNoteRTF_queWinNT()
        Dim v As String

        v = GetVersionWin()

        Select Case v
            Case "Me", "98", "95" '"Win9x and Me"
                affmsg(-315, "", "", "", "")
                uRTF = False
        End Select


    End Sub
    ''' <summary>
    ''' Adds a trailing backslash when missing and walks the Dir matches for Filter. It keeps the
    ''' full path of the latest FileDateTime, or "" when nothing matches. The first match is always
    ''' taken because the result starts empty; on a tie the earlier file stays.
    ''' </summary>
    Public Function FichierPlusRécent(ByRef Path As String, ByRef Filter As String) As String
        Dim dd, DateFic As Date

        Dim fic As String

        FichierPlusRécent = ""
        Dim d As String = Path & IIf(Right(Path, 1) = "\", "", "\")
        fic = VB.Dir(d & Filter)
        Do While fic > ""
            dd = FileDateTime(d & fic)
            If (FichierPlusRécent = "" Or dd > DateFic) Then
                DateFic = dd
                FichierPlusRécent = d & fic
            End If
            fic = VB.Dir()
        Loop


    End Function

    'Permet de gérer un tableau "Nblst" des couleurs déjà affectées sur le dessin
    'Par défaut, gère le tableau des couleurs (mais pourrait le faire pour d'autres propriétés que les couleurs
    '
    ' mode
    ' 0  init
    ' 1  rinit lst
    ' 2  set lst  (marque la couleur comme utilisée)
    ' 3  get next free col (renvoie la première couleur libre)
    Public Sub Test_Color(ByRef mode As Short, Optional ByRef col As Integer = 0)
        ' Static state persists between calls. Mode 0 must run first, or Nblst stays 0 and mode 3
        ' returns black. Mode 2 ignores colours not in the list. Mode 3 does not mark the colour
        ' it returns, so the caller must mark it with mode 2. Once all seven are marked, mode 3
        ' returns vbBlack.
        Static Nblst As Short
        Static lst(10) As Integer
        Static ll(10) As Boolean
        Dim a As Short

        Select Case mode
            Case 0  ' initialisation du tableau et de la bool 
                Nblst = 0
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Red)       'red
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Blue)      'blue
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Lime)      'lime
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Cyan)      'cyan
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Yellow)    'yellow
                Nblst = Nblst + 1 : lst(Nblst) = ColorTranslator.ToOle(Color.Magenta)   'magenta
                Nblst = Nblst + 1 : lst(Nblst) = 33023       'orange

                Mat_raz(ll, False, -1, -1)
            Case 1
                Mat_raz(ll, False, -1, -1)
            Case 2
                For a = 1 To Nblst
                    If col = lst(a) Then ll(a) = True : Exit Sub
                Next
            Case 3
                For a = 1 To Nblst
                    If Not ll(a) Then col = lst(a) : Exit Sub
                Next
                col = vbBlack
        End Select
    End Sub
    ''' <summary>
    ''' Adds the four angles without clearing, so a second call lists them twice.
    ''' </summary>
    Public Sub cmb_ini_rotation(ByRef cmb As System.Windows.Forms.ComboBox)
        With cmb.Items
            .Add(CStr(0))
            .Add(CStr(90))
            .Add(CStr(180))
            .Add(CStr(270))
        End With
    End Sub
    ''' <summary>
    ''' Converts an internal slope, held as a tangent, to the display unit chosen by typunitpente.
    ''' Percent goes through valPNT, and degrees through Atan then valROT. The formatted text is
    ''' read back as a number. Any other unit returns the default 0.
    ''' </summary>
    Public Function ExprimePente(ByVal tangente As Single) As Single
        Select Case typunitpente
            Case COMMUN.e_TypeUnitPente.POURCENT : Return DBLval(valPNT(tangente))
            Case COMMUN.e_TypeUnitPente.DEGRES : Return DBLval(valROT(Math.Atan(tangente)))
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ExprimePente: a percent string goes through Get_PNT, and an angle goes through
    ''' Math.Tan, which takes radians.
    ''' </summary>
    Public Function cv_pente2interne(ByVal PENTE As String) As Single
        Select Case typunitpente
            Case COMMUN.e_TypeUnitPente.POURCENT : Return Get_PNT(PENTE)
            Case COMMUN.e_TypeUnitPente.DEGRES : Return Math.Tan(Get_ROT(PENTE))
        End Select
    End Function
    ''' <summary>
    ''' Looks in the study folder, then dSTANDARD, then dprg, then fic as given, and returns the
    ''' first that exists or "". A flag set to False skips its folder. Folder and name are joined
    ''' with no separator, so each prefix must already end with one.
    ''' </summary>
    Public Function FichierDossiers(ByVal fic As String, Optional StudyFolder As Boolean = True, Optional StdFolder As Boolean = True, Optional BinFolder As Boolean = True) As String

        If My.Computer.FileSystem.FileExists(disc + fic) And StudyFolder Then
            Return disc + fic
        ElseIf My.Computer.FileSystem.FileExists(dSTANDARD + fic) And StdFolder Then
            Return dSTANDARD + fic
        ElseIf My.Computer.FileSystem.FileExists(dprg + fic) And BinFolder Then
            Return dprg + fic
        ElseIf My.Computer.FileSystem.FileExists(fic) Then    're-teste sans le chemin d'accès
            Return fic
        Else
            Return ""
        End If


    End Function

    ''' <summary>
    ''' A stored count of 0 means no list was ever saved, so eight default tangents are used (0.1 is
    ''' a 10% slope). Otherwise each LSTPENTES(n) entry is read back.
    ''' </summary>
    Public Sub LstPente_Load()
        Dim n As Short

        NbLstPente = GCfgInt(Prog, "NB_LSTPENTES", 0)

        If NbLstPente = 0 Then
            LstPente(1) = 0.035 : LstPente(2) = 0.1 : LstPente(3) = 0.12 : LstPente(4) = 0.15
            LstPente(5) = 0.2 : LstPente(6) = 0.25 : LstPente(7) = 0.3
            LstPente(8) = 0.33
            NbLstPente = 8
        Else

            For n = 1 To NbLstPente
                LstPente(n) = GcfgSng(Prog, "LSTPENTES(" & n & ")", 0)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Puts the absolute slope at the front of a list capped at 10 and writes the whole list to the
    ''' config. Zero and values already in the list change nothing. Example with 10 entries: slots
    ''' 9..1 shift to 10..2, the old tenth is lost, and the count stays 10.
    ''' </summary>
    Public Sub LstPente_Save(Optional ByRef PENTE As Single = 0)

        Dim p As Short
        Dim ssp As Single

        If PENTE = 0 Then Exit Sub

        ssp = Math.Abs(PENTE)    'abs() veut dire qu'on mémorise pas de pentes négatives

        For p = 1 To NbLstPente
            If LstPente(p) = ssp Then
                Exit Sub
            End If
        Next

        'décale puis initialise lstpente
        For p = NbLstPente To 1 Step -1
            ' Slot 10 is not shifted, so the list never grows past 10.
            If p >= 10 - 0 Then GoTo p
            LstPente(p + 1) = LstPente(p)
p:
        Next
        If NbLstPente < 10 Then NbLstPente = NbLstPente + 1
        LstPente(1) = ssp

        wcfgInt(Prog, "NB_LSTPENTES", NbLstPente)
        For p = 1 To NbLstPente
            WcfgSng(Prog, "LSTPENTES(" & p & ")", LstPente(p))
        Next

    End Sub
    ''' <summary>
    ''' Works on the copy LP, so sorting leaves LstPente in its most-recent-first order. Only
    ''' positive entries are listed. Negated ones come first in reverse sorted order, then the
    ''' optional zero, then the positive ones, so the list mirrors around zero.
    ''' </summary>
    Public Sub LstPente_InitCmb(ByRef cmb As System.Windows.Forms.ComboBox, Optional ByRef PenteNulle As Boolean = True, Optional ByRef PentesNegatives As Boolean = False)
        Dim n, nb As Short
        Dim LP() As Single

        ReDim LP(100)
        For n = 1 To NbLstPente
            LP(n) = LstPente(n)
        Next

        nb = NbLstPente
        TriSng(nb, LP, True, 0.001)

        With cmb.Items

            .Clear()
            If PentesNegatives Then
                'exprime les valeurs négatives
                For n = nb To 1 Step -1
                    If LP(n) > 0 Then .Add(CStr(ExprimePente(-LP(n))))
                Next
            End If
            If PenteNulle Then .Add(CStr(ExprimePente(0)))
            'exprime les valeurs positives
            For n = 1 To nb
                If LP(n) > 0 Then .Add(CStr(ExprimePente(LP(n))))
            Next
        End With


    End Sub

    Public Sub ini_smallSECTION_icon(ByRef imgSEC As System.Windows.Forms.PictureBox, ByRef imgMoins As System.Windows.Forms.PictureBox, ByRef imgPlus As System.Windows.Forms.PictureBox)
        imgSEC.Image = ICO.imgPETIT_SEC.Image
        imgPETITPLUS(imgPlus)
        imgPETITMOINS(imgMoins)
    End Sub

    'Renvoie "SUIV" avec flèche droit ou gauche
    Public Function qSUIV() As String
        ' Right button gives "DERN", left gives "SUIV", and any other button "".
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT : Return "DERN"
            Case CONSTANT.e_MouseButton.LEFT : Return "SUIV"
            Case Else : Return ""
        End Select
    End Function
    'Renvoie "PREC" avec flèche droit ou gauche
    Public Function qPREC() As String
        ' Right button gives "PREM", left gives "PREC", and any other button "".
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT : Return "PREM"
            Case CONSTANT.e_MouseButton.LEFT : Return "PREC"
            Case Else : Return ""
        End Select
    End Function


    ''' <summary>
    ''' Replace is case-sensitive here, so only the listed spellings change. A whole string equal to
    ''' "fr" or "ec" in any case becomes upper case.
    ''' </summary>
    Public Sub MotsTjMaj(ByRef c As String)
        'Temporaire et brutal
        c = Replace(c, "melody", "MELODY")
        c = Replace(c, "advance", "ADVANCE")

        c = Replace(c, "Melody", "MELODY")
        c = Replace(c, "Advance", "ADVANCE")

        c = Replace(c, "welvidex", "WELVIDEX")
        c = Replace(c, "ec1", "EC1")
        c = Replace(c, "ec3", "EC3")

        c = Replace(c, "UTI", "UTI")
        c = Replace(c, "Uti", "UTI")
        c = Replace(c, "Www", "www")
        Select Case VB.UCase(c)
            Case "FR", "EC"
                c = VB.UCase(c)
        End Select
    End Sub
    ''' <summary>
    ''' Message text with its first word capitalised by Ucase1mot, then the fixed spellings from
    ''' MotsTjMaj.
    ''' </summary>
    Public Function MsgNum1(ByRef w As String) As String
        Dim v As String
        v = Ucase1mot(MsgNum(w, False))
        MotsTjMaj(v)
        MsgNum1 = v
    End Function
    ''' <summary>
    ''' Same as MsgNum1 without MotsTjMaj, and with every space removed.
    ''' </summary>
    Public Function MsgNum0(ByRef w As String) As String
        MsgNum0 = MsgNum(w, False)
        MsgNum0 = Ucase1mot(MsgNum0)
        MsgNum0 = Replace(MsgNum0, " ", "")
    End Function
    ''' <summary>
    ''' Expands message text. w is ByRef, so the caller's string also gets the unit placeholders
    ''' replaced and loses the part from the first "''" on. A bare number becomes msgout of it.
    ''' Otherwise each "#digits", optionally closed by "#", is replaced; "#12# x" gives msgout(12)
    ''' followed by " x". A "#" with no digits gives msgout(0).
    ''' </summary>
    Public Function MsgNum(ByRef w As String, Optional ByVal IsNotNumeric As Boolean = False) As String
        Dim v, u, ux As String
        Dim pos, UB, lb As Short

        If w = "" Then MsgNum = w : Exit Function

        u = ""
        v = Unit_DIM() : w = Replace(w, "%U_DIM%", v) : w = Replace(w, "%URTF_DIM%", v)
        v = Unit_EFP() : w = Replace(w, "%U_EFP%", v)
        v = Unit_MOM() : w = Replace(w, "%U_MOM%", v)
        v = Unit_DEP() : w = Replace(w, "%U_DEP%", v)
        v = Unit_ROT() : w = Replace(w, "%U_ROT%", v)

        pos = InStr(w, "''")
        If 0 < pos Then
            u = VB.Mid(w, pos)
            w = VB.Left(w, pos - 1)
        End If

        ' A whole number that a message number can hold is taken as one unless IsNotNumeric is set;
        ' a value shown without its unit (a stress of 90000 in a tooltip) stays as it is.
        Dim nomess As Short
        If Short.TryParse(w, nomess) And Not IsNotNumeric Then
            w = msgout(nomess, "", "", "")
        Else
            ' Scans digits and minus signs after "#" to find where the number ends.
            Do While InStr(w, "#") > 0
                pos = InStr(w, "#")
                UB = pos + 1
                Do
                    ux = VB.Mid(w, UB, 1)
                    Select Case ux
                        Case "0" To "9", "-"
                            UB = UB + 1
                            If UB > VB.Len(w) Then Exit Do
                        Case Else
                            Exit Do
                    End Select
                Loop
                lb = VB.Val(VB.Mid(w, pos + 1, UB - pos - 1))
                If VB.Mid(w, UB, 1) = "#" Then UB = UB + 1
                w = VB.Left(w, pos - 1) & msgout(lb, "", "", "") & VB.Mid(w, UB)
            Loop
            w = Trim(w)
            ' A single pass, so three spaces become two.
            w = Replace(w, "  ", " ")

        End If

        ' The letter after "&" in the suffix gets "&" put before its first case-insensitive match
        ' in w; "Save''&S" gives "&Save". An escaped "&&" turns this off.
        If u > "" Then
            'Trouve la lettre précédée de &
            pos = InStr(u, "&")
            If pos > 0 And InStr(u, "&&") = 0 Then
                ux = VB.Mid(u, pos + 1, 1)
                w = Replace(w, ux, "&" & ux, 1, 1, vbTextCompare)
            End If
        End If
        MsgNum = w

    End Function
    ''' <summary>
    ''' Pads s on the left with spaces to width n; a longer string is returned unchanged, not cut.
    ''' </summary>
    Public Function strRSET(ByRef s As String, ByRef n As Short) As String
        Dim sTemp As String = VB.Space(n)

        If VB.Len(s) < n Then
            strRSET = VB.RSet(s, VB.Len(sTemp))
        Else
            strRSET = s
        End If
    End Function


    ''' <summary>
    ''' The value -2147484.0F and an empty box map to each other.
    ''' </summary>
    Public Sub Affi_DISdef(ByRef txt As System.Windows.Forms.TextBox, ByRef v As Single)
        txt.Text = IIf(v = -2147484.0F, "", valDIS(v, False))
    End Sub
    ''' <summary>
    ''' chg is only ever set to True, so the caller must reset it before a batch of reads.
    ''' </summary>
    Public Sub Recu_DISdef(ByRef txt As System.Windows.Forms.TextBox, ByRef v As Single, Optional ByRef chg As Boolean = False)
        Dim ox As Single
        ox = v
        If txt.Text <> "" Then
            v = Get_DIS(txt.Text, False)
        Else
            v = -2147484.0F
        End If
        If ox <> v Then chg = True
    End Sub

End Module
