' Builds a composite document from the GDoc item list. Each item's file is located, then handed by
' its extension to the table, note, MLU or graphic routines, with output going to the RTF engine
' or to the device given by periph. GDoc_Build reports through its ByRef flags whether anything
' was output and whether the last item was text, so a following printed graphic can start on a new
' page. The private helpers write table output by numeric device code (700 RTF, 90 screen, 10
' Excel, 2 printer, 1 file): prn_gosub emits one cell, and fin_ligne_gosub or cr_gosub ends the
' line. For Excel, prn_gosub accumulates tab-separated cells in Lin, which cr_gosub exports and
' clears.
Option Strict Off
Option Explicit On

Imports TalbeTo.CONSTANT
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Partial Module tables

    Public Sub GDoc_Build(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef qq_chose_à_editer As Boolean, _
                          ByRef previous_is_texte As Boolean, Optional ByVal periph As Graph.e_Periph_graph = Graph.e_Periph_graph.ecran)
        Dim rad As String
        Dim NomFic As String
        Dim extORI As String = ""
        Dim MLU_nom As String
        Dim flag_os_gosub As Boolean
        Dim NOM_DOC As String
        Dim path As String = ""
        rad = ""
        Dim ip_GDOC_Count As Short
        Dim rad_racOB As String
        Dim dum As String = ""
        Dim ext As String = ""
        ' NomFic is the master document's directory plus its radical, so a relative item name is
        ' first looked up as a file sharing the master's name prefix.
        DecompNomFic(GDoc_FullName, path, rad, dum, ext)
        NomFic = path & rad
        ' Temporary file that holds the current MLU state; it is saved before the first MLU item
        ' replaces that state and reloaded after the loop.
        MLU_nom = COMMUN.dtrv & "TEMP.MLU"

        For ip_GDOC_Count = 1 To GDOC_Count
            NOM_DOC = GDoc_Item(ip_GDOC_Count)
            ' Only names with no colon or backslash are resolved. The master prefix, then
            ' COMMUN.dSTANDARD, then COMMUN.dprg are tried, and the first existing file wins; if
            ' none exists, the bare name is kept.
            If InStr(NOM_DOC, ":") = 0 And InStr(NOM_DOC, "\") = 0 Then
                If FichierExiste(NomFic & NOM_DOC, False) Then
                    NOM_DOC = NomFic & NOM_DOC
                Else
                    If FichierExiste(COMMUN.dSTANDARD & NOM_DOC, False) Then
                        NOM_DOC = COMMUN.dSTANDARD & NOM_DOC
                    Else
                        If FichierExiste(COMMUN.dprg & NOM_DOC, False) Then
                            NOM_DOC = COMMUN.dprg & NOM_DOC
                        End If
                    End If
                End If
            End If

            Dim dir_doc As String = ""
            Dim rad_doc As String = ""
            Dim num_calc As String = ""
            DecompNomFic(NOM_DOC, dir_doc, rad_doc, num_calc, extORI)
            ' Extensions are compared by prefix, so any extension starting with COMMUN.rac & "TAB"
            ' counts as a tabulated file.
            rad_racOB = COMMUN.rac & "TAB"
            If StrLeft(extORI, rad_racOB, False) Then  ' FICHIER TABULE  ( résultats point, tableau)
                table_obj = Right(NOM_DOC, 3)
                tab_load(NOM_DOC, NbTab, TabTab)
                ' Specs du PIED-DE-PAGE
                Select Case GDoc_ModeFtr(ip_GDOC_Count)
                    Case 0 ' NUL
                        FTR_NomFic = ""
                        Ftr_Actif = False
                    Case 1 ' STANDARD
                        FTR_NomFic = ""
                        Ftr_Actif = True ' le rédacteur utilisera ordre "STA"
                    Case 2 ' FICHIER
                        FTR_NomFic = GDoc_NomFtr(ip_GDOC_Count)
                        Ftr_Actif = True
                End Select
                FTR_NbCond = 0
                If Table_Titre = "" Then Table_Titre = COMMUN.ExtractNameFile(NOM_DOC)
                ' Mode 1 leaves FTR_NomFic empty, so only mode 2 loads a filter file. A mode value
                ' outside 0 to 2 leaves the previous footer settings in place.
                If Ftr_Actif And FTR_NomFic > "" Then Filtre_Charger(FTR_NomFic)
                If uRTF Then ' variable globale poitnant (flag) un contexte RTF
                    ' 700 is the RTF device code tested by cr_gosub and prn_gosub; the RTF engine
                    ' is passed only in this branch.
                    GDoc_Edit_Table(NbTab, TabTab, 700, rtf)
                Else
                    GDoc_Edit_Table(NbTab, TabTab, periph, Nothing)
                End If
                qq_chose_à_editer = True
                previous_is_texte = True
                GoTo Suivant
            End If
            rad_racOB = COMMUN.rac & "N_"
            If StrLeft(extORI, rad_racOB, False) Then  ' FICHIER NOTE
                ajoutNDC = -1
                If uRTF Then ' variable globale poitnant (flag) un contexte RTF
                    NoteRTF_Editer(NOM_DOC, rtf)
                Else
                    NoteTXT_Editer(NOM_DOC, 999, True)
                End If
                qq_chose_à_editer = True
                previous_is_texte = True
                GoTo Suivant
            End If
            If extORI = "MLU" Then  ' Ajouter une page MLU
                ' flag_os_gosub makes the save happen only once, before the first MLU item, so the
                ' state restored after the loop is the one in force when the build started.
                If Not flag_os_gosub Then
                    flag_os_gosub = True
                    save_MLU(MLU_nom)
                End If
                load_MLU(NOM_DOC)
                GoTo Suivant
            End If
            If extORI = COMMUN.rac & "G" Then  ' graphique
                ' Screen and PDF fall through to the RTF rendering after this Select because their
                ' cases are empty. Printer output is handled entirely inside its case, and any
                ' other device skips the graphic.
                Select Case periph
                    Case Graph.e_Periph_graph.ecran
                    Case Graph.e_Periph_graph.PDF
                    Case Graph.e_Periph_graph.impr
                        ' A page break is inserted only when text preceded the graphic. Clearing
                        ' previous_is_texte afterwards lets consecutive printed graphics follow
                        ' without a break.
                        If previous_is_texte Then SautPage()
                        OPTGRA_load(NOM_DOC, False)
                        If GDoc_NomFtr(ip_GDOC_Count) > "" Then
                            Exec_SeqTraçageRTF(GDoc_NomFtr(ip_GDOC_Count), COMMUN.e_SeqDraw_device.Printer, rtf)
                        Else
                            mlgraph(Graph.e_Periph_graph.impr)
                        End If
                        previous_is_texte = False
                        GoTo Suivant
                    Case Else
                        GoTo Suivant
                End Select
                Dim ip_SeqDraw_Page As e_SeqDraw_Page
                Dim ip_SeqDraw_Orientation As e_SeqDraw_Orientation
                Dim ip_SeqDraw_device As e_SeqDraw_device
                ' The global page and orientation are saved here and restored after drawing, so
                ' one item's settings do not carry into the next. For example, a Landscape item
                ' draws with a Full page and any other orientation with Half.
                ip_SeqDraw_Page = COMMUN.SeqDraw_Page
                ip_SeqDraw_Orientation = COMMUN.SeqDraw_Orientation
                ip_SeqDraw_device = e_SeqDraw_device.RTF
                COMMUN.SeqDraw_Orientation = GDoc_Orientation(ip_GDOC_Count)
                If GDoc_Orientation(ip_GDOC_Count) = PrnScrFormat.Landscape Then
                    COMMUN.SeqDraw_Page = e_SeqDraw_Page.Full
                Else
                    COMMUN.SeqDraw_Page = e_SeqDraw_Page.Half
                End If
                OPTGRA_load(NOM_DOC, False)
                ' A non-empty footer name is run as a drawing sequence on the RTF device.
                ' Otherwise the graphic is redrawn and captured into the RTF, with the landscape
                ' flag taken from the item's orientation.
                If GDoc_NomFtr(ip_GDOC_Count) > "" Then
                    Exec_SeqTraçageRTF(GDoc_NomFtr(ip_GDOC_Count), ip_SeqDraw_device, rtf)
                Else
                    redess()
                    rtf_MAINprnscr(rtf, (GDoc_Orientation(ip_GDOC_Count) = PrnScrFormat.Landscape))
                End If
                COMMUN.SeqDraw_Page = ip_SeqDraw_Page
                COMMUN.SeqDraw_Orientation = ip_SeqDraw_Orientation
                qq_chose_à_editer = True
            End If
Suivant:
        Next
        ' Restores the MLU state saved before the first MLU item, undoing every MLU page loaded
        ' during the build.
        If flag_os_gosub Then load_MLU(MLU_nom)
    End Sub

    Private Sub fin_ligne_gosub(ByRef fRTF As Boolean, ByRef periph As Short, ByRef Lin As String, _
                                ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef Printer As COMMUN.ObvaLin)
        ' In RTF mode the row is closed with RTFtab_WriteLine; otherwise cr_gosub performs the
        ' line end for the device code in periph.
        If fRTF Then
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Else
            cr_gosub(periph, Lin, rtf, Printer)
        End If
    End Sub

    Private Sub cr_gosub(ByRef periph As Short, ByRef Lin As String, _
                         ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                         ByRef Printer As COMMUN.ObvaLin)
        ' Device codes not listed produce no line end. The Excel case exports the row built by
        ' prn_gosub and empties Lin, so the next row starts fresh.
        Select Case periph
            Case 700 'c_RTF
                rtfSTL(rtf, 1)
            Case 90 'c_ecran  2009 01 27
                With My.Forms.MainForm.GRAPH
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, "", True, 0.0F)
                End With
            Case 10 'c_EXCEL
                export_line_excel(Lin)
                Lin = ""
            Case 2 'c_PrintEr 2009 05 02
                Printer.Print(New Object() {})
            Case 1 ' vers fichier
                COMMUN.stl()
        End Select
    End Sub

    Private Sub prn_gosub(ByRef col() As t_Column_table, ByRef nutab As Short, ByRef periph _
                          As Short, ByRef icol() As Short, ByRef Lin As String, ByRef NbCar() As Short, ByRef w As String, _
                          ByRef Printer As COMMUN.ObvaLin)
        Dim ch As String = ""

        With col(nutab)
            ' A column with zero Width or zero length is hidden: nothing is written for it on any
            ' device, not even a separator.
            If .Width = 0 Or .length = 0 Then Exit Sub
            If periph <> 700 Then
                ' Non-RTF devices get a field padded to NbCar(nutab) characters, and text longer
                ' than the field is kept whole rather than cut. With NbCar 5 and w "12", right
                ' alignment gives "   12" and left gives "12   ", while centered text passes
                ' unpadded. Any other alignment value leaves five blanks.
                ch = Space(NbCar(nutab))
                Select Case .alignment
                    Case e_alignt_horiz.right
                        If Len(w) <= NbCar(nutab) Then
                            ch = RSet(w, Len(ch))
                        Else
                            ch = w
                        End If
                    Case e_alignt_horiz.left
                        If Len(w) <= NbCar(nutab) Then
                            ch = LSet(w, Len(ch))
                        Else
                            ch = w
                        End If
                    Case e_alignt_horiz.center
                        ch = w
                End Select
            End If
        End With
        Select Case periph
            Case 700 'c_rtf
                ' RTF takes the raw unpadded text, stored only when the column has a positive cell
                ' index.
                If icol(nutab) > 0 Then RTFtab_text(icol(nutab)) = w
            Case 90 'c_ecran 2009 01 27
                With My.Forms.MainForm.GRAPH
                    DrawTextEx(.BackgroundImage, .Font, .ForeColor, ch & " ", False, 0.0F)
                End With
            Case 10 'c_excel
                ' Cells are tab-separated. The first cell of a row gets no leading tab because Lin
                ' was emptied when cr_gosub exported the previous row.
                If Lin > "" Then Lin = Lin & vbTab
                Lin = Lin & ch
            Case 2 'c_PrintEr
                Printer.Write(New Object() {ch & " "})
            Case 1 'c_fichier
                ' File output ends each cell with a semicolon, whereas screen and printer output
                ' append a trailing space.
                COMMUN.Print(COMMUN.Nued, New Object() {ch & ";"})
        End Select

    End Sub

End Module
