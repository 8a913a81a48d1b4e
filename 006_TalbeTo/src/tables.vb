Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Module tables


    '-------------------------------
    ' Constants
    '-------------------------------
    Public Const FTR_NBMAX_COND As Short = 20 'nombre de conditions autorisée
    Public Const FTR_NBMAX_NIVEAU As Short = 10 'nombre de niveaux de traitement
    Public Const GDOC_MAXITM As Short = 50 'nb max d'items dans gdoc
    Public Const MAXCOLTAB As Short = 30 'Maximum Number of table Columns
    '-------------------------
    Public TABPRF_nugam As Short '   numero gamme et son texte associé
    Public TABPRF_numat As Short '   numero matrice et son texte associé
    '-------------------------
    'table coefficients
    '-------------------------
    '
    ' Attributs de TabTab :
    '  pour un tableau de TabTab i
    ' TabTab ( i).name :      nom du coeff dans la table OF que l'on impose  .
    ' TabTab ( i).title :     titre a donner a la colonne.
    '                     par defaut choix du nom.
    ' TabTab ( i).alignment :     justification  ( gauche, centré, droite).
    ' TabTab ( i).coef :       coefficient multiplicateur (laisser à 1 sauf si effet particulier)
    ' TabTab ( i).forma :     Format.
    '          Si ce champ contient "M" ou Mn ou ( ref [Mn] :  Masse
    '             avec n=1 a 9 suivant le nombre de décimale.
    ' TabTab ( i).length :      Longueur en caractères pour affichage des nombres.
    '          Si la valeur est -1 , la longueur dépend du format
    '          Si le format est numérique , la longueur doit etre = longueur entiere +1
    '          => fonction numLongEnt( format , longieu totale)
    '          Si la longueur reelle est supérieure à la longueur ,
    '             on remplit avec des "*"
    '                 Trop long pour etre affiche avec un espace à la fin
    '             ( toute la colonne est remplie).
    '          Si la longueur vaut 0 :
    '             - la valeur vaut par defaut 1 caractere pour les entiers
    '              4 caracteres pour les autres formats
    '           - on laisse un espace entre les colonnes
    '
    ' TabTab ( i).Width :    largeur en colonne de chaque column
    '                          si Width vaut 0 => masquer
    '          si width = -1  on affiche toijours
    '          si width<>0 et si pas imprimante , on calcule width
    '                      en fonction du nb de caractere
    '          Width = length + 1.
    ' TabTab ( i).masquer =  true:affichage pas normal hors option ( code inutilisé )
    '            = false: on affiche selon les options.
    '
    ' position du curseur :
    '      curs_row , curs_col   = ligne , colonne du curseur.
    '                              on compte en nombre de lignes , colonnes.
    '      curs_x_mm , curs_y_mm = absisse, ordonnée du curseur
    '                              on compte en mm.


    '--------------------------------
    '  Configuration  table
    '--------------------------------
    '-------------------------
    '   variables generales
    '-------------------------
    Public Table_Titre As String ' titre de la table
    Public Table_Objet As String ' libelle de l'objet concerne ( Element, Products, Pieces, Marches)
    Public Table_ModeClicHeader As Byte
    Public table_ext As String ' Extension des Tables associees de OF ( avec '_' à la fin ) example on associe à OF .TAB_OF
    Public table_open As Boolean
    Public NbTabXXX As Short
    Public Table_SortOrder As Short
    Public Table_LastSortColumn As Short

    Public TAB_ValSelec As Boolean 'Chargement ou integration de valeurs
    '
    ' Attributs de TabTab et TabXXX  :
    ' idem coef
    Public TabTab(MAXCOLTAB) As t_Column_table
    Public TabXXX(MAXCOLTAB) As t_Column_table

    '--------------------------------
    '  gdoc
    '--------------------------------
    Public GDoc_Item(GDOC_MAXITM) As String
    Public GDoc_ModeFtr(GDOC_MAXITM) As Byte
    Public GDoc_NomFtr(GDOC_MAXITM) As String
    Public GDoc_Orientation(GDOC_MAXITM) As PrnScrFormat
    Public GDoc_ListDer(9) As String
    Public GDoc_NbDer As Short
    Public GDOC_Count As Short

    '--------------------------------
    '  filtre
    '--------------------------------
    '
    Public FTR_Conditions(FTR_NBMAX_COND) As t_filtre
    Public FTR_NbCond As Short
    Public Cond_tmp As t_filtre '' condition temporaire
    Public FTR_NomFic As String
    '-----------------------------
    '   variables generales
    '-----------------------------
    Public index_FiltreActiver As Short
    Public index_FiltreModifier As Short
    Public index_FiltreSauver As Short
    Public index_FiltreDécharger As Short
    '
    Public ListTabDer(9) As String

    Public GDoc_FullName As String
    Public GDoc_Titre As String

    Public Gdoc_Cmd_MnuNote(40) As String 'note
    Public Gdoc_Cmd_MnuTable(40) As String  ' table
    Public Gdoc_Cmd_MnuSeqImp(80) As String 'sequence Impression

    '-----------------------
    '   variables generales
    '-----------------------
    Public NTabDer As Short
    Public Table_NomFicDef As String ' nom complet fichier de definition ( format standard : drv:\path\*.TAB_??

    ' Variables globales
    Public TabSom(MAXCOLTAB) As Single
    Public TabMax(MAXCOLTAB) As Single
    Public TabNumMax(MAXCOLTAB) As Single
    Public TabMin(MAXCOLTAB) As Single
    Public TabNumMin(MAXCOLTAB) As Single
    Public TabMaxAbs(MAXCOLTAB) As Single
    Public TabNumMaxAbs(MAXCOLTAB) As Single
    Public TabMinNonNul(MAXCOLTAB) As Single
    Public TabNumMinNonNul(MAXCOLTAB) As Single
    Public TabNbr(MAXCOLTAB) As Single
    Public TabNbrNul(MAXCOLTAB) As Single
    Public TabNbrTxt(MAXCOLTAB) As Single
    Public TabNbrNonNul(MAXCOLTAB) As Single

    Public TabTab_nuCol_Name As Byte
    Public TabTab_nuCol_Titre As Byte
    Public TabTab_nuCol_DataType As Byte
    Public TabTab_nuCol_Alignment As Byte
    Public TabTab_nuCol_format As Byte
    Public TabTab_nuCol_Width As Byte
    Public TabTab_nuCol_Length As Byte
    Public TabTab_nuCol_Coef As Byte
    Public TabTab_nuCol_Masquer As Byte
    Public TabTab_nuCol_Som As Byte
    Public TabTab_nuCol_Max As Byte
    Public TabTab_nuCol_Min As Byte
    Public TabTab_nuCol_MaxAbs As Byte
    Public TabTab_nuCol_NumMax As Byte
    Public TabTab_nuCol_NumMin As Byte
    Public TabTab_nuCol_NumMaxAbs As Byte
    Public TabTab_nuCol_Nbr As Byte
    Public TabTab_nuCol_NbrNul As Byte
    Public TabTab_nuCol_NbrTxt As Byte
    Public TabTab_nuCol_NbrNonNul As Byte
    Public TabTab_nuCol_MinNonNul As Byte
    Public TabTab_nuCol_NumMinNonNul As Byte

#Region "GDoc"

    Private Sub ColumnHeaders_Table_Imprimer_gosub( _
    ByRef NbCol As System.Int16, _
    ByRef ColummName() As String, _
    ByRef widt() As Single, _
    ByRef nucol As Short, _
    ByRef alignment() As System.Windows.Forms.HorizontalAlignment, _
    ByRef k As Single, _
    ByRef Xcolumn() As Integer, _
    ByRef Text As String, _
    ByRef Printer As ObvaLin)

        'entreeColumn header
        For nucol = 1 To NbCol
            Text = ColummName(nucol)
            EdCol_Table_Imprimer_gosub(widt, nucol, alignment, k, Xcolumn, Text, Printer)
        Next nucol
        ' Ends the header line. nucol is ByRef and is left at NbCol + 1 after the loop.
        Printer.Print()

    End Sub


    Private Sub EdCol_Table_Imprimer_gosub( _
      ByRef widt() As Single, _
    ByRef nucol As Short, _
    ByRef alignment() As System.Windows.Forms.HorizontalAlignment, _
    ByRef k As Single, _
    ByRef Xcolumn() As Integer, _
 ByRef Text As String, _
    ByRef Printer As ObvaLin)

        ' Columns with zero or negative width are not printed.
        If widt(nucol) > 0 Then
            With Printer
                Select Case alignment(nucol)
                    Case System.Windows.Forms.HorizontalAlignment.Right
                        k = -1
                    Case System.Windows.Forms.HorizontalAlignment.Left
                        k = 0
                    Case System.Windows.Forms.HorizontalAlignment.Center
                        k = -0.5

                End Select
                ' k shifts the start by a fraction of the text width, so Xcolumn is the left edge,
                ' centre or right edge of the text. Example: Xcolumn 100, text width 30: left 100,
                ' centre 85, right 70. Any other alignment keeps the k left from the previous
                ' call.
                .CurrentX = Xcolumn(nucol) + (.TextWidth(Text)) * k
                .Write(Text)
            End With
        End If
    End Sub

#End Region

#Region "GTA"
    '-----------------------
    '   GTA ( tableaux)
    '-----------------------


    '--------------------------------------------------------
    ' SUB Table_IniDef()
    '--------------------------------------------------------
    Public Sub Table_IniDef()
        Dim il As Short
        Dim ch1 As String
        Dim buff0 As String
        Dim Range As String
        Dim nc As Short
        Dim t_des(100) As String
        Dim Reussi As Boolean
        Dim nuFic As Short


        Range = "TABLE_DEF" & table_obj & "_" & Wmodule()

        ' The block for the current module is tried first, with sys(20) = 1 passed as the third
        ' argument. The shared "_Datas" block is the fallback.
        If TrouveBlocTable(nuFic, Range, (sys(20) = 1)) Then
            Reussi = True
        ElseIf TrouveBlocTable(nuFic, "TABLE_DEF" & table_obj & "_Datas", False) Then
            Reussi = True
        Else
            Reussi = False
        End If
        If Reussi Then
            '-- construit tab des noms de colonnes contenus dans noms_tabtab
            NbTab = 0
            ' Only the first line of the block is read. It holds the column names separated by
            ' spaces, upper-cased and limited to MAXCOLTAB.
            buff0 = LineInput(nuFic)
            ch1 = UCase(buff0)
            COMMUN.DecompString(ch1, " ", MAXCOLTAB, t_des, nc, False)
            For il = 1 To nc
                Tab_AjCol(NbTab, TabTab, t_des(il))
            Next
            FileClose(nuFic)
        End If

    End Sub

#Region ""

    '--------------------------------------------------------
    ' SUB Table_ImprimerX(ByRef lvw As ListView)
    ' Imprime la table en cours sur l'imprimante LOCAL
    '    en appelant la routine d'impression de GDI.
    '    ( equivaut à une impression ecran )
    '-----------------------------
    Public Sub Table_ImprimerX(ByRef lvw As System.Windows.Forms.ListView)

        ' These arrays hold indices 1 to 30. A list view with more columns raises an error that
        ' goes to L1.
        Dim colonneAlign(30) As Short
        Dim col As Short
        Dim nucol As Short
        Dim k As Single
        Dim j As Short
        Dim Text As String
        Dim inc As Single
        Dim scol As String
        Dim i As Short
        Dim Widt(30) As Single
        Dim columnText(30) As String
        Dim FullText As String

        scol = ""

        On Error GoTo L1
        ' init
        Call SetCurrentCursor(Windows.Forms.Cursors.WaitCursor)
        IniPrinter(NotesPrinterId)
        Printer.Orientation = ObvaLin.OrientationConstants.vbPRORPortrait
        Printer.ScaleMode = ObvaLin.ScaleModeConstants.vbMillimeters
        Call EscTXT()
        inc = Printer.TextHeight("I")

        Call SautPage()


        ' titre
        FullText = MsgNum(-710, False) & "/" & MsgNum(Table_Objet, False)
        ' The filter is shown only when a filter file is named and active. The text shown is what
        ' DecompNomFic returns in scol.
        If FTR_NomFic > "" And Ftr_Actif Then
            Call DecompNomFic(FTR_NomFic, "", "", scol, "")
            FullText = FullText & " Filtre:" & scol
        End If
        If FullText > "" Then
            Call EscTIT()
            With Printer
                Select Case TitleAlign
                    Case NotesAlignters.LeftAligned
                        .CurrentX = PageMargeG + TitleRetraitG
                    Case NotesAlignters.CenterAligned
                        ' Centres between the margins. Example: page 210, margins 20 and 20, text
                        ' 50: X = 20 + (210 - 40 - 50) / 2 = 80.
                        .CurrentX = PageMargeG + ((.ScaleWidth - PageMargeG - PageMargeD - .TextWidth(FullText)) / 2)
                    Case NotesAlignters.RightAligned
                        .CurrentX = .ScaleWidth - .TextWidth(FullText) - PageMargeD
                End Select
                .Print((FullText))
                .Print()
            End With

        End If
        '---connaitre les colonnes
        Call EscTXT()
        ' The title is placed in millimetres. The columns switch to twips because their widths are
        ' converted from list view pixels to twips.
        Printer.ScaleMode = ObvaLin.ScaleModeConstants.vbTwips
        With lvw
            col = .Columns.Count
            For nucol = 1 To col
                With .Columns(nucol - 1)
                    colonneAlign(nucol) = .TextAlign
                    Widt(nucol) = VB6.PixelsToTwipsX(.Width)
                    columnText(nucol) = .Text
                End With
            Next
            '---imprimer les colonnes
            For nucol = 1 To col
                Text = columnText(nucol)
                EdCol_Table_ImprimerX_gosub(Widt, nucol, Text, Printer)
            Next
            Printer.Print()
            '---imprimer le tableau
            If .Items.Count > 0 Then
                With .Items
                    For i = 1 To .Count
                        With .Item(i - 1)
                            nucol = 1
                            Text = .Text
                            EdCol_Table_ImprimerX_gosub(Widt, nucol, Text, Printer)
                            For nucol = 2 To col
                                ' Rows with fewer subitems print empty text for the missing
                                ' columns, so later columns are still placed.
                                If nucol - 1 < .SubItems.Count Then
                                    Text = .SubItems.Item(nucol - 1).Text
                                Else
                                    Text = ""
                                End If
                                EdCol_Table_ImprimerX_gosub(Widt, nucol, Text, Printer)
                            Next
                            Printer.Print()
                        End With
                    Next
                End With
            End If
        End With
        ' The cursor is restored before EndDoc, so a failure in EndDoc also passes through L1.
        Call SetCurrentCursor(Windows.Forms.Cursors.Default)
        Printer.EndDoc()
        Exit Sub
L0:
        Call SetCurrentCursor(Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub
L1:     '---erreur
        ' Yes resumes at the statement after the failing one. No goes to L0, which restores the
        ' cursor and leaves without EndDoc.
        If MsgBox("Erreur n°" & CStr(Err.Number) & ":" & ErrorToString() & cr & _
            "Voulez-vous continuer l'impression ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Resume Next
        Resume L0

    End Sub

    '--------------------------------------------------------
    ' SUB EdCol_Table_ImprimerX_gosub
    '   gosub: sous-programme local: inscrit une colonne
    '          de la table
    '--------------------------------------------------------
    Private Sub EdCol_Table_ImprimerX_gosub( _
      ByRef widt() As Single, _
    ByRef nuColumn As Short, _
    ByRef Text As String, _
    ByRef Printer As ObvaLin)

        Dim F As ObvaLin
        Dim j As Short
        Dim x As Single

        If widt(nuColumn) > 0 Then
            With Printer
                F = Printer
                ' Column 1 starts at the left margin plus the text indent. Later columns are
                ' offset from that start by the widths of all the columns before, so each cell
                ' is placed independently of the text printed before it on the row.
                If nuColumn = 1 Then
                    .CurrentX = PageMargeG + TexteRetraitG
                Else
                    x = PageMargeG + TexteRetraitG
                    For j = 1 To nuColumn - 1
                        x = x + widt(j)
                    Next
                    F.CurrentX = x
                End If
                F.Write(Text)
            End With
        End If

    End Sub
    '

#End Region

#End Region

#Region "TAB"
    '
    '--------------------------------------------
    'sub Table_Modifier()
    'modification de la config des tableaux
    '--------------------------------------------
    Public Sub Table_Modifier(ByRef lvw As System.Windows.Forms.ListView)

        tab_width(lvw)
        Tab_Tab.ShowDialog()
        ' The list view is rebuilt only when the dialog reports a non-zero ML_retour.
        If ML_retour <> 0 Then
            Tab_IniAff(lvw)
        End If
    End Sub


#Region ""

    Public Sub Aff_TabTab()
        Dim i As Byte
        Dim id As Short
        Dim item As System.Windows.Forms.ListViewItem
        With Tab_Tab.ListView1
            .Items.Clear()
            For i = 1 To NbTabXXX
                item = .Items.Add("")
                With item
                    ' Row numbers are two digits, so 7 shows as "07".
                    .Text = VB6.Format(i, "00")
                    ListView_AddSubItem(item, TabTab_nuCol_Coef, CStr(TabXXX(i).coef))
                    ListView_AddSubItem(item, TabTab_nuCol_Name, Trim(TabXXX(i).Name))
                    ListView_AddSubItem(item, TabTab_nuCol_Titre, Trim(TabXXX(i).Title))
                    ListView_AddSubItem(item, TabTab_nuCol_DataType, datatype2str(TabXXX(i).datatype))
                    ' Message ids for right, left and centre. An alignment outside these three
                    ' reuses the previous row's id.
                    Select Case TabXXX(i).alignment
                        Case CONSTANT.e_alignt_horiz.right : id = -676
                        Case CONSTANT.e_alignt_horiz.left : id = -675
                        Case CONSTANT.e_alignt_horiz.center : id = -504
                    End Select
                    ListView_AddSubItem(item, TabTab_nuCol_Alignment, msgout(id, "", "", ""))
                    ListView_AddSubItem(item, TabTab_nuCol_format, TabXXX(i).Forma)
                    ListView_AddSubItem(item, TabTab_nuCol_Length, CStr(TabXXX(i).length))
                    ListView_AddSubItem(item, TabTab_nuCol_Width, CStr(TabXXX(i).Width))
                    ListView_AddSubItem(item, TabTab_nuCol_Masquer, b2s(TabXXX(i).masquer, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_Som, b2s(TabXXX(i).Som, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_Max, b2s(TabXXX(i).max, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_Min, b2s(TabXXX(i).Min, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_MinNonNul, b2s(TabXXX(i).MinNonNul, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_MaxAbs, b2s(TabXXX(i).MaxAbs, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_Nbr, b2s(TabXXX(i).Nbr, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NbrNul, b2s(TabXXX(i).NbrNul, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NbrTxt, b2s(TabXXX(i).NbrTxt, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NbrNonNul, b2s(TabXXX(i).NbrNonNul, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NumMax, b2s(TabXXX(i).NumMax, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NumMin, b2s(TabXXX(i).NumMin, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NumMaxAbs, b2s(TabXXX(i).NumMaxAbs, " "))
                    ListView_AddSubItem(item, TabTab_nuCol_NumMinNonNul, b2s(TabXXX(i).NumMinNonNul, " "))
                End With
            Next i
        End With
    End Sub

#End Region


    Public Sub tab_Save(ByRef nomfic As String, ByRef Ncol As Short, ByRef col() As t_Column_table, Optional ByRef ExtensionTrv As Boolean = False)
        Dim b_grep As String
        Dim nuFic As Short
        Dim InCol As Short
        Dim il As Short
        Dim scol As String
        Dim buff0 As String

        b_grep = ""
        ' nomfic is ByRef, so the caller sees the renamed path. Three characters are cut from the
        ' end before the new suffix is appended. ExtensionTrv = True keeps the name as given.
        If StrRight(UCase(nomfic), "." & rac & "T", False) And Not ExtensionTrv Then
            nomfic = Left(nomfic, Len(nomfic) - 3) & rac & "TAB_" & table_obj
        End If

        nuFic = FreeFile()
        ' Output mode replaces any existing file of that name.
        FileOpen(nuFic, nomfic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        If Table_Titre > "" Then PrintLine(nuFic, "TITLE " & Table_Titre)
        If FTR_NomFic > "" Then PrintLine(nuFic, "FILTER_NAME " & FTR_NomFic)
        For InCol = 1 To Ncol
            With col(InCol)
                PrintLine(nuFic, "NAME " & Trim(.Name))
                If Trim(.Title) > "" Then PrintLine(nuFic, "  TITLE " & Trim(.Title))
                ' The alignment is written as its numeric enum value. tab_load reads it back
                ' through Val and CType.
                PrintLine(nuFic, "  ALIGNMENT " & .alignment)

                If .coef <> 1 Then PrintLine(nuFic, "  COEF " & CStr(.coef))
                If Not (.datatype = COMMUN.e_datatype._unknown) Then PrintLine(nuFic, "  DATA_TYPE " & .datatype)
                If Trim(.Forma) > "" Then PrintLine(nuFic, "  FORMAT " & Trim(.Forma))
                If .length Then PrintLine(nuFic, "  LEN " & .length)
                If .masquer Then PrintLine(nuFic, "  MASKED")
                ' Only non-zero widths are written, so a width of 0 reloads as 0.
                If .Width <> 0 Then PrintLine(nuFic, "  WIDTH " & .Width)

                With col(InCol)
                    buff0 = ""
                    If .Nbr Then buff0 = buff0 & " Nbr"
                    If .NbrNul Then buff0 = buff0 & " NbrNul"
                    If .NbrTxt Then buff0 = buff0 & " NbrTxt"
                    If .NbrNonNul Then buff0 = buff0 & " NbrNonNul"
                    If .max Then buff0 = buff0 & " Max"
                    If .Min Then buff0 = buff0 & " Min"
                    If .MaxAbs Then buff0 = buff0 & " MaxAbs"
                    If .Som Then buff0 = buff0 & " Som"
                    If .NumMax Then buff0 = buff0 & " NumMax"
                    If .NumMin Then buff0 = buff0 & " NumMin"
                    If .NumMaxAbs Then buff0 = buff0 & " NumMaxAbs"
                    If .MinNonNul Then buff0 = buff0 & " MinNonNul"
                    If .NumMinNonNul Then buff0 = buff0 & " NumMinNonNul"
                    ' These words must match the tokens tab_load recognises. The loader
                    ' upper-cases each token, so the mixed case here reads back.
                    If (buff0) > "" Then PrintLine(nuFic, "  BOTTOM " & buff0)

                    If (.Aff_Filtrer) Then
                        Call LibellésComparatif(.Aff_condition, "", b_grep)
                        PrintLine(nuFic, "  AFF_FILTRER " & b_grep)
                        ' The extra space is harmless because tab_load trims the value after the
                        ' first space.
                        PrintLine(nuFic, "  FILTRE_AFF  " & .Aff_comparateur)
                    End If
                End With


            End With
        Next
        FileClose(nuFic)
    End Sub

    Public Sub tab_load(ByVal nomfic As String, ByRef Ncol As Short, ByRef col() As t_Column_table)
        Dim col_t As t_Column_table = New t_Column_table
        Dim nuFic As Short
        Dim e As String
        Dim chaine As String
        Dim ival As Short
        Dim rval As Single
        Dim il As Short
        Dim itmp As Short
        Dim t_des(MAXCOLTAB) As String
        Dim ich As String
        '-- raz 
        Ncol = 0
        If nomfic = "" Then Exit Sub
        '-- test existence
        If Not FichierExiste(nomfic, False) Then
            MsgFileNoExist(nomfic, "")
            Exit Sub
        Else
            nuFic = FreeFile()
            FileOpen(nuFic, nomfic, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        End If
        '-- ouvre fichier et lit
        Table_Titre = ""
        FTR_NomFic = ""
        Ftr_Actif = False
        While Not EOF(nuFic)
            chaine = LineInput(nuFic)
            chaine = Trim(chaine)
            ' The key is the first word upper-cased, and the value is the rest, trimmed. A
            ' one-word line such as MASKED gets an empty value, and a blank line gets an empty key
            ' that matches no case.
            itmp = InStr(chaine, " ")
            If itmp > 0 Then
                e = UCase(Left(chaine, itmp - 1))
                ich = Trim(Mid(chaine, itmp))
            Else
                e = UCase(chaine)
                ich = ""
            End If
            On Error Resume Next
            rval = Val(ich)
            On Error GoTo 0
            ' Val returns a Double, and CShort would overflow outside the Short range.
            ' Out-of-range values become 0, so "WIDTH 40000" loads as width 0. CShort rounds half
            ' to even: "2.5" gives 2 and "3.7" gives 4. rval keeps the unrounded value for COEF.
            If Math.Abs(rval) <= Short.MaxValue Then
                ival = CShort(rval)
            Else
                ival = 0
            End If
            '--- Table_title 
            If Ncol = 0 Then
                Select Case e
                    Case "TITLE", "TITRE" : Table_Titre = ich
                    Case "FILTER_NAME"
                        FTR_NomFic = ich
                        If FTR_NomFic > "" Then
                            ' The filter file is loaded as soon as its name is read and is then
                            ' marked active.
                            Call Filtre_Charger(FTR_NomFic)
                            Ftr_Actif = True
                        End If
                End Select
            End If
            If e = "NAME" Then
                ' At MAXCOLTAB columns the loop stops, so a further NAME line and everything after
                ' it in the file are ignored.
                If Ncol = MAXCOLTAB Then Exit While
                Ncol = Ncol + 1
                ' Each new column starts from col_t. Coef is set to 1 and width to 0 because
                ' tab_Save omits COEF when it is 1 and WIDTH when it is 0.
                col(Ncol) = col_t
                With col(Ncol)
                    .Name = ich
                    .coef = 1
                    .Width = 0
                    .Aff_Filtrer = False
                End With
            ElseIf Ncol > 0 Then
                With col(Ncol)
                    Select Case e

                        Case "AFF_FILTRER"
                            .Aff_Filtrer = True
                            .Aff_condition = cv_string_to_comparatif(ich)
                        Case "FILTRE_AFF" : .Aff_comparateur = ich
                        Case "TITLE" : .Title = ich
                        Case "ALIGNMENT" : .alignment = CType(ival, CONSTANT.e_alignt_horiz)
                        Case "COEF" : .coef = rval
                        Case "DATA_TYPE" : .datatype = CType(ival, COMMUN.e_datatype)
                        Case "FORMAT" : .Forma = ich
                        Case "LEN" : .length = CByte(ival)
                        Case "MASKED" : .masquer = True
                        Case "WIDTH" : .Width = ival


                        Case "BOTTOM"
                            ' decompose t_des et analyse
                            Call DecompString(ich, " ", MAXCOLTAB, t_des, itmp, False)
                            ' ival and itmp are reused here as loop counter and token count. The
                            ' numeric value of the line is not needed for BOTTOM.
                            For ival = 1 To itmp
                                Select Case UCase(t_des(ival))
                                    Case "NBR" : .Nbr = True
                                    Case "NBRNUL" : .NbrNul = True
                                    Case "NBRTXT" : .NbrTxt = True
                                    Case "NBRNONNUL" : .NbrNonNul = True
                                    Case "MAX" : .max = True
                                    Case "MIN" : .Min = True
                                    Case "MINNONNUL" : .MinNonNul = True
                                    Case "MAXABS" : .MaxAbs = True
                                    Case "NUMMAX" : .NumMax = True
                                    Case "NUMMIN" : .NumMin = True
                                    Case "NUMMAXABS" : .NumMaxAbs = True
                                    Case "NUMMINNONNUL" : .NumMinNonNul = True
                                    Case "SOM" : .Som = True
                                End Select
                            Next
                    End Select
                End With
            End If
        End While
        '-- ferme le fichier ouvert
        FileClose(nuFic)
    End Sub

#End Region

End Module
