''' <summary>
''' Reads and edits block-structured data files: two header lines, then blocks that each start with
''' a record of name, block number, line count and string and numeric column counts, followed by
''' that many data lines (line number, strings, numbers). Every reader opens the file on the shared
''' handle nuficUTI, closing any file still open there first. Each reader then walks the block
''' records, skipping the lines of blocks it does not want. The module-level ncola and ncoln are
''' filled from each block record and then used by UTILectLig2 to size each data line. UTIRechVal
''' parses a text expression, locates a block with UTIRechbloc and returns one value, logging the
''' lookup to nuHIS.
''' </summary>
Module UTI
    'BIBLIOTHEQUE MISS AVEC DES PROCEDURES & FONCTIONS   
    'DE GESTION DE FICHIER DE DATA MISS
    'NOTAMMENT LES FICHIERS .UTI,'.DBA

    ' Called from DECLARatio.cls = DeclareClass
    Public Sub UTICodes_Write(ByRef nu As Short)
        Call DecBlocUTI(nu, "CODES.LIST", 2, 2)
        WriteLine(nu, 1, SteelCode, FTengineEC3_Common.EC3_NA)
        WriteLine(nu, 2, ClimaticCode, EC1_NA)
    End Sub

    ' Called from DECLARatio.cls = DeclareClass
    Public Sub UTICodes_Read(ByVal SubBlockName As String, ByVal nblin As Short)
        ' Read CODE BLOCK in .UTI file
        ' SubBlockNane: Subblock name
        Dim j As Short
        Select Case SubBlockName
            Case "LIST"
                ' Determine les differents codes utilisateurs utilises
                For j = 1 To nblin
                    ' UTILectLig leaves each line's values in xai, so line j decides which pair of
                    ' globals xai(1) and xai(2) go to; lines beyond 2 are read and ignored.
                    Call UTILectLig()
                    Select Case j
                        Case 1
                            SteelCode = CShort(xai(1))
                            FTengineEC3_Common.EC3_NA = xai(2)
                        Case 2
                            ClimaticCode = CShort(xai(1))
                            EC1_NA = CShort(xai(2))
                    End Select
                Next j
        End Select
    End Sub

    ''' <summary>
    ''' Copies the file to a temporary file, leaving out each block whose name matches blk through
    ''' CompJoker and, when nublk is nonzero, whose number equals nublk; a nublk of 0 removes every
    ''' matching block.
    ''' </summary>
    Public Sub delBlocUTI(ByRef f As String, ByRef blk As String, Optional ByRef nublk As Short = 0)
        'Destroy BLOCK from UTI FILE
        '------------------------
        'Input Parameters
        'F Fichier UTI
        'bk nom du block
        'noblk no du block (optionnel)
        '-----------------------

        ' fichier temporaire $$$ 
        Dim ns As Short, nf As Short, tmp As String, lig As String, s As Boolean
        Dim i As Short, nulin As Short, ncola As Short, ncoln As Short, nlin As Short
        Dim bk As String = ""
        If f = "" Then
            Exit Sub
        End If
        s = False
        ' The last three characters are replaced on the assumption of a three-letter extension,
        ' e.g. "A.UTI" gives "A.$$$".
        tmp = Left(f, Len(f) - 3) + "$$$"
        ns = FreeFile()
        Call FileOpen(ns, f, OpenMode.Input, OpenAccess.Default)
        nf = FreeFile()
        Call FileOpen(nf, tmp, OpenMode.Output, OpenAccess.Default)
        ' The two header lines are copied verbatim before the block loop, which expects a block
        ' record next.
        lig = LineInput(ns)
        Call PrintLine(nf, lig)
        lig = LineInput(ns)
        Call PrintLine(nf, lig)
        While Not EOF(ns)
            Input(ns, bk)
            Input(ns, nulin)
            Input(ns, nlin)
            Input(ns, ncola)
            Input(ns, ncoln)
            ' A kept block has its record rewritten with WriteLine and its nlin lines copied; a
            ' dropped block still has its lines read so the stream stays on the next block record.
            If Not (CompJoker(blk, bk) And (nublk = 0 Or nulin = nublk)) Then
                WriteLine(nf, bk, nulin, nlin, ncola, ncoln)
                For i = 1 To nlin
                    lig = LineInput(ns)
                    Call PrintLine(nf, lig)
                Next
            Else
                For i = 1 To nlin
                    lig = LineInput(ns)
                Next
                s = True
            End If
        End While
        Call FileClose(ns, nf, 27)
        ' The original is replaced only when at least one block was dropped.
        If s Then
            Kill(f)
            Rename(tmp, f)
        End If
    End Sub

    ''' <summary>
    ''' Fills the optional counts from the "DIM" block's contents: each line's first string is a key
    ''' and its first number the count. Counts whose key is absent keep the caller's value, and
    ''' DataFileName is only cleared.
    ''' </summary>
    Public Sub MLFX_LireDim(ByRef nomfic As String, Optional ByRef Titre As String = "", Optional ByRef nnoe As Short = 0, Optional ByRef nbar As Short = 0, Optional ByRef ncha As Short = 0, Optional ByRef ncom As Short = 0, Optional ByRef nvol As Short = 0, Optional ByRef npha As Short = 0, Optional ByRef DataFileName As String = "")

        Dim bk As String = "", nlin As Short, nulin1 As Short, ch0 As String
        Dim i As Short
        Dim ustr(10) As String, unum(10) As Single

        DataFileName = ""

        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, nomfic, OpenMode.Input, OpenAccess.Default)
        ch0 = LineInput(nuficUTI)
        Titre = LineInput(nuficUTI)

        Do While Not EOF(nuficUTI)
            Input(nuficUTI, bk)
            Input(nuficUTI, nulin1)
            Input(nuficUTI, nlin)
            Input(nuficUTI, ncola)
            Input(nuficUTI, ncoln)
            Select Case bk
                Case "DIM"
                    For i = 1 To nlin
                        UTILectLig2(ustr, unum)
                        ' "CHA"/"CAS" both give ncha and "CMB"/"CBU" both give ncom; unknown keys
                        ' are ignored.
                        Select Case ustr(1)
                            Case "NOE"
                                nnoe = CShort(unum(1))
                            Case "BAR"
                                nbar = CShort(unum(1))
                            Case "CHA", "CAS"
                                ncha = CShort(unum(1))
                            Case "CMB", "CBU"
                                ncom = CShort(unum(1))
                            Case "VOL"
                                nvol = CShort(unum(1))
                            Case "PHA"
                                npha = CShort(unum(1))
                        End Select
                    Next i
                    ' Reading stops after the first DIM block, so later blocks are never examined.
                    Exit Do
                Case Else
                    For i = 1 To nlin
                        ' A line count larger than the rest of the file ends the scan instead of
                        ' reading past EOF.
                        If EOF(nuficUTI) Then Exit Do
                        ch0 = LineInput(nuficUTI)
                    Next i
            End Select
        Loop
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    ''' <summary>
    ''' Unlike MLFX_LireDim, takes each count from the line count in a block's record, not from the
    ''' block's data; the last block of a given name wins.
    ''' </summary>
    Public Sub UTILectDim(ByRef nomfic As String, Optional ByRef Titre As String = "", Optional ByRef spatial As Boolean = False, Optional ByRef nnoe As Short = 0, Optional ByRef nbar As Short = 0, Optional ByRef ncha As Short = 0, Optional ByRef ncom As Short = 0, Optional ByRef nef As Short = 0, Optional ByRef Napp As Short = 0, Optional ByRef rslt As Short = 0, Optional ByRef nrea As Short = 0, Optional ByRef DataFileName As String = "")

        Dim bk As String = "", nlin As Short, nulin1 As Short, ch0 As String
        Dim i As Short, lire As Boolean
        Dim ustr(10) As String, unum(10) As Single

        DataFileName = ""

        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, nomfic, OpenMode.Input, OpenAccess.Default)
        ch0 = LineInput(nuficUTI)
        Titre = LineInput(nuficUTI)
        rslt = 0
        nrea = 0
        Do While Not EOF(nuficUTI)
            Input(nuficUTI, bk)
            Input(nuficUTI, nulin1)
            Input(nuficUTI, nlin)
            Input(nuficUTI, ncola)
            Input(nuficUTI, ncoln)
            lire = True
            Select Case bk

                Case "DATA_FILE_NAME"
                    For i = 1 To nlin
                        Call UTILectLig2(ustr, unum)
                        ' Only the first line's first string is kept, with "*" turned back into
                        ' spaces.
                        If (i = 1) Then DataFileName = Replace(ustr(1), "*", " ")
                    Next
                    ' UTILectLig2 already consumed this block's lines, so the skip loop below must
                    ' not run for it.
                    lire = False

                Case "DIM"
                    ' The DIM block's number marks the dimension: 3 sets spatial, any other value
                    ' clears it.
                    spatial = (nulin1 = 3)
                Case "NOE"
                    nnoe = nlin
                Case "BAR"
                    nbar = nlin
                Case "CHA"
                    ' The CHA line count is passed through Math2d.mini with 80; 80 is also the
                    ' highest block number UTILectEff stores.
                    ncha = CShort(Math2d.mini(nlin, 80))
                Case "COM"
                    ncom = nlin
                Case "NEF"
                    nef = nlin
                Case "REA"
                    ' rslt is a bit set of the result blocks present: REA adds 1, DEP 2, EFF 4, so
                    ' a file with REA and EFF blocks gives 5.
                    rslt = rslt Or 1
                    nrea = nlin
                Case "APP"
                    Napp = nlin
                Case "DEP"
                    rslt = rslt Or 2
                Case "EFF"
                    rslt = rslt Or 4
            End Select
            If lire Then
                For i = 1 To nlin
                    If EOF(nuficUTI) Then Exit Do
                    ch0 = LineInput(nuficUTI)
                Next i
            End If
        Loop
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    ''' <summary>
    ''' Collects, for bar nubar, six values from every EFF block into eff, one row per block number.
    ''' </summary>
    Public Sub UTILectEff(ByRef nomfic As String, ByRef nubar As Short, ByRef ext As Short, ByRef eff As Double(,))

        Dim bk As String = "", nulin1 As Short, i As Short, j As Short, nlin As Short, ch0 As String

        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, nomfic, OpenMode.Input, OpenAccess.Default)
        ch0 = LineInput(nuficUTI)
        ch0 = LineInput(nuficUTI)
        Do While Not EOF(nuficUTI)
            Input(nuficUTI, bk)
            Input(nuficUTI, nulin1)
            Input(nuficUTI, nlin)
            Input(nuficUTI, ncola)
            Input(nuficUTI, ncoln)
            If bk = "EFF" Then
                For i = 1 To nlin
                    UTILectLig()
                    ' nulin is set by UTILectLig to the line's number; only the line for nubar is
                    ' taken, and blocks numbered above 80 are ignored.
                    If nulin = nubar AndAlso nulin1 <= 80 Then
                        For j = 1 To 6
                            ' ext selects which group of six numbers is copied: ext = 0 takes
                            ' xad(1..6), ext = 1 takes xad(7..12).
                            eff(nulin1, j) = xad(ext * 6 + j)
                        Next j
                    End If
                Next i
            Else
                For i = 1 To nlin
                    ch0 = LineInput(nuficUTI)
                Next i
            End If
        Loop
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    ''' <summary>
    ''' Collects, for node Noe, six values from every REA block into eff, row nulin1, each passed
    ''' through Math2d.N2t.
    ''' </summary>
    Public Sub UTILectRea(ByRef nomfic As String, ByRef Noe As Short, ByRef eff As Double(,))

        Dim bk As String = "", nulin1 As Short, i As Short, j As Short, nlin As Short, ch0 As String

        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, nomfic, OpenMode.Input, OpenAccess.Default)
        ch0 = LineInput(nuficUTI)
        ch0 = LineInput(nuficUTI)
        Do While Not EOF(nuficUTI)
            Input(nuficUTI, bk)
            Input(nuficUTI, nulin1)
            Input(nuficUTI, nlin)
            Input(nuficUTI, ncola)
            Input(nuficUTI, ncoln)
            If bk = "REA" Then
                For i = 1 To nlin
                    UTILectLig()
                    ' A positive Noe matches a line's number; a negative Noe matches by position
                    ' in the block, e.g. Noe = -3 takes the third line.
                    If nulin = Noe Or -Noe = i Then
                        For j = 1 To 6
                            eff(nulin1, j) = Math2d.N2t(xad(j))
                        Next j
                    End If
                Next i
            Else
                For i = 1 To nlin
                    ch0 = LineInput(nuficUTI)
                Next i
            End If
        Loop
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    ''' <summary>
    ''' Expects nuficUTI freshly opened at the start of the file, since it skips the two header
    ''' lines itself.
    ''' </summary>
    Public Sub UTIRechbloc(ByRef nblk As String, ByRef nublk As Short, ByRef trouve As Short, ByRef nlin As Short, ByRef ncola As Short, ByRef ncoln As Short)
        'cherche bloc nblk
        'trouve=0 si bloc inconnu (le fichier est positione APRES le bloc):
        '         >0 (numero du bloc trouve nulin1=nublk) (file POSITIONE AVANT le bloc)
        'nlin = 0 si bloc inconnu
        'ncola,ncoln=nombre de col du bloc si trouve

        Dim ch0 As String = "", i As Short, bk As String = ""

        trouve = 0
        Dim nulin1 As Short
        ch0 = LineInput(nuficUTI) 'saute la 1ere ligne (en tete)
        ch0 = LineInput(nuficUTI) 'saute la 1ere ligne (en tete) 2eme ligne)
        Do While Not EOF(nuficUTI)
            Input(nuficUTI, bk)
            Input(nuficUTI, nulin1)
            Input(nuficUTI, nlin)
            Input(nuficUTI, ncola)
            Input(nuficUTI, ncoln)
            ' The first block matching in name (and number, when nublk is nonzero) wins; a
            ' matching block numbered 0 also returns trouve = 0, so callers see it as not found.
            If bk = nblk And (nublk = 0 Or nublk = nulin1) Then
                trouve = nulin1
                Exit Sub
            End If
            For i = 1 To nlin
                ch0 = LineInput(nuficUTI)
            Next i
        Loop
        nlin = 0
    End Sub

    ''' <summary>
    ''' Returns in nucas the position of the first line of the first CHA block whose first string
    ''' equals nomcas, or 0 when no line matches.
    ''' </summary>
    Public Sub UTIRechNomCas(ByRef nomfic As String, ByRef nomcas As String, ByRef nucas As Short)
        Dim trouve As Short, i As Short, j As Short, ncola As Short, ncoln As Short, nlin As Short
        Dim tmp As String = ""
        Dim xn As Double

        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, nomfic, OpenMode.Input, OpenAccess.Default)

        Call UTIRechbloc("CHA", 0, trouve, nlin, ncola, ncoln)
        nucas = 0
        If trouve Then
            For i = 1 To nlin
                Input(nuficUTI, nulin)
                For j = 1 To ncola
                    Input(nuficUTI, tmp)
                    ' Only the first string column is compared; the other columns and the numbers
                    ' are read just to keep the stream aligned with the next line.
                    If j = 1 And tmp = nomcas Then
                        ' nucas is the line's position in the block, not the line number stored on
                        ' it.
                        nucas = i 'labtel de cas
                        Call FileClose(nuficUTI)
                        nuficUTI = 0
                        Exit Sub
                    End If
                Next j
                For j = 1 To ncoln
                    Input(nuficUTI, xn)
                Next j
            Next i
        End If
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    Public Sub UTIRechVal(ByRef ex As String, ByRef va As Single)
        ' Returns Ex value in va (Operational system, Normal conditions only)
        'soit e l'expression de recherche sous la forme :
        'blk_n0(_nliGNE)_CHA      ou bien  blk_n0(_nliGNE)_nom de cas
        'elle est recherche dans le bloc blk n0 si presence de 
        'nom de cas, le n0 du cas ainsi identifie est imitialise nucas
        'si le nom du cas est omis on conserve le "nom" de cas precedent

        '    BLOCKNAME_n (_Nligne)_EX (cha)
        '    Find LINE Nligne(n)
        '    Read Line and concentrate columns values in an array

        Static sblk As String, snublk As Short, blkname As String
        Dim i As Short, j As Short, k As Short, nucha As Short, trouve As Short, nlin As Short, ncola As Short, ncoln As Short
        Static snc As Short
        Dim fact As Single, xn As Single, nu0 As Short, suf As String, nomcha As String, posi As String
        Dim blk As String = "", car As String = ""

        '"Block-name(n)_Type(sub_block name)(_Nligne)_Column"
        '
        '-------------------------------Parsing Expression ------------------------
        'Super-block name and N° (1 digit), default value = "*_blocName_*" previous block name
        '_SubBlock name: Supblock name and number. Default value = " *_blocName(U)_* ".
        'NL value : Line number or CAS group name. Default value = "*_blocName(U)_nbline_*" previous
        ' Si value.
        ex = UCase(ex)
        Dim pos As Short = InStr(ex, "_")
        ' blkname is Static, so an expression starting with "_" reuses the file name from the
        ' previous call; only the first call can end here on an empty name.
        If pos > 1 Then blkname = Left(ex, pos - 1)
        If blkname = "" Then Exit Sub
        ' BlockName = Abv BLOCKName ("R"=ReacTION,"E"=EFFort, "D"=DEPLacements, "P"=PHAse, "V"=VOLume)
        If InStr(blkname, ".") = 0 Then blk = blkname & ".UTI" Else blk = blkname
        ' A name with a drive colon or backslash is used as a path; otherwise disc is put in
        ' front.
        If InStr(blkname, ":") = 0 And InStr(blkname, "\") = 0 Then
            blk = disc & blk
        End If

        Dim pos2 As Short = InStr(pos + 1, ex, "_")
        If pos2 > 0 Then suf = Mid(ex, pos + 1, pos2 - pos - 1) Else suf = Mid(ex, pos + 1)
        ' An empty suffix field reuses the previous suffix, kept in sblk.
        If suf = "" Then
            suf = sblk
        Else
            sblk = suf
        End If
        pos = pos2 'Now position to  SubBlockName
        If pos > 0 Then pos2 = InStr(pos + 1, ex, "_")
        ' Val reads a leading number, so "5_2" gives 5 and "-3" gives -3; 0 or an absent field
        ' falls back to the previous line number in snublk.
        If pos > 0 Then nu0 = Val(Mid(ex, pos + 1))
        If nu0 = 0 Then nu0 = snublk Else snublk = nu0
        If pos2 > 0 Then
            nomcha = Mid(ex, pos2 + 1)
            car = Left(nomcha, 1)
            If car = "" Then GoTo suite
            ' A case starting with a digit is a case number; otherwise it is looked up by name in
            ' the CHA block of the same file.
            If car >= "0" AndAlso car <= "9" Then
                nucha = CShort(Val(nomcha))
            Else
                UTIRechNomCas(blk, nomcha, nucha)
            End If
        End If
suite:
        ' CShort(True) is -1, so a nonnegative nu0 starts at character 2 and drops the space Str
        ' puts in front, e.g. 5 gives "5", while -3 keeps its minus sign.
        Call Print(nuHIS, "'" & blkname & "_" & suf & "_" & Mid(Str(nu0), 1 - CShort(nu0 >= 0)))
        '-------------------------------Parsing  Expression ------------------------

        fact = 1
        posi = "REA"
        ' j is the numeric column to read and posi the block name; the reaction suffixes RX to MZ
        ' divide the stored value by 9810, all others use fact = 1. X, Y and Z keep any parsed
        ' case, so an omitted case matches any NOE block.
        Select Case suf
            Case "RX"
                j = 1
                fact = 9810
            Case "RY"
                j = 2
                fact = 9810
            Case "RZ"
                j = 3
                fact = 9810
            Case "MX"
                j = 4
                fact = 9810
            Case "MY"
                j = 5
                fact = 9810
            Case "MZ"
                j = 6
                fact = 9810
            Case "X"
                j = 1
                posi = "NOE"
            Case "Y"
                j = 2
                posi = "NOE"
            Case "Z"
                j = 3
                posi = "NOE"
            Case "DX"
                j = 1
                posi = "DEP"
            Case "DY"
                j = 2
                posi = "DEP"
            Case "DZ"
                j = 3
                posi = "DEP"
            Case "CX"
                j = 4
                posi = "DEP"
            Case "CY"
                j = 5
                posi = "DEP"
            Case "CZ"
                j = 6
                posi = "DEP"
            Case Else
                ' Any other suffix is a block name plus a column, e.g. "EFF2" gives block EFF and
                ' column 2. For REA, DEP and EFF an explicit case is kept and an omitted one takes
                ' the case from the previous call (snc); for other blocks nucha is reset.
                posi = Left(suf, 3)
                j = CShort(Val(Mid(suf, 4)))
                If posi <> "REA" And posi <> "DEP" And posi <> "EFF" Then nucha = 0
        End Select
        If posi = "REA" Or posi = "DEP" Or posi = "EFF" Then
            ' Only REA, DEP and EFF carry a case: an omitted one takes the last case used, kept in
            ' snc.
            If nucha = 0 Then nucha = snc Else snc = nucha
            Call Print(nuHIS, "_" & Mid(Str(nucha), 2)) 'remplace 2 par _2
        End If

        'recherche 1
        'le bloc ne se trouve pas a sa place (en position 1 ou 2) --> on le recherche
        If nuficUTI > 0 Then Call FileClose(nuficUTI)
        nuficUTI = FreeFile()
        Call FileOpen(nuficUTI, blk, OpenMode.Input, OpenAccess.Default)

        ' The block number searched is the case number, so a case of 0 takes the first block of
        ' that name.
        Call UTIRechbloc(posi, nucha, trouve, nlin, ncola, ncoln)
        If trouve = 0 Then
            'erreur 
            Call PrintLine(nuHIS, " erreur bloc " & posi & " inconnu")
            Call FileClose(nuficUTI)
            nuficUTI = 0
            Exit Sub
        End If
        For i = 1 To nlin
            Input(nuficUTI, nulin)
            For k = 1 To ncola
                Input(nuficUTI, car)
            Next k
            For k = 1 To ncoln
                Input(nuficUTI, xn)
                ' On success the file is left open; the next reader in this module closes it when
                ' it reuses nuficUTI.
                If (nulin = nu0 Or -nu0 = i) And k = j Then va = xn / fact : Call PrintLine(nuHIS, "=" & va) : Exit Sub
            Next k
        Next i
        ' When no line or column matches, va keeps its previous value and only the log line is
        ' ended.
        Call PrintLine(nuHIS, "")
        Call FileClose(nuficUTI)
        nuficUTI = 0
    End Sub

    ''' <summary>
    ''' Reads one data line of the current block, using the module-level ncola and ncoln set by the
    ''' last block record read, so it must follow that record.
    ''' </summary>
    Public Sub UTILectLig2(ByRef Ustr() As String, ByRef Unum() As Single, Optional ByRef nulin As Short = 0)
        ' Must used open UTI file
        Dim i As Short, ch0 As String = ""
        Dim nma As Short, nmn As Short
        Dim xn As Single
        ' When the caller omits nulin, the line number is still read, which keeps the columns
        ' aligned.
        If Not (EOF(nuficUTI)) Then Input(nuficUTI, nulin)
        nma = UBound(Ustr)
        ' Arrays are cleared from index 1, so fields missing at end of file come back as "" and 0.
        For i = 1 To nma
            Ustr(i) = ""
        Next i
        nmn = UBound(Unum)
        For i = 1 To nmn
            Unum(i) = 0.0
        Next i
        ' Strings beyond Ustr's upper bound are read and dropped so the next line still starts at
        ' its line number.
        For i = 1 To ncola
            If Not (EOF(nuficUTI)) Then
                Input(nuficUTI, ch0)
                If i <= nma Then Ustr(i) = ch0
            End If
        Next i
        ' suppose  that  Unum necessaries for traitement are declared before those past
        For i = 1 To ncoln
            If Not (EOF(nuficUTI)) Then
                Input(nuficUTI, ch0)
                ' Values written as "#TRUE#" or "#FALSE#" become -1 and 0, the numeric values of
                ' True and False; anything else goes through Val, so a non-numeric field gives 0.
                Select Case UCase(ch0)
                    Case "#FALSE#"
                        xn = 0.0
                    Case "#TRUE#"
                        xn = -1
                    Case Else
                        xn = Val(ch0)
                End Select
                If i <= nmn Then Unum(i) = xn
            End If
        Next i
    End Sub

End Module
