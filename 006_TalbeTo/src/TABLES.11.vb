' Handles the column table behind a list view and the condition filters applied to the objects it
' lists. Header clicks rearrange, edit, delete or flag entries in TabTab according to
' Table_ModeClicHeader, and Tab_IniAff and Aff_TabXXX then redisplay the list. FormatProp turns a
' raw value into cell text from the column's data type and format string, and TabAffFtr may blank
' that text with a per-column condition. Filter conditions live in FTR_Conditions, grouped by
' block number. Filtre_Charger and Filtre_Sauver read and write them as keyword lines, FTR_AffObj
' evaluates them for each object, and Init_CMdia shows the shared open and save dialogs used to
' choose the files.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Module tables

    '----- filtre  defini par condition 
    '========================================
    '- le 05 mai 97 : TabTab moved from pb_divers.xxx

    Private bm As Boolean
    ''' <summary>
    ''' bm and bn record whether the save dialog and the open dialog have been shown once; after
    ''' that, Init_CMdia no longer sets their initial directory.
    ''' </summary>
    Private bn As Boolean

    ''' <summary>
    ''' Acts on the clicked header according to Table_ModeClicHeader: sort (0, 1 or above 11), edit
    ''' properties (2), delete (3), move one place left, one place right, to second place or to last
    ''' place (4 to 7), or toggle the Som, max, Min or MaxAbs flag (8 to 11). TabTab is 1-based, so
    ''' the 0-based header index is shifted by one into lkb.
    ''' </summary>
    Public Sub Table_ListView1_ColumnClick(ByVal ColumnHeader As System.Windows.Forms.ColumnHeader, ByRef lvw As System.Windows.Forms.ListView)

        Dim k As Short
        Dim lkb As Byte
        Dim tab_tmp As t_Column_table

        lkb = ColumnHeader.Index + 1

        Select Case Table_ModeClicHeader

            Case 0, 1, Is > 11
                tab_width(lvw)

                ' Clicking the column already used for sorting flips Table_SortOrder between 0 and
                ' 1, while a new column keeps the current order. Table_LastSortColumn stays
                ' 0-based, matching the header index.
                If Table_LastSortColumn = lkb - 1 Then
                    Table_SortOrder = 1 - Table_SortOrder
                End If
                Table_LastSortColumn = lkb - 1
                Call Aff_TabXXX()

            Case 2

                tab_width(lvw)
                ' TabXXX(1) is a one-entry exchange area with PROP_TAB. The edited copy goes back
                ' into TabTab only when ML_retour is nonzero after the dialog closes; otherwise
                ' the edit is dropped.
                NbTabXXX = 1
                TabXXX(1) = TabTab(lkb)
                TabXXX(1).selected = True
                PROP_TAB.ShowDialog()
                If ML_retour <> 0 Then
                    TabTab(lkb) = TabXXX(1)
                    Tab_IniAff(lvw)
                    Call Aff_TabXXX()
                End If

            ' The first column is never removed; it is kept with zero length and width. Any other
            ' column is removed by shifting the following entries down one slot and decreasing
            ' NbTab. Example: with NbTab 5, deleting column 3 copies 4 to 3 and 5 to 4, leaving
            ' NbTab 4.
            Case 3

                '- 11/07/97 correction problème curieux
                If lkb = 1 Then
                    With TabTab(1)
                        .length = 0
                        .Width = 0
                    End With
                Else
                    tab_width(lvw)
                    For k = lkb + 1 To NbTab
                        TabTab(k - 1) = TabTab(k)
                    Next k
                    NbTab = NbTab - 1
                End If
                Tab_IniAff(lvw)
                Call Aff_TabXXX()

            Case 4

                ' Swaps the column with its left neighbour. lkb 1 does nothing and lkb 2 only
                ' warns, since a swap there would displace the first column.
                Select Case lkb
                    Case 1
                    Case 2
                        '------ 24/01/94 -> correction for exchange between col 1 and 2
                        MsgBox("La première colonne ne peut pas être déplacée")
                    Case Else
                        tab_width(lvw)
                        tab_tmp = TabTab(lkb - 1)
                        TabTab(lkb - 1) = TabTab(lkb)
                        TabTab(lkb) = tab_tmp
                        Tab_IniAff(lvw)
                        Call Aff_TabXXX()
                End Select

            Case 5

                ' Swaps the column with its right neighbour. Case NbTab is tested first, so the
                ' last column does nothing, and when NbTab is 1 the first column is caught there
                ' without the warning.
                Select Case lkb
                    Case NbTab
                    Case 1
                        MsgBox("La première colonne ne peut pas être déplacée")
                    Case Else
                        tab_width(lvw)
                        tab_tmp = TabTab(lkb + 1)
                        TabTab(lkb + 1) = TabTab(lkb)
                        TabTab(lkb) = tab_tmp
                        Tab_IniAff(lvw)
                        Call Aff_TabXXX()
                End Select

            Case 6

                ' Moves the column to position 2, right after the fixed first column, by shifting
                ' positions 2 to lkb-1 one place right. Example: lkb 5 saves entry 5, copies 4 to
                ' 5, 3 to 4 and 2 to 3, then puts the saved entry at 2. lkb 2 is already there and
                ' does nothing.
                Select Case lkb
                    Case 2
                    Case 1
                        MsgBox("La première colonne ne peut pas être déplacée")
                    Case Else
                        tab_width(lvw)
                        tab_tmp = TabTab(lkb)
                        For k = lkb - 1 To 2 Step -1
                            TabTab(k + 1) = TabTab(k)
                        Next k
                        TabTab(2) = tab_tmp
                        Tab_IniAff(lvw)
                        Call Aff_TabXXX()
                End Select

            Case 7

                ' Moves the column to the last position by shifting the entries after it one place
                ' left. Example: with NbTab 6, lkb 3 saves entry 3, copies 4..6 down to 3..5, and
                ' puts the saved entry at 6.
                Select Case lkb
                    Case NbTab
                    Case 1
                        MsgBox("La première colonne ne peut pas être déplacée")
                    Case Else
                        tab_width(lvw)
                        tab_tmp = TabTab(lkb)
                        For k = lkb + 1 To NbTab
                            TabTab(k - 1) = TabTab(k)
                        Next k
                        TabTab(NbTab) = tab_tmp
                        Tab_IniAff(lvw)
                        Call Aff_TabXXX()
                End Select

            Case 8, 9, 10, 11

                Select Case lkb
                    Case 1
                        MsgBox("La première colonne ne peut pas donner la somme en bas de colonne")
                    Case Else
                        tab_width(lvw)

                        With TabTab(lkb)
                            ' Table_ModeClicHeader is checked again to pick which footer flag of
                            ' the clicked column to invert, so clicking twice in the same mode
                            ' turns the flag back off.
                            Select Case Table_ModeClicHeader
                                Case 8
                                    .Som = Not .Som
                                Case 9
                                    .max = Not .max
                                Case 10
                                    .Min = Not .Min
                                Case 11
                                    .MaxAbs = Not .MaxAbs
                            End Select
                        End With
                        Tab_IniAff(lvw)
                        Call Aff_TabXXX()
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Applies the column's display filter to already formatted text t. When Aff_Filtrer is set and
    ''' Comparaison rejects the value, t is emptied. Comparaison receives both the text and a number
    ''' read from a copy of it.
    ''' </summary>
    Public Sub TabAffFtr(ByRef tb As t_Column_table, ByRef t As String)
        'Application of FILTER  after formating of the string 't'

        Dim ts As String
        Dim F As Single

        If tb.Aff_Filtrer Then
            ts = t
            ' wStrLeft is given the '1/' prefix that FormatProp puts before reciprocal formats,
            ' before Val reads the number; t itself is left untouched for the text side of the
            ' comparison.
            wStrLeft(ts, "1/")
            F = CSng(Val(ts))
            If Not Comparaison(t, F, tb.datatype, tb.Aff_condition, tb.Aff_comparateur) Then
                t = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds cell text t from value v for column tb, according to tb.datatype and the format
    ''' string tb.Forma. v is ByRef, so the caller's value also stays multiplied by coef when
    ''' scaling applies. Whatever the branch, an empty result comes back as a single space.
    ''' </summary>
    Public Sub FormatProp(ByRef tb As t_Column_table, ByRef v As Single, ByRef t As String)
        Dim tTmp(10), nameprop, comp As String
        Dim lkc, lkd As Short
        Dim FTmp(10) As Single
        Dim nbval As Short

        If v = m_Lo And t = "" Then
            t = ""
        Else

            ' Scaling by coef applies only to single values and datatype codes above 9, only for a
            ' nonzero coef, and never to m_Lo.
            If (tb.datatype = e_datatype._single Or tb.datatype > 9) And tb.coef <> 0 And v <> m_Lo Then
                v = v * tb.coef
            End If

            Select Case tb.datatype

                Case e_datatype._enum
                    ' type enum chgt de type: fprintf(file,"%d|%d|%d",TypeData,Index,Coef)

                    '--- Section code non testée ---
                    DecompString(tb.Forma, "|", 10, tTmp, nbval, False)
                    ' Each '|' item of Forma is 'value=label', '=label' or 'label'. The last two
                    ' forms take the item's position as their value, and an empty item shows its
                    ' position. Example: Forma '0=Off|1=On' with v 1 gives 'On'. If no item
                    ' matches, the loop ends with lkd = nbval + 1 and v is shown as a number.
                    For lkd = 1 To nbval
                        lkc = InStr(tTmp(lkd), "=")
                        If lkc > 0 Then
                            If lkc > 1 Then
                                FTmp(lkd) = CSng(Val(tTmp(lkd)))
                            Else
                                FTmp(lkd) = lkd
                            End If
                            tTmp(lkd) = VB.Mid(tTmp(lkd), lkc + 1)
                        Else
                            If tTmp(lkd) = "" Then
                                tTmp(lkd) = CStr(lkd)
                            End If
                            FTmp(lkd) = lkd
                        End If

                        If FTmp(lkd) = v Then
                            t = tTmp(lkd)
                            Exit For
                        End If

                    Next lkd
                    If lkd = nbval + 1 Then
                        t = CStr(v)
                    End If


                Case e_datatype._boolean

                    '----- extension de Forma par A/B 
                    '-----              partie A en cas de v <> 0
                    '-----              partie B en cas de v = 0
                    lkc = InStr(tb.Forma, "/")
                    ' A Forma of 'A/B' shows A when v is nonzero and B when v is zero, for example
                    ' 'Oui/Non'. Without a slash, a zero value gets empty text, which the last
                    ' step turns into a space.
                    If lkc > 0 Then
                        comp = VB.Left(tb.Forma, lkc - 1)
                        nameprop = VB.Mid(tb.Forma, lkc + 1)
                    Else
                        comp = tb.Forma
                        nameprop = ""
                    End If
                    t = CStr(IIf(v <> 0, comp, nameprop))

                Case e_datatype._text

                    ' '&>' upper-cases, '&<' lower-cases and '&>1' capitalises only the first
                    ' letter; any other format leaves t as received.
                    Select Case Trim(tb.Forma)
                        Case "&>"
                            t = UCase(t)
                        Case "&<"
                            t = LCase(t)
                        Case "&>1"
                            t = UCase(VB.Left(t, 1)) & LCase(VB.Mid(t, 2))
                            '--- pour les autres code de formatage = je m'en moque
                    End Select

                Case e_datatype._integer, e_datatype._single, Is > 9
                    ' A Forma starting with '1/' formats v with the rest of the pattern and puts
                    ' '1/' in front. Otherwise frmtBUF uses the pattern and the column length, and
                    ' a trailing dot is dropped when the pattern contains '.#', so a result '3.'
                    ' under '0.##' becomes '3'.
                    If StrLeft(tb.Forma, "1/", False) Then
                        t = "1/" & VB6.Format(v, Trim(VB.Mid(tb.Forma, 3)))
                    Else
                        t = frmtBUF(v, Trim(tb.Forma), tb.length)
                        If StrRight(t, ".", False) And InStr(tb.Forma, ".#") > 0 Then
                            t = StrDelRight(t, 1)
                        End If
                    End If

            End Select
        End If

        If t = "" Then
            t = " "
        End If
    End Sub

    ''' <summary>
    ''' Shows the file dialog for filter files of the current object type, whose extension is rac
    ''' &amp; '_FTR' &amp; table_obj, and returns the chosen path, or an empty string when the user
    ''' cancels. A returned name ending in '.' &amp; rac &amp; 'F' (compared in upper case) has its
    ''' last three characters replaced by that full extension.
    ''' </summary>
    Public Function Filtre_Init_CMdia(ByRef flags As Integer, ByRef Title As String, Optional ByRef ModeShow As e_Mode_CMDialog = e_Mode_CMDialog.ShowOpen) As String

        Dim nomFic, Ffilter, S As String

        S = ""
        nomFic = rac & "_FTR" & table_obj

        Ffilter = LibelléObjet(table_obj)

        Filtre_Init_CMdia = Init_CMdia(flags, "#-698# " & Ffilter & "|*." & nomFic, nomFic, dSTANDARD, Title, ModeShow)
        If StrRight(UCase(Filtre_Init_CMdia), "." & rac & "F", False) Then
            Filtre_Init_CMdia = VB.Left(Filtre_Init_CMdia, Len(Filtre_Init_CMdia) - 3) & nomFic
        End If


    End Function

    ''' <summary>
    ''' Loads a filter file into FTR_Conditions, replacing any conditions held before. f is ByRef:
    ''' it may come back completed with a folder, or emptied when no file is found, in which case
    ''' the filter is switched off.
    ''' </summary>
    Public Sub Filtre_Charger(ByRef f As String)
        Dim ligne, w1 As String
        Dim wnbraff1 As Short
        Dim nfile As Short
        Dim w1prop As Short

        '----- seule l'extension est différente 
        ' donc pour éviter plus de complexité pas de gestion 2000

        If Not FichierExiste(f, False) Then
            ' A bare name, with no drive colon or backslash, is looked for first in dSTANDARD and
            ' then in dprg; a name with a path is used as given.
            If InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
                If FichierExiste(dSTANDARD & f, False) Then
                    f = dSTANDARD & f
                ElseIf FichierExiste(dprg & f, False) Then
                    f = dprg & f
                End If
            End If
        End If

        If FichierExiste(f, False) Then
            FTR_NomFic = f
            wnbraff1 = 1

            FTR_NbCond = 0
            nfile = CShort(FreeFile())

            FileOpen(nfile, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Do While Not EOF(nfile)
                ligne = LineInput(nfile)
                ligne = Trim(ligne)
                ' Each trimmed line is split at its first space into a keyword w1 and a trimmed
                ' value, so the indentation written by Filtre_Sauver does not matter.
                w1prop = InStr(ligne, " ")
                If w1prop > 0 Then
                    w1 = VB.Left(ligne, w1prop - 1)
                    ligne = Trim(VB.Mid(ligne, w1prop))
                Else
                    w1 = ligne
                    ligne = ""
                End If

                Select Case w1
                    ' These are string ranges, so names such as 'FILTRE_10' also fall between
                    ' 'FILTRE_1' and 'FILTRE_9'. The digits from character 8 onward become the
                    ' block number of the following conditions; before any FILTRE line, conditions
                    ' go to block 1.
                    Case "FILTRE_1" To "FILTRE_9", "FILTRE_01" To "FILTRE_99"
                        wnbraff1 = CShort(Val(VB.Mid(w1, 8)))
                    Case "CONDITION"
                        ' CONDITION opens a new entry with defaults (coef 1, test egal, empty
                        ' title and empty comparison text). The keywords after it fill in that
                        ' latest entry, and they are ignored while FTR_NbCond is still 0.
                        FTR_NbCond = FTR_NbCond + 1
                        With FTR_Conditions(FTR_NbCond)
                            .coef = 1
                            .titre_prop = ""
                            .nuniv = CByte(wnbraff1)
                            .comparateur = ""
                            .comparatif = e_comparatif.egal
                        End With
                    Case "DATA_TYPE"
                        If FTR_NbCond > 0 Then
                            FTR_Conditions(FTR_NbCond).datatype = CInt(Val(ligne))
                        End If

                    Case "NOM_PROP"
                        If FTR_NbCond > 0 Then
                            FTR_Conditions(FTR_NbCond).nom_prop = UCase(ligne)
                        End If

                    Case "TITRE_PROP"
                        If FTR_NbCond > 0 Then
                            FTR_Conditions(FTR_NbCond).titre_prop = ligne
                        End If

                    Case "COEF"
                        If FTR_NbCond > 0 Then
                            With FTR_Conditions(FTR_NbCond)
                                .coef = CSng(Val(ligne))
                                ' FTR_AffObj multiplies values by coef, so a zero or non-numeric
                                ' COEF falls back to 1 instead of zeroing every value.
                                If .coef = 0 Then
                                    .coef = 1
                                End If
                            End With
                        End If

                    Case "TEST"
                        If FTR_NbCond > 0 Then
                            FTR_Conditions(FTR_NbCond).comparatif = cv_string_to_comparatif(ligne)
                        End If
                    Case "COMP"
                        If FTR_NbCond > 0 Then
                            FTR_Conditions(FTR_NbCond).comparateur = ligne
                        End If
                    Case ""

                End Select
            Loop

            FileClose(nfile)

            ' After a successful load, the file is recorded through Table_SaveDer, and also
            ' through saveder when MnuDer_FicFtr is set. Ftr_Actif then lets FTR_AffObj apply the
            ' conditions.
            If MnuDer_FicFtr Then
                saveder(f)
            End If

            Table_SaveDer(f)
            Ftr_Actif = True

        Else
            MsgFileNoExist(f, "")
            f = ""
            Ftr_Actif = False
        End If


    End Sub

    ''' <summary>
    ''' Writes FTR_Conditions to f, which also becomes FTR_NomFic, in the keyword format
    ''' Filtre_Charger reads, grouped by blocks 1 to 10. Conditions whose block number lies outside
    ''' that range are not written.
    ''' </summary>
    Public Sub Filtre_Sauver(ByRef f As String)
        Dim SauvNeeded As Boolean
        Dim k As Short
        Dim numfic As Short
        Dim nobloc As Byte
        Dim irow As Short
        Dim wtitre As String

        '--j'ai fait volontairement la distinction entre fichier associé par 
        '--->  table_ouvrir  et le Sauver.as = exportTab 
        'table_output(ML_retour)  A -> fichier par défaut
        '                         B -> filesave si donné par l'utilisateur
        '                          sinon idem A !!!
        FTR_NomFic = f
        numfic = CShort(FreeFile())

        FileOpen(numfic, FTR_NomFic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Each block gets its FILTRE_n header only once, before its first condition, so empty
        ' blocks leave nothing in the file; conditions keep their order inside a block.
        For nobloc = 1 To 10
            SauvNeeded = False
            For irow = 1 To FTR_NbCond
                k = irow
                If FTR_Conditions(k).nuniv = nobloc Then
                    If Not SauvNeeded Then
                        PrintLine(numfic, "")
                        PrintLine(numfic, "FILTRE_" & nobloc)
                        PrintLine(numfic, "")
                        SauvNeeded = True
                    End If
                    PrintLine(numfic, "CONDITION")
                    PrintLine(numfic, "  NOM_PROP   " & Trim(FTR_Conditions(k).nom_prop))
                    ' DATA_TYPE is skipped for the unknown type, TITRE_PROP for an empty title and
                    ' COEF for 1; the last two match the defaults Filtre_Charger gives a new
                    ' condition.
                    If FTR_Conditions(k).datatype <> e_datatype._unknown Then
                        PrintLine(numfic, "  DATA_TYPE " & CStr(FTR_Conditions(k).datatype))
                    End If
                    wtitre = Trim(FTR_Conditions(k).titre_prop)
                    If wtitre > "" Then
                        PrintLine(numfic, "  TITRE_PROP " & wtitre)
                    End If
                    If FTR_Conditions(k).coef <> 1 Then
                        PrintLine(numfic, "  COEF " & CStr(FTR_Conditions(k).coef))
                    End If
                    ' wtitre is reused here to receive the short keyword (third argument), such as
                    ' 'SUP_EGAL', not the French wording.
                    LibellésComparatif(FTR_Conditions(k).comparatif, , wtitre)
                    PrintLine(numfic, "  TEST " & wtitre)
                    PrintLine(numfic, "  COMP " & FTR_Conditions(k).comparateur)
                End If
            Next irow
        Next nobloc

        FileClose(numfic)

        If MnuDer_FicFtr Then
            saveder(f)
        End If

        Table_SaveDer(f)

    End Sub

    ''' <summary>
    ''' Gives, for a comparison code, both the keyword written to filter files (nom) and a French
    ''' phrase for display (titre). An unknown code yields '????' and an empty phrase.
    ''' </summary>
    Public Sub LibellésComparatif(ByRef compa As e_comparatif, Optional ByRef titre As String = "", Optional ByRef nom As String = "")

        Select Case compa
            Case e_comparatif.egal
                nom = "EGAL" : titre = "égal à"
            Case e_comparatif.inegal
                nom = "DIFF" : titre = "différent de"
            Case e_comparatif.sup_strict
                nom = "SUP" : titre = "strictement supérieur à"
            Case e_comparatif.sup_egal
                nom = "SUP_EGAL" : titre = "supérieur ou égal à"
            Case e_comparatif.inf_strict
                nom = "INF" : titre = "strictement inférieur à"
            Case e_comparatif.inf_egal
                nom = "INF_EGAL" : titre = "inférieur ou égal à"
            Case e_comparatif.commence
                nom = "DEBUT" : titre = "commence par"
            Case e_comparatif.ne_commence_pas
                nom = "DEBUT_DIFF" : titre = "ne commence pas par"
            Case e_comparatif.finit
                nom = "FIN" : titre = "finit par"
            Case e_comparatif.ne_finit_pas
                nom = "FIN_DIFF" : titre = "ne finit pas par"
            Case e_comparatif.contient
                nom = "CONTIENT" : titre = "contient"
            Case e_comparatif.ne_contient_pas
                nom = "CONTIENT_PAS" : titre = "ne contient pas"
            Case Else
                nom = "????" : titre = ""
        End Select

    End Sub

    ''' <summary>
    ''' Shows the open or save dialog held on ICO and returns the chosen path, or an empty string
    ''' when the user cancels. Title and Filter pass through MsgNum first. InitDir is applied only
    ''' the first time each dialog is shown (tracked by bn and bm), so later calls keep whatever
    ''' directory the dialog already has.
    ''' </summary>
    Public Function Init_CMdia(ByRef flags As Integer, ByRef Filter As String, ByRef defaultext As String, ByRef InitDir As String, ByRef Title As String, Optional ByRef ModeShow As e_Mode_CMDialog = e_Mode_CMDialog.ShowOpen) As String
        Dim T2 As String

        T2 = ""
        If e_Mode_CMDialog.ShowOpen = ModeShow Then
            With ICO.diaTABOpen
                .Title = MsgNum(Title, False) : .CheckFileExists = True
                .ShowHelp = True : .Filter = MsgNum(Filter, False) : .DefaultExt = defaultext
                If Not bn Then .InitialDirectory = InitDir
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then T2 = .FileName
            End With
            bn = True
        End If

        If e_Mode_CMDialog.ShowSave = ModeShow Then
            With ICO.diaTABSave
                .Title = MsgNum(Title, False) : .CheckPathExists = True
                .ShowHelp = True : .Filter = MsgNum(Filter, False) : .DefaultExt = defaultext
                If Not bm Then .InitialDirectory = InitDir
                ' Removing the handler before adding it keeps a single FileOk subscription,
                ' however many times the save dialog is shown.
                RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                .OverwritePrompt = False
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then T2 = .FileName
            End With
            bm = True
        End If

        Init_CMdia = T2

    End Function

    Public Sub Filtre_Modifier()

        Tab_Ftr.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens entry IndeX of the recent-files list. The part of the upper-cased name that
    ''' DecompNomFic returns in a selects the action. A table file reopens the table and refreshes
    ''' frm. A filter file loads the filter, opens its editor when Ftr_OnMnuOpen_Edit is set, and
    ''' resets the menus. Any other value does nothing. frm is late-bound and must expose ListView1.
    ''' </summary>
    Public Sub Table_mnuFicDer(ByRef frm As Object, ByRef IndeX As Short)
        'traitement MnuFicDer trié sur IndeX 

        Dim a As String
        Dim nomFic, extFic, VarExt, extFic2 As String

        a = ""
        nomFic = UCase(ListTabDer(IndeX))
        extFic = "" : extFic2 = "" : VarExt = ""
        DecompNomFic(nomFic, extFic, extFic2, VarExt, a)
        Select Case a


            Case rac & "TAB_" & table_obj
                table_ouvrir_der(IndeX)
                Tab_IniAff(frm.ListView1)
                Call Aff_TabXXX()
                Call Table_Caption(frm)

            Case rac & "_FTR" & table_obj
                FTR_NomFic = nomFic
                Filtre_Charger(FTR_NomFic)
                If Ftr_OnMnuOpen_Edit Then
                    Filtre_Modifier()
                End If
                Call Table_Cmd(frm, "INIT_MNU")

        End Select
    End Sub

    ''' <summary>
    ''' Decides whether object nuobj passes the active filter. All conditions sharing a block number
    ''' must hold, and the object passes when at least one block that has conditions holds. Example:
    ''' A and B in block 1 with C in block 2 gives (A And B) Or C. With the filter off, no file name
    ''' or no conditions, every object passes.
    ''' </summary>
    Public Function FTR_AffObj(ByVal nuobj As Short) As Boolean
        Dim k, nuf As Short
        Dim t1, t2 As String
        Dim val1 As Single
        Dim bnuf(10), cond(10) As Boolean

        If (Ftr_Actif And FTR_NomFic <> "" And FTR_NbCond > 0) Then
            nuf = 1

            ' Each of the ten passes scans all conditions for the current block. bnuf marks the
            ' blocks that have a condition, and the first condition found seeds cond with True
            ' before the And chain.
            Do
                For k = 1 To FTR_NbCond
                    With FTR_Conditions(k)
                        If .nuniv = nuf Then
                            If Not bnuf(nuf) Then
                                cond(nuf) = True
                                bnuf(nuf) = True
                            End If

                            t1 = .nom_prop
                            ' ValPropXXX returns the property's text and sets val1 to its number,
                            ' which is scaled by the condition's coef before Comparaison. And does
                            ' not short-circuit, so every condition of a block is still evaluated
                            ' after one fails.
                            t2 = ValPropXXX(nuobj, 0, val1, t1, "", False)
                            t1 = .comparateur
                            cond(nuf) = cond(nuf) And Comparaison(t2, val1 * .coef, .datatype, .comparatif, t1)

                        End If
                    End With

                Next k

                nuf = nuf + 1
            Loop Until nuf > 10

            FTR_AffObj = False
            ' Blocks without conditions keep bnuf False and so cannot make the object pass.
            For nuf = 1 To 10
                If bnuf(nuf) And cond(nuf) Then
                    FTR_AffObj = True
                End If
            Next
        Else
            FTR_AffObj = True
        End If


    End Function
End Module
