' Drives table output, the filter menu state, and a list of edition models. A model file is read
' into the parallel arrays GDoc_Item, GDoc_NomFtr, GDoc_ModeFtr and GDoc_Orientation, indexed 1 to
' GDOC_Count; each NOM key opens a new slot that later keys fill in. GDoc_SaveDer and GDoc_loadDer
' keep a recent-files list of up to nine entries in GDoc_ListDer and GDoc_NbDer, backed by the
' settings DOC_Dernier1 to DOC_Dernier9. The output routines follow one order: prepare the device
' (start the spreadsheet, start printing, or reopen file Nued for the editor), generate through
' GDoc_Edit_Table or GDoc_Build, then finish the same device.
Partial Module tables

    ''' <summary>
    ''' Refreshes the table display and caption, then sets the filter menu. The entries at
    ''' index_FiltreActiver and index_FiltreActiver + 1 are shown one at a time, following
    ''' Ftr_Actif. The value passed in as enabled is discarded and recomputed here.
    ''' </summary>
    Private Sub OnChange_Ftr_Actif_gosub(ByRef enabled As Boolean, ByRef frm As Object)
        Call Aff_TabXXX()
        Call Table_Caption(frm)
        ' Any non-empty filter file name counts as a loaded filter and enables modify, save,
        ' unload and the icon.
        enabled = FTR_NomFic > ""
        With frm.mnuFiltres
            .DropDownItems(index_FiltreActiver).Visible = Not Ftr_Actif

            .DropDownItems(index_FiltreActiver + 1).Visible = Ftr_Actif

            .DropDownItems(index_FiltreModifier).Enabled = enabled
            .DropDownItems(index_FiltreSauver).Enabled = enabled
            .DropDownItems(index_FiltreDécharger).Enabled = enabled
        End With
        With frm.imgFTR_activer
            .Visible = enabled
            ' The middle message code of the tooltip is picked by Ftr_Actif, so the text matches
            ' the icon chosen below.
            addTooltipToControl(frm.imgFTR_activer, MsgNum("#-697#/" & IIf(Ftr_Actif, "#-825#", "#-824#") & " #-607#=#-438#", False))
            If Ftr_Actif Then
                .Image = ICO.imgFTR_on.Image
            Else
                .Image = ICO.imgFTR_off.Image
            End If
        End With
    End Sub

    ''' <summary>
    ''' An empty dialog result, as on cancel, leaves the cleared Table_Objet and opens nothing.
    ''' </summary>
    Public Sub MnuOuvrirTable()
        Dim Fb As String

        Table_Objet = ""

        table_ext = rac & "TAB_???"
        Fb = table_ini_diaTab(CONSTANT.e_Mode_CMDialog.ShowOpen)

        If Fb > "" Then Call OuvreTable(Fb)

    End Sub

#Region "Catalogue de modèles d'éditions"
    ''' <summary>
    ''' Loads the chosen filter, opens it for editing when Ftr_OnMnuOpen_Edit is set, then refreshes
    ''' the menus; the True passed on is overwritten from FTR_NomFic.
    ''' </summary>
    Private Sub ftr_ouvrir_gosub(ByRef f As String, ByRef enabled As Boolean, ByRef frm As Object)

        f = Filtre_Init_CMdia(4096, "#-697#/Ouvrir", CONSTANT.e_Mode_CMDialog.ShowOpen)
        If f > "" Then
            Call Filtre_Charger(f)
            If Ftr_OnMnuOpen_Edit Then
                Call Filtre_Modifier()
            End If
            Call OnChange_Ftr_Actif_gosub(True, frm)
        End If

    End Sub
    Public Sub GDoc_Load()
        Dim Temp As String, Temp2 As String
        Dim NumF As Short

        GDOC_Count = 0
        If GDoc_FullName = "" Then Exit Sub
        If Dir(GDoc_FullName) = "" Then Exit Sub

        On Error GoTo erreur

        NumF = FreeFile()
        ' A file that cannot be opened ends the load silently, leaving GDOC_Count at 0.
        On Error Resume Next
        FileOpen(NumF, GDoc_FullName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        If Err.Number <> 0 Then Exit Sub
        On Error GoTo erreur

        Temp2 = LineInput(NumF) 'ignore first line
        ' The first two lines are read and discarded; after them the file is read as key-line and
        ' value-line pairs.
        Temp2 = LineInput(NumF)
        GDoc_Titre = ""
        ' The loop stops as soon as the 50th NOM has been read, so that entry keeps its defaults.
        Do While Not EOF(NumF) And GDOC_Count < 50
            Temp = LineInput(NumF)
            Temp = Trim(Temp)
            Temp2 = LineInput(NumF)
            Select Case UCase(Temp)
                ' Keys are trimmed and upper-cased, but values are not. A key that comes before
                ' the first NOM writes to slot 0.
                Case "NOM"
                    GDOC_Count = GDOC_Count + 1
                    GDoc_Item(GDOC_Count) = Temp2
                    GDoc_NomFtr(GDOC_Count) = ""
                    GDoc_ModeFtr(GDOC_Count) = e_ModeFiltre.Aucun
                    GDoc_Orientation(GDOC_Count) = PrnScrFormat.None
                Case "ORIENTATION"
                    GDoc_Orientation(GDOC_Count) = Val(Temp2)
                Case "SEQ.TRACAGE"
                    GDoc_NomFtr(GDOC_Count) = Temp2
                Case "FTR"
                    Select Case Temp2
                        Case "=TABLE"
                            GDoc_ModeFtr(GDOC_Count) = e_ModeFiltre.Table
                        Case "=AUCUN"
                            GDoc_ModeFtr(GDOC_Count) = e_ModeFiltre.Aucun
                        ' Any other FTR value, for example "MYSEQ", sets SeqTracage and stores
                        ' "MYSEQ" as the filter name. Matching "=TABLE" is case-sensitive.
                        Case Else
                            GDoc_ModeFtr(GDOC_Count) = e_ModeFiltre.SeqTracage
                            GDoc_NomFtr(GDOC_Count) = Temp2
                    End Select
            End Select
        Loop
        FileClose(NumF)
        ' Only files that StrRight matches against rac & "D" go into the recent list, and only
        ' when MnuDer_FicDoc is set.
        If StrRight(GDoc_FullName, rac & "D", False) And MnuDer_FicDoc Then
            Call GDoc_SaveDer(GDoc_FullName)
        End If

        On Error GoTo 0
        Exit Sub
erreur:
        ' Each failing statement is skipped and execution goes on with the next one, so the file
        ' still reaches FileClose.
        Resume Next
    End Sub
    ''' <summary>
    ''' Puts f1 first and drops any entry equal to it ignoring case, keeping at most nine. Example:
    ''' with A, B, C and f1 = b, the list becomes b, A, C and the count becomes 3.
    ''' </summary>
    Public Sub GDoc_SaveDer(ByVal f1 As String)
        Dim i As Short, j As Short
        Dim Fic As String
        Dim liste(0 To 9) As String
        j = 1
        liste(j) = f1
        ' liste(1) keeps f1 in its original case; only the comparison uses the upper-cased copy.
        f1 = UCase(f1)
        For i = 1 To GDoc_NbDer
            If f1 <> UCase(GDoc_ListDer(i)) Then
                j = j + 1
                liste(j) = GDoc_ListDer(i)
                If j = 9 Then Exit For
            End If
        Next
        GDoc_NbDer = j
        ' All nine keys are rewritten, so slots above j get the unset elements of liste in place
        ' of older names.
        For i = 1 To 9
            GDoc_ListDer(i) = liste(i)
            ' Chr(48 + i) gives the digits 1 to 9.
            Fic = "DOC_Dernier" & Chr(48 + i)
            Call WCfgStr(Prog, Fic, GDoc_ListDer(i), False)
        Next
    End Sub
    Public Sub GDoc_loadDer()
        Dim i As Short, f1 As String, f2 As String
        GDoc_NbDer = 0
        For i = 1 To 9
            On Error GoTo GDoc_Next
            f1 = "DOC_Dernier" & Chr(48 + i)
            f2 = GCfgStr(Prog, f1, "", False)
            ' Reading stops at the first empty key, so later keys are never read.
            If f2 = "" Then Exit For
            ' Names on drives A: or B: are skipped without an existence check, and missing files
            ' are dropped, so GDoc_NbDer can be lower than the number of stored keys.
            If (UCase(Left(f2, 2)) <> "A:") And (UCase(Left(f2, 2)) <> "B:") Then
                If FichierExiste(f2, False) Then
                    GDoc_NbDer = GDoc_NbDer + 1
                    GDoc_ListDer(GDoc_NbDer) = f2
                End If
            End If
GDoc_Next:
            ' GoTo -1 clears the active error so the handler can catch again on the next key.
            On Error GoTo -1
        Next i
        On Error GoTo 0
    End Sub

    Public Sub Table_Output(ByRef NomTab As String, Optional ByRef periph As e_Periph_graph = e_Periph_graph.ecran, Optional ByRef ajndc As Boolean = False)
        Dim rc As Integer
        Dim Mr As RTFENGINECOMLib.GrRtfDocumentEngine
        Select Case periph
            Case e_Periph_graph.tableur
                ' A stored spreadsheet path whose file no longer exists is cleared, so
                ' ExportExcel_CHG gets a chance to supply a new one.
                If (FullPathExcel > "") Then If Not FichierExiste(FullPathExcel, True) Then FullPathExcel = ""
                If FullPathExcel = "" Then Call ExportExcel_CHG()
                If FullPathExcel = "" Then Exit Sub
                rc = Shell(FullPathExcel, AppWinStyle.MaximizedFocus)

            Case e_Periph_graph.impr
                Call Imprime_Init()

            Case e_Periph_graph.ecran
                NomFicEdit = NomFicPrinter 'duplication
                FileClose(Nued)
                Nued = FreeFile()
                ' With ajndc set, output appends to the existing edit file; otherwise the file is
                ' truncated.
                If ajndc Then
                    FileOpen(Nued, NomFicEdit, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                Else
                    FileOpen(Nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                End If
        End Select

        ' With an empty NomTab, the NbTab and TabTab already loaded are reused. table_obj takes
        ' the last three characters of the name.
        If NomTab > vbNullString Then 'on ne veut pas les mots cles
            table_obj = Right(NomTab, 3)
            Call tab_load(NomTab, NbTab, TabTab)
        End If
        Call GDoc_Edit_Table(NbTab, TabTab, periph, Mr)
        Select Case periph
            Case e_Periph_graph.impr
                Call Imprime_Fin()

            Case e_Periph_graph.ecran
                FileClose(Nued)
                ' A LA FERMETURE DE LA FENETRE
                ' OUVERTURE DE L'EDITEUR
                EDITION.ShowDialog()

        End Select

    End Sub

    ''' <summary>
    ''' Builds a tab-separated header line from the ListView1 column texts. NbCol and nucol are left
    ''' set for Clip_AjLine_gosub.
    ''' </summary>
    Private Sub Clip_ini_gosub(ByRef w As String, ByRef frm As Object, ByRef NbCol As Short, ByRef nucol As Short)
        Dim List01 As Object

        w = ""
        List01 = frm.ListView1
        NbCol = List01.Columns.Count
        For nucol = 1 To NbCol
            With List01.Columns(nucol - 1)
                If nucol - 1 > 0 Then
                    w = w & vbTab
                End If
                w = w & .Text
            End With
        Next

    End Sub
    ''' <summary>
    ''' Appends a row starting with vbCr. A missing subitem gives an empty cell: with NbCol = 3 and
    ''' SubItems.Count = 2, the row is text, tab, subitem 1, tab, empty.
    ''' </summary>
    Private Sub Clip_AjLine_gosub(ByRef w As String, ByRef frm As Object, ByRef i As Short, ByRef NbCol As Short, ByRef nucol As Short)
        Dim List01 As Object
        Dim cellText As String

        List01 = frm.ListView1
        With List01.Items(i)
            w = w & vbCr & .Text
            For nucol = 2 To NbCol
                cellText = ""
                If nucol - 1 < .SubItems.Count Then
                    cellText = .SubItems(nucol - 1).Text
                End If
                w = w & vbTab & cellText
            Next
        End With
    End Sub

    Public Sub GDoc_Edit(Optional ByVal periph As e_Periph_graph = e_Periph_graph.ecran, Optional ByRef ajndc As Boolean = False)
        Dim rtf_objet As RTFENGINECOMLib.GrRtfDocumentEngine = New RTFENGINECOMLib.GrRtfDocumentEngine
        Dim periphRTF As e_periphRTF
        Dim rc As Integer, ajndcRTF As Boolean
        ' uRTF is saved because the PDF case sets it, and it is put back at the end.
        Dim useRTF_sav As Boolean = uRTF
        Dim useRTF As Boolean
        useRTF = False
        Select Case periph
            Case e_Periph_graph.ecran : rc = 998
            Case e_Periph_graph.impr : rc = 1
            Case e_Periph_graph.tableur : rc = 5
            Case e_Periph_graph.PDF : uRTF = True
        End Select
        If uRTF Then
            Select Case periph
                Case e_Periph_graph.tableur
                    MsgBox("Export non prévu des notes au format RTF vers EXCEL")
                    Exit Sub
                Case e_Periph_graph.impr : periphRTF = e_periphRTF.print
                Case e_Periph_graph.ecran : periphRTF = e_periphRTF.editor
                Case e_Periph_graph.PDF : periphRTF = e_periphRTF.PDF
            End Select
            Call Init_EdRTF(rtf_objet, "", "")
        Else
            Select Case periph
                Case e_Periph_graph.tableur
                    If FullPathExcel = vbNullString Or FichierExiste(FullPathExcel, False) = False Then Call ExportExcel_CHG()
                    If FullPathExcel = vbNullString Or FichierExiste(FullPathExcel, False) = False Then Exit Sub
                    rc = Shell(FullPathExcel, AppWinStyle.NormalFocus)

                Case e_Periph_graph.impr
                    Call Imprime_Init()

                Case e_Periph_graph.ecran
                    NomFicEdit = NomFicPrinter
                    Call CloseF(Nued)
                    Nued = FreeFile()
                    ' Appending marks the output as already started and switches GDoc_Build to its
                    ' RTF-style mode.
                    If ajndc Then
                        FileOpen(Nued, NomFicEdit, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                        ajndcRTF = True
                        useRTF = True
                    Else
                        FileOpen(Nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                    End If
            End Select
        End If

        Call GDoc_Build(rtf_objet, ajndcRTF, useRTF, periph)

        If uRTF Then
            ' A print, editor or PDF target reaches Close_EdRTF only when GDoc_Build reported
            ' output; otherwise the result goes to file.
            If Not ajndcRTF Then periphRTF = e_periphRTF.file
            Call Close_EdRTF(rtf_objet, periphRTF)
        Else
            Call CloseF(Nued)
            ' GDoc_Build sets ajndcRTF when it output something, so an empty document ends here.
            If ajndcRTF Then
                Select Case periph
                    Case e_Periph_graph.tableur, e_Periph_graph.exceldde
                        ' In this branch uRTF still holds its saved value, so leaving early skips
                        ' no restore that matters.
                        Call exportexcel("") : Exit Sub
                    Case e_Periph_graph.impr
                        Call Imprime_Fin()
                    Case e_Periph_graph.ecran
                        EDITION.ShowDialog()
                End Select
            End If
        End If
        uRTF = useRTF_sav

    End Sub
#End Region

End Module
