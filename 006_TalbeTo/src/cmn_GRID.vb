' Holds the shared X and Y grid-line tables (count, positions, labels and secondary flags) and
' converts them between the form's text boxes, the in-memory arrays and the saved file blocks.
' GRID_InitFORM turns the tables into compact position, step and label strings. GRID_GetDist and
' GRID_GetText parse those strings back, reading the token count xi and the tokens xac/xad that
' DecompLineInput leaves in shared variables. WriteBlocTrame and GRID_WriteBlocks write GRILLE_X,
' GRILLE_Y and GRID.MISC blocks, which LireBlocFileX/Y and GRID_ReadBlock_MISC read back line by
' line through UTILectLig, so the field order must match on both sides. FileText expands the label
' formulas, and FilesRename lets the user relabel selected lines.
Option Strict Off
Option Explicit On
Module cmn_GRID
    '================================================================================
    '===== COMMON DAO : GRID
    '================================================================================
    Public Const MAXFILE As Short = 60

    ' --- Fichiers TRAMES 1 ------------------------------------------------------------
    Public N_File_X As Short  ' Nbre total de filets
    ''' <summary>
    ''' Grid-line positions for X. The shown loops use indexes 1 to N_File_X, and every filler stops
    ''' at MAXFILE.
    ''' </summary>
    Public X_File(MAXFILE) As Single
    ''' <summary>
    ''' Labels of the X lines: a literal text, an empty string (written "." in the form), or a
    ''' formula starting with "=" that FileText expands.
    ''' </summary>
    Public Rep_File_X(MAXFILE) As String
    ''' <summary>
    ''' Saved as the third field of each GRILLE_X line and restored from xai(2) by LireBlocFile.
    ''' </summary>
    Public FilX_secondaire(MAXFILE) As Boolean
    ''' <summary>
    ''' Written and read with YGRID_Mode as the single line of the GRID.MISC block.
    ''' </summary>
    Public XGRID_Mode As Short

    Public N_File_Y As Short  ' Nbre total de filets
    Public Y_File(MAXFILE) As Single
    Public Rep_File_Y(MAXFILE) As String
    Public FilY_secondaire(MAXFILE) As Boolean
    Public YGRID_Mode As Short

    Public Trame_ymax As Single    ' Limites
    Public Trame_xmax As Single
    Public Trame_xmin As Single
    Public Trame_ymin As Single
    ''' <summary>
    ''' Overflow margins, loaded from GRILLE.DEBORD in the order ymax, ymin, xmin, xmax.
    ''' </summary>
    Public Trame_debord_xmin As Single
    Public Trame_debord_ymax As Single
    Public Trame_debord_ymin As Single
    Public Trame_debord_xmax As Single

    ''' <summary>
    ''' Loaded from GRILLE.POS_REP, with defaults 0 for X and 1 for Y.
    ''' </summary>
    Public Trame_Pos_Rep_X As Short
    Public Trame_Pos_Rep_Y As Short
    Public Trame_Lorg_RepX As Short
    Public Trame_Lorg_RepZ As Short

''' <summary>
''' Loaded from GRILLE.ONZOOM, with default -1 -1 for vertical then horizontal.
''' </summary>
Public GRID_onZOOM_V As Boolean
Public GRID_onZOOM_H As Boolean
''' <summary>
''' Set from GRILLE.AFF: -1 when its first value is nonzero, else 0.
''' </summary>
Public Aff_Trame As Short
Public AffGrd_Res As Short
Public Trame_No_Impr As Short


''' <summary>
''' Rebuilds rep(1..N_File) from the label text. "." leaves a line empty, a literal sets a label,
''' and ".." or "..." continues the last literal or formula to the end. For example, "A .." gives A,
''' B, C… and "X0009 .." gives X0009, X10, X11…
''' </summary>
Public Sub GRID_GetText(ByVal N_File As Short, ByRef txtREP As System.Windows.Forms.ComboBox, ByRef rep() As String)
    Dim i, j As Short

    Dim code As Integer
    Dim str_REP As String
    Dim j1 As String
    Dim str_IniRep As String

    ' Création des repères X, Y
    ' ------------------------
    str_IniRep = Trim(txtREP.Text)

    xaX = 50
    DecompLineInput(str_IniRep, " ")

    ' Clears every label first, so lines that the text does not reach stay empty.
    For i = 1 To N_File
        rep(i) = ""
    Next i

    ' A single token such as "A..." is split into "A" plus a dummy ".." token, so the repetition
    ' branch below handles it.
    If xi = 1 Then
        If StrRight(xac(1), "...", False) Then
            xi = 2
            xac(1) = StrDelRight(xac(1), 3)
            xac(2) = ".." ' Répétition bidon
        ElseIf StrRight(xac(1), "..", False) Then
            xi = 2
            xac(1) = StrDelRight(xac(1), 2)
            xac(2) = ".." ' Répétition bidon
        End If
    End If

    str_REP = ""
    For i = 1 To xi
        Select Case xac(i)
            Case "."
                rep(i) = ""

            Case "..", "..."
                ' With no label before the "..", there is nothing to repeat and the token is
                ' ignored.
                If str_REP <= "" Then
                    Exit Select ' A la fin de la liste
                End If

                ' A formula is copied unchanged to every remaining line. FileText evaluates it per
                ' line later.
                If StrLeft(str_REP, "=", False) Then
                    '-------------------
                    ' Formule ou valeur
                    '-------------------
                    For j = i To N_File
                        rep(j) = str_REP ' Formule ou valeur* constante
                    Next
                    Exit For
                End If

                ' ----- format 9999xY
                ' ----- Dernier car du repère

                code = Asc(Right(str_REP, 1))
                ' The last character chooses between numeric and character increment.
                Select Case code
                    Case 48 To 57 '         chiffre de 0 à 9
                        ' (1)(2)  cas X0001   ; X0001
                        For j = Len(str_REP) To 1 Step (-1)
                            ' Scans back to the first non-digit. If the label is all digits, the
                            ' loop ends with j = 0 and the prefix is empty.
                            code = Asc(Mid(str_REP, j, 1))
                            If code < 48 Or 57 < code Then Exit For
                        Next j
                        j1 = ""
                        If j > 0 Then j1 = Left(str_REP, j)
                        ' Leading zeros are lost: "X0009" gives prefix "X" and code 9, so the next
                        ' labels are X10, X11.
                        code = Val(Mid(str_REP, j + 1))
                        For j = i To N_File
                            code = code + 1
                            rep(j) = j1 & code
                        Next
                    ' Increments the character code of the last character. For example, "A" gives
                    ' "B", "C"… on the lines from i onward.
                    Case 65 To 90, 65 To 122 ' AaXx etc...
                        For j = i To N_File
                            code = code + 1
                            ' Stops before code 255. The lines after that keep their cleared empty
                            ' labels.
                            If code = 255 Then Exit For ' Pas de repère code ASCII 255
                            rep(j) = Left(str_REP, Len(str_REP) - 1) & Chr(code)
                        Next
                End Select
                ' A repetition always fills to the end, so any tokens after it are ignored.
                Exit For ' on a tout fait

            ' Remembers the literal so that a later ".." can repeat it.
            Case Else 'le repère
                rep(i) = xac(i)
                str_REP = rep(i)

        End Select

    Next i

End Sub

''' <summary>
''' Loads the display, overflow, label-position and zoom settings of the grid from the
''' configuration, each with a default.
''' </summary>
Public Sub GRID_LoadCfg()
    Dim tempo As String
    'DEFAUT     GRILLE.AFF      -1 .7 0 0                       // Visi. battle env - arrondi inf - 0 = Violet
    DecompCfgStr("GRILLE.AFF", "-1 .7 0 0", False, "")


    Aff_Trame = CShort(xai(1) <> 0)
    ' The second value of GRILLE.AFF is not used here.
    Trame_No_Impr = xai(3)
    AffGrd_Res = xai(4)

    ' Defaults for GRILLE.DEBORD depend on rac. For "MB" they are ymax 1, ymin 3, xmin 2, xmax 3.
    ' Otherwise they are 1, 1, 2, 1.
    If rac = "MB" Then
        tempo = "1 3 2 3"
    Else
        tempo = "1 1 2 1"
    End If

    ' // Lecture des données du fichier de configuration
    GCfgLstSng(Prog, "GRILLE.DEBORD", tempo, Trame_debord_ymax, Trame_debord_ymin, Trame_debord_xmin, Trame_debord_xmax, 0, 0, 0)
    GCfgLstInt(Prog, "GRILLE.POS_REP", "0 1", Trame_Pos_Rep_X, Trame_Pos_Rep_Y, 0, 0, 0, 0, 0, 0, 0, 0)

    GCfgLstInt(Prog, "GRILLE.ONZOOM", "-1 -1", GRID_onZOOM_V, GRID_onZOOM_H, 0, 0, 0, 0, 0, 0, 0, 0)
End Sub

''' <summary>
''' Fills the form's combo boxes and writes the current positions xy(1..N_File) into three texts: a
''' compact position text in txt, the first position followed by condensed steps in txtDIST, and
''' labels in txtREP. GRID_GetDist and GRID_GetText can parse these texts back.
''' </summary>
Public Sub GRID_InitFORM(ByRef txt As System.Windows.Forms.TextBox, ByRef N_File As Short, ByRef xy() As Single, ByRef txtREP As System.Windows.Forms.ComboBox, ByRef rep() As String, ByVal dir As e_sens, ByVal cmb As System.Windows.Forms.ComboBox, ByVal InputMode As Short, ByRef txtDIST As System.Windows.Forms.TextBox, Optional ByVal ValType As String = "DIS")
    Dim i As Short
    Dim dx As Single

    Dim sam As String
    Dim val1 As String
    Dim valpre As Short
    Dim x() As Single
    Dim dnpt() As Short
    Dim ncond1 As Short
    Dim nfilmax As Short
    Dim k As Short

    Dim Tempo As String
    Dim v() As Single
    Dim flagprepost As Boolean
    Dim code As Short
    Dim num_prepost As Short

    With cmb

        With .Items
            .Clear()
            Select Case dir
                Case e_sens.x
                    .Add(msgout(-660, "", "", ""))    ' On peut aussi donner les distances
                    sam = "x"
                    .Add("x0,dx1,n*dx2,...")

                Case e_sens.y
                    .Add(msgout(-662, "", "", ""))    ' On peut aussi donner les distances
                    sam = "y"
                    .Add("y0,dy1,n*dy2,...")

                Case e_sens.z
                    .Add("Z0,Z1,Z3,...")
                    sam = "z"
                    .Add("z0,dz1,n*dz2,...")
            End Select
        End With
        ' InputMode is used directly as an index, so it must be 0 or 1 for the two entries added
        ' above.
        .SelectedIndex = InputMode ' en pos  à 1 à rien
    End With

    With txtREP
        With .Items
            .Clear()
            .Add("A ...")
            .Add("1 ...")
            ' sam still holds "x", "y" or "z" from the direction switch, which gives the formula
            ' preset "=x ..." and its variants.
            .Add("=" & sam & " ...")
            .Add("=D ...")
            .Add("=N ...")
        End With
    End With

    ' With no lines, all texts are emptied and nothing else is computed.
    If N_File = 0 Then
        txt.Text = ""
        txtREP.Text = ""
        Exit Sub
    End If

    dx = Math.Round(xy(2) - xy(1), 3)

    ' valpre stays -1 (true) only when every step equals the first one, rounded to 3 decimals.
    valpre = -1
    For i = 3 To N_File
        If Math.Round(xy(i) - xy(i - 1), 3) <> dx Then
            valpre = 0
            Exit For
        End If
    Next i

    If valpre Then ' Valeur prédéfinie
        sam = Dist2_2_str(xy(1), ValType)

        ' Case 2 matches before Case Is > 1, so the "a … n" form is used only from 3 lines up.
        Select Case N_File
            Case 1 'cas X0 ; X1,..Xn
            Case 2 ' cas X0 ; X3 ;n*X4 ; X8	'cas X0 ; Dx1 ; X4 ;n*X5 ; X8
                sam = sam & " " & Dist2_2_str(xy(2), ValType)
            ' For example, 0, 1.5, 3, 4.5 gives the first position, "a", the last position, then
            ' "n3" (the number of steps).
            Case Is > 1 ' X4 ;n*X5 ; X8	'cas X0 ; Dx1 ; X4 ;n*Dx2 ; X8
                sam = sam & "a" & Dist2_2_str(xy(N_File), ValType) & "n" & N_File - 1
        End Select
    Else ' Tout listé
        ' For uneven spacing, every position is listed and separated by spaces.
        sam = ""
        For i = 1 To N_File
            sam = sam & " " & Dist2_2_str(xy(i), ValType)
        Next i
    End If

    txt.Text = ChgComma(Trim(sam), "", "", "", "", "", "")

    ' Steps between consecutive lines. x(1) is xy(2) - xy(1), and N_File - 1 entries are filled.
    ReDim x(60)
    For i = 2 To N_File
        x(i - 1) = xy(i) - xy(i - 1)
    Next i

    ReDim dnpt(60) ' Nb de fois où la dist se répète
    ReDim v(60) 'Valeurs des distances
    ' Condenses the N_File - 1 steps into ncond1 groups, with dnpt as repeat counts and v as
    ' distances, for the "n*d" style of txtDIST.
    Call Condens_Dist(N_File - 1, x, ncond1, dnpt, v, 0)
    sam = Dist2_2_str(xy(1), ValType)
    txtDIST.Text = sam & " " & ListDist2_2_str(ncond1, dnpt, v, ValType)

    '***************** Repère
    nfilmax = 0
    ' Default label text: every label in order, with "." for an empty one. It is dropped when all
    ' labels are empty.
    sam = ""
    For i = 1 To N_File
        val1 = rep(i)
        If val1 = "" Then
            val1 = "."
        Else
            nfilmax = nfilmax + 1
        End If
        sam = sam & " " & val1
    Next i
    If nfilmax = 0 Then sam = ""

    ' When the last label is a formula, the run of identical trailing formulas is folded into
    ' "..". GRID_GetText copies it to the end again.
    If StrLeft(rep(N_File), "=", False) Then
        Tempo = rep(N_File)
        ' Finds k, the start of the trailing run. For example, A, =x, =x, =x gives k = 2 and the
        ' text "A =x ..". If all labels are equal, k ends at 1.
        For k = N_File To 2 Step (-1)
            If rep(k - 1) <> Tempo Then Exit For
        Next k
        sam = ""
        For i = 1 To k
            val1 = rep(i)
            If val1 = "" Then val1 = "."
            sam = sam & " " & val1
        Next i
        sam = sam & " .."
    Else
        ' Tests whether the labels count up from rep(1) by one, as GRID_GetText would produce from
        ' "rep(1) ..".
        flagprepost = True 'Flag de répétition prédéfinie
        ' String ranges match any label whose text sorts between the bounds, but only its first
        ' character is incremented and compared.
        Select Case rep(1)
            Case "A" To "Z", "a" To "z" ' Caractères de A à z
                num_prepost = Asc(rep(1))
                For i = 2 To N_File
                    num_prepost = num_prepost + 1
                    If rep(i) <> Chr(num_prepost) Then
                        flagprepost = False
                        Exit For
                    End If
                Next i
            Case "0" To "9"
                code = Val(rep(1))
                For i = 2 To N_File
                    code = code + 1
                    If rep(i) <> code Then
                        flagprepost = False
                        Exit For
                    End If
                Next i
        End Select
        ' flagprepost starts true, so a first label that falls in neither range also gives rep(1)
        ' & " ..".
        If flagprepost = True Then
            sam = rep(1) & " .."
        End If
    End If
    txtREP.Text = Trim(sam)
End Sub

''' <summary>
''' Parses txt into absolute positions x(1..N_File). The first token is a position, and each later
''' token "d" or "n*d" adds the step d once or n times. For example, with a plain numeric ValType,
''' "0 2*1.5 3" gives 0, 1.5, 3, 6.
''' </summary>
Public Sub GRID_GetDist(ByRef txt As System.Windows.Forms.TextBox, ByRef N_File As Short, ByRef x() As Single, Optional ByVal ValType As String = "DIS")
    ' Création des trames X, Y
    ' ------------------------
    Dim nfois As Short

    Dim pos As Short
    Dim str_Dist As String
    Dim i As Short

    Dim deplacement As Single
    Dim n As Short
    Dim sam As String
    Dim D As Single

    ' Normalises the text before tokenising: upper case, EnlevRem, then RemplaceComma.
    ' CalculExpression runs on the tokens next.
    str_Dist = Trim(UCase(EnlevRem(txt.Text)))
    xaX = 50
    RemplaceComma(str_Dist)
    DecompLineInput(str_Dist, " ")

    ' Calcul des variables à valeurs mathématiques
    CalculExpression()

    ' N_File stays 0 when the text has no tokens.
    N_File = 0
    For i = 1 To xi

        If i = 1 Then
            ' ------------------
            ' La première valeur
            ' ------------------
            Select Case ValType
                ' ValType chooses how a token becomes a number. "DIS" and "DIM" use their
                ' converters, and any other value uses the plain numeric value.
                Case "DIS" : x(1) = Get_DIS(xac(1), False)
                Case "DIM" : x(1) = Get_DIM(xac(1), False, False)
                Case Else : x(1) = xad(1)
            End Select
            ' deplacement is the running sum, so each later step is relative to the previous line.
            deplacement = x(1)
            N_File = 1
        Else
            ' -------------------
            ' D'autres répétitions
            ' -------------------

            pos = InStr(xac(i), "*")
            nfois = 1
            ' For "n*d", n is taken before the star and d after it. A missing or non-positive n is
            ' treated as 1.
            If pos > 0 Then
                nfois = Val(Left(xac(i), pos - 1))
                sam = Mid(xac(i), pos + 1)
            Else
                sam = xac(i)
            End If

            Select Case ValType
                Case "DIS" : D = Get_DIS(sam, False)
                Case "DIM" : D = Get_DIM(sam, False, False)
                Case Else : D = Val(sam)
            End Select

            If nfois <= 0 Then nfois = 1
            For n = 1 To nfois
                deplacement = deplacement + D
                ' Filling stops silently at MAXFILE lines, and the rest of the text is ignored.
                If N_File = MAXFILE Then Exit Sub ' voir avertissement
                N_File = N_File + 1
                x(N_File) = deplacement
            Next n
        End If
    Next i
End Sub

''' <summary>
''' Writes the GRID.MISC block. GRID_ReadBlock_MISC must read the same line layout.
''' </summary>
Public Sub GRID_WriteBlocks(ByRef nufic As Short)
    ' // Bloc ...
    ' //---------
    DecBlocUTI(nufic, "GRID.MISC", 1, 2, 0, 0)
    WriteLine(nufic, 1, XGRID_Mode, YGRID_Mode)
End Sub

Public Sub GRID_ReadBlock_MISC(ByVal nblin As Short)
    Dim i As Short
    For i = 1 To nblin
        UTILectLig()
        Select Case i
            Case 1
                XGRID_Mode = CShort(xai(1))
                YGRID_Mode = CShort(xai(2))
        End Select
    Next i
End Sub

''' <summary>
''' Writes one GRILLE_X or GRILLE_Y block, with one line per grid line holding the label, the
''' position and the secondary flag. Nothing is written when there are no lines.
''' </summary>
Public Sub WriteBlocFiles(ByRef nufic As Short, ByRef sens As String, ByRef Nfile As Short, ByRef xy() As Single, ByRef rep() As String, ByRef File_secondaire() As Boolean)
    Dim i As Short
    ' -----------------------
    ' --- SAUVE TRAME1 ----
    ' -----------------------
    If Nfile > 0 Then
        DecBlocUTI(nufic, "GRILLE_" & sens, Nfile, 2, 1, 0)
        For i = 1 To Nfile
            ' Quotes in labels are swapped for Chr(250) before writing. The flag is negated, so
            ' True (-1) is stored as 1.
            WriteLine(nufic, i, ReplaceRepFile_toSAVE(rep(i)), xy(i), -File_secondaire(i))
        Next i
    End If
End Sub

''' <summary>
''' X is written before Y. Each block carries its own line count, so the reader can size the table
''' from it.
''' </summary>
Public Sub WriteBlocTrame(ByRef nufic As Short)
    WriteBlocFiles(nufic, "X", N_File_X, X_File, Rep_File_X, FilX_secondaire)
    WriteBlocFiles(nufic, "Y", N_File_Y, Y_File, Rep_File_Y, FilY_secondaire)
End Sub

''' <summary>
''' The line count comes from the block header, and the tables are then filled from that many lines.
''' </summary>
Public Sub LireBlocFileX(ByRef nblin As Short)
    N_File_X = nblin

    Call LireBlocFile(N_File_X, X_File, Rep_File_X, FilX_secondaire)
End Sub

Public Sub LireBlocFileY(ByRef nblin As Short)
    N_File_Y = nblin
    Call LireBlocFile(N_File_Y, Y_File, Rep_File_Y, FilY_secondaire)
End Sub

''' <summary>
''' Reads N_File lines in the order WriteBlocFiles writes them: the label in xac(1), the position in
''' xad(1) and the flag in xai(2).
''' </summary>
Public Sub LireBlocFile(ByRef N_File As Short, ByRef file() As Single, ByRef Rep_File() As String, ByRef File_secondaire() As Boolean)
    Dim i As Short
    ' Lecture des trames écrans
    For i = 1 To N_File
        Call UTILectLig()
        ' Restores the quotes that ReplaceRepFile_toSAVE replaced.
        Rep_File(i) = ReplaceRepFile_fromLOAD(xac(1))
        file(i) = CSng(xad(1))
        File_secondaire(i) = xai(2)
    Next i
End Sub

''' <summary>
''' Any quote becomes Chr(250). ReplaceRepFile_fromLOAD reverses this, so a label that already
''' contains Chr(250) comes back with a quote instead.
''' </summary>
Public Function ReplaceRepFile_toSAVE(ByRef rep As String) As String
    ReplaceRepFile_toSAVE = Replace(rep, """", Chr(250), 1, -1, CompareMethod.Binary)
End Function

Public Function ReplaceRepFile_fromLOAD(ByRef rep As String) As String
    ' Remplacement de Chr(250) par les guillemets d'origine
    ReplaceRepFile_fromLOAD = Replace(rep, Chr(250), """", 1, -1, CompareMethod.Binary)
End Function

''' <summary>
''' Builds a space-separated text of the first position followed by each step, all scaled by 1000.
''' For example, positions 0.5 and 2 give "500 1500".
''' </summary>
Public Function Files2str(ByRef N_File As Short, ByRef file() As Single) As String
    Dim sansplan As String
    Dim i As Short
    ' file(1) is read even when N_File is 0.
    sansplan = file(1) * 1000
    For i = 2 To N_File
        sansplan = sansplan & " " & (file(i) - file(i - 1)) * 1000
    Next
    Files2str = sansplan
End Function

''' <summary>
''' Lists every absolute position scaled by 1000, each with a leading space. For example, 0.5 and 2
''' give " 500 2000".
''' </summary>
Function Files2listeZ(ByRef N_File As Short, ByRef file() As Single) As String
    Dim sansplan As String
    Dim i As Short
    sansplan = ""
    For i = 1 To N_File
        sansplan = sansplan & " " & file(i) * 1000
    Next
    Files2listeZ = sansplan
End Function

''' <summary>
''' Joins the displayed label of each line, with formulas expanded by FileText. Each label is
''' preceded by a space.
''' </summary>
Function RepFiles2str(ByRef N_File As Short, ByRef file() As Single, ByRef Rep_File() As String) As String
    Dim i As Short
    Dim sam As String

    sam = ""
    For i = 1 To N_File
        sam = sam & " " & FileText(i, file, Rep_File(i))
    Next i
    RepFiles2str = sam
End Function

''' <summary>
''' Gives the text shown for line i. A formula is evaluated from the positions (case-insensitively),
''' an empty label becomes ".", and anything else is returned unchanged.
''' </summary>
Public Function FileText(ByVal i As Short, ByVal FilesPos() As Single, ByVal FileTextIni As String) As String
    '------------------------------------------------------------------------------
    ' Retourne les repères pré-définis
    '------------------------------------------------------------------------------
    Select Case UCase(FileTextIni)
        Case "=X", "=Y", "=Z"
            FileText = valDIS(FilesPos(i), False)
        Case "=D"
            ' "=D" is the distance from the previous line. The first line has no predecessor and
            ' gets "0".
            If i > 1 Then
                FileText = valDIS(FilesPos(i) - FilesPos(i - 1), False)
            Else
                FileText = "0"
            End If
        ' "=N" is the line's index. For example, the third line shows 3.
        Case "=N"
            FileText = i
        Case ""
            FileText = "."
        Case Else
            FileText = FileTextIni
    End Select
End Function
''' <summary>
''' Repeatedly asks for a new label followed by line selectors. The selectors are wildcard patterns
''' matched against the current labels, or ranges decoded by decomelt. The new label is then applied
''' to every selected line, optionally combined with the line's current displayed text.
''' </summary>
Public Sub FilesRename(ByVal nufileINI As Short, ByVal nbfile As Short, ByRef FilesText() As String, ByVal [type] As String, ByVal FilesPos() As Single)
    '-----------------------------------------------------------------------
    ' Modification de radicaux de trames ou d'échelles (légende ou indic)
    '-----------------------------------------------------------------------
    ' "*texte"  Allo*   suffixe "Allo"
    ' "texte*"  *Allo   préfixe "Allo"
    '   "*"     *       Valeur par défaut  "A"
    '------------------------------------------------------
    Dim ASup1 As Boolean
    Dim itext As Short
    Dim nufile1 As Short
    Dim nufile2 As Short
    Dim istep As Short
    Dim nufile As Short
    Dim rep As String
    Dim newrep As String
    Dim Tempo As String
    Dim FlagModif As Boolean
    Dim Flag_prt() As Boolean
    Dim signe As Short

    ' With nufileINI > 0, the loop runs once and offers that line's label as the default. With 0,
    ' it repeats until the input is empty or cancelled.
    nufile = nufileINI
    Do

        nucmd = -1073

        inisaisie()
        xaX = 1000
        xty = 0


        ' On donne toujours le repère par défaut
        If nufile > 0 Then
            rep = FilesText(nufile)
            If rep = "" Then rep = "."
            ' The default input is the current label (or ".") followed by the line number, so
            ' accepting it selects that line.
            defaut = rep & " " & nufile

        End If

        Call saisieDon(False)
        ' An empty or cancelled input leaves every label unchanged.
        If xi < 1 Then Exit Sub ' Erreur ou on arrete avec ESC
        rep = xac(1) ' nouveau rep

        ' The option sys(20) = 1 chooses between a full recalculation and a simple redraw after a
        ' change.
        ASup1 = (sys(20) = 1)
        FlagModif = False

        ' Selection flags are rebuilt on every pass, so earlier selections do not carry over.
        ReDim Flag_prt(MAXFILE)
        Call Mat_raz(Flag_prt, False, -1, -1)

        ' Les fichiers concernés par les répétitions
        ' ----------------------------------------------
        For itext = 2 To xi
            ' -- on supprime les textes
            If InStr(xac(itext), "*") Or InStr(xac(itext), "?") Or InStr(xac(itext), "#") Then
                ' *     tous
                ' ?     Un seul caractère non vide
                ' #     Un seul caractère vide ou non
                For nufile = 1 To nbfile
                    If CompJoker(xac(itext), FilesText(nufile)) Then Flag_prt(nufile) = True
                Next
            Else
                ' ----- On traite les répétitions

                decomelt(xac(itext), nufile1, nufile2, istep)
                For nufile = nufile1 To nufile2 Step istep ' /!\ istep peut être négatif
                    ' Range bounds outside 1..nbfile are skipped, so a range may be larger than
                    ' the table.
                    If 0 < nufile And nufile <= nbfile Then Flag_prt(nufile) = True
                Next
            End If
        Next itext

        ' Position des * de recopie ( avant ; après )
        If wStrLeft(rep, "*") Then
            ' A star on the left puts the line's current text in front of the typed text. A star
            ' on the right puts it after.
            signe = 1
        ElseIf wStrRight(rep, "*") Then
            signe = -1
        Else
            signe = 0
        End If

        '------------------------------------------------------Affectation----
        For nufile = 1 To nbfile
            If Flag_prt(nufile) Then
                Tempo = FileText(nufile, FilesPos, FilesText(nufile))

                Select Case signe
                    Case 1 : newrep = Tempo & rep
                    Case -1 : newrep = rep & Tempo
                    Case Else : newrep = rep
                End Select

                ' Only real changes count. An unchanged label triggers neither the save nor the
                ' redraw.
                If newrep <> FilesText(nufile) Then

                    ' The autosave, and MLlectu when sys(20) = 1, run once per pass, before the
                    ' first label is changed.
                    If FlagModif = False Then
                        If ASup1 Then MLlectu()
                        '----poursauv
                        autosav("#-456#\#-863#\" & [type] & xac(1), "", "", "")
                        FlagModif = True
                    End If

                    FilesText(nufile) = newrep
                End If
            End If
        Next


        ' -- resaisie ou redessin
        If FlagModif Then
            ' After changes, sys(20) = 1 leads to calculML. Otherwise only redess is called.
            If ASup1 Then
                calculML(False, True, False)
            Else
                ' -- on n'a pas d'objet à supprimer, il suffit de redessiner
                redess()
            End If
        End If
        ' Later passes start with no default line.
        nufile = 0
    Loop While nufileINI = 0

End Sub

End Module
