' Shows the global material catalogue (NomMateriau, Materiau, NBMATER) in a ListView and lets the
' user mask, recolour, select by type, delete, create or edit materials. Every button, menu item
' and key becomes a command string passed to xcmd, which dispatches on exact names or on prefixes
' carrying a number. Editing goes through the shared ML_val array: entries set to -1 mark which
' materials PROP_MAT should handle, and ML_retour = -1 after the dialog means the list must be
' rebuilt by Aff_TabMat. Row 0 of the list holds units, and each later row's Text is the material
' index, so handlers map rows back to materials even after sorting. After each command, xcmd shows
' or hides the toolbar buttons from the current selection.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports TalbeTo.COMMUN
Imports TalbeTo.METAL
Imports TalbeTo.RTF_module

Friend Class Tab_Mat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of each xcmd call and to True only by QUITTER, just before the
    ''' form closes.
    ''' </summary>
    Dim ExitSub As Boolean
    ''' <summary>
    ''' Last column clicked; ListView1_ColumnClick compares it with the new column to decide whether
    ''' to flip SortOrder.
    ''' </summary>
    Dim LastSortColumn As Short
    ''' <summary>
    ''' Holds a System.Windows.Forms.SortOrder value as Short; it starts Ascending and is copied
    ''' into ListView1.Sorting on each column click.
    ''' </summary>
    Dim SortOrder As Short = System.Windows.Forms.SortOrder.Ascending

    'indice du dernier matériau sélectionné
    Dim derMat As Short

    'N°COLONNES DE LA ListView1 ListView
    Dim nuColNomMat As Byte
    ''' <summary>
    ''' Like nuColNomMat, these column indices are assigned in Tab_Mat_Load, counting up from 1,
    ''' because column 0 holds the material number.
    ''' </summary>
    Dim nucolMASK As Byte
    Dim nuColType As Byte
    Dim nuColE As Byte
    Dim nuColG As Byte
    Dim nuColD As Byte
    Dim nuColFy As Byte
    Dim nuColFu As Byte
    Dim nuColDil As Byte
    Dim nuColCOLOR As Byte
    Dim nuColCoefNu As Byte

    Dim nuColPrix As Byte
    Dim nuColNomExport As Byte
    Dim nucolEC3standard As Byte
    Dim nucolEC3code As Byte

    Private IsInitializing As Boolean = True

    Private Sub Tab_Mat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
        ' INIT runs no command of its own; it only reaches the toolbar refresh at the end of xcmd.
        xcmd("INIT")
    End Sub

    Private Sub Tab_Mat_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        xcmd("INIT")
    End Sub

    Private Sub Tab_Mat_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If IsInitializing Then Return
        ' The arithmetic is done in twips: the combo's right edge ends 200 twips inside the form
        ' width, and the label's right edge ends 50 twips to the left of the combo.
        cmbExport.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Width) - 200 - VB6.PixelsToTwipsX(cmbExport.Width))
        lblExport.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(cmbExport.Left) - 50 - VB6.PixelsToTwipsX(lblExport.Width))
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub Tab_Mat_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Window geometry and column layout are saved under the key "TAB_MAT", the same key
        ' Tab_Mat_Load reads back.
        SetupFormSave(Me)
        SaveListView_setup(ListView1, "TAB_MAT")
        ' Disposing here means no code may touch the form's controls after Close; this is why
        ' QUITTER in xcmd exits before its toolbar refresh.
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHM("FIC_MAT")
    End Sub

    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
        xcmd("NOUVEAU")
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        xcmd("MODIFIER")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SUPPRIMER")
    End Sub

    Private Sub ListView1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        xcmd("INIT")
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Clicking the same column again flips the order; clicking a new column keeps the current
        ' order. Example: Ascending on column 1, click 1 gives Descending, then click 4 keeps
        ' Descending.
        If LastSortColumn = eventArgs.Column Then
            If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                SortOrder = System.Windows.Forms.SortOrder.Descending
            ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then
                SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If

        LastSortColumn = eventArgs.Column

        With ListView1
            .Sorting = SortOrder
            .ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
            .Sort()
        End With

        ' Sorting can change which rows are selected or visible, so the toolbar buttons are
        ' recomputed.
        xcmd("INIT")

    End Sub

    ''' <summary>
    ''' Sets or clears the mask flag on each selected material, saves it in the "CatMat" settings
    ''' under the material's name, and then redraws the list.
    ''' </summary>
    Sub selec_mask(ByVal mask As Boolean)
        Dim i As Short
        Dim n As Short
        With ListView1
            For i = 1 To .Items.Count
                With .Items(i - 1)
                    ' The units row has Text "units", so Val returns 0 and the n > 0 test skips
                    ' it.
                    n = Val(.Text)
                    If .Selected And n > 0 Then
                        Materiau(n).Mask = mask
                        ' CInt(True) is -1 in VB, so -CInt(mask) stores 1 for masked and 0 for
                        ' unmasked.
                        wcfgInt("CatMat", NomMateriau(n), -CInt(mask))
                    End If
                End With
            Next i
        End With
        Aff_TabMat()
    End Sub

    ''' <summary>
    ''' Same as selec_mask, but it covers materials 1 to NBMATER without looking at the list
    ''' selection.
    ''' </summary>
    Sub all_mask(ByVal mask As Boolean)
        Dim i As Short
        For i = 1 To NBMATER
            Materiau(i).Mask = mask
            wcfgInt("CatMat", NomMateriau(i), -CInt(mask))
        Next i
        Aff_TabMat()
    End Sub

    ''' <summary>
    ''' Central dispatcher: exact command names come first, then prefix commands in Case Else;
    ''' anything not recognised goes to Table_Cmd. Every path except QUITTER and a negative colour
    ''' ends with the toolbar refresh at the bottom.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        Dim NbSelec As Short
        Dim n As Short
        Dim type As e_MaterialType
        Dim fic_buf As String
        Dim ed_rtf As RTFENGINECOMLib.GrRtfDocumentEngine
        Dim i As Short
        Dim col As Integer
        his("CMD " & cmd)

        ExitSub = False

        Select Case cmd
            Case "SELEC_MASK_NO" : selec_mask(False)
            Case "SELEC_MASK_YES" : selec_mask(True)
            Case "ALL_MASK_NO" : all_mask(False)

            Case "EDIT_TOUT", "EDIT_SELEC"
                ' A new RTF engine is created for each export and released afterwards; the
                ' document is written to a fixed file name inside the folder disc and then closed
                ' on the editor device.
                ed_rtf = New RTFENGINECOMLib.GrRtfDocumentEngine()
                Dim type_periph As RTF_module.e_periphRTF = e_periphRTF.editor
                Init_EdRTF(ed_rtf, disc & "MELODY - Catalogue des matériaux.RTF")
                RTF_Edit_ListView(ed_rtf, ListView1, StrRight(cmd, "TOUT"))
                Close_EdRTF(ed_rtf, type_periph)
                ed_rtf = Nothing

            Case "SUPPRIMER"
                ' derMat is 0 until a material row has been clicked, so nothing can be deleted
                ' before that.
                If derMat > 0 Then
                    If MsgBox("Veuillez-vous supprimer " & NomMateriau(derMat) & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        If MsgBox("Veuillez-vous VRAIMENT supprimer " & NomMateriau(derMat) & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                            ' Closes the gap by shifting every later material down one slot.
                            ' Example: derMat=3, NBMATER=5 moves 4 to 3 and 5 to 4, then NBMATER
                            ' becomes 4. The catalogue is then saved and redrawn.
                            For i = derMat + 1 To NBMATER
                                NomMateriau(i - 1) = NomMateriau(i)
                                Materiau(i - 1) = Materiau(i)
                            Next i
                            NBMATER = NBMATER - 1
                            MAT_Save()
                            Aff_TabMat()
                        End If
                    End If
                End If

            Case "NOUVEAU"
                ' ML_val is shared with PROP_MAT; for a new material, entry 1 gets 999 and entry 2
                ' gets the index of the last clicked material.
                ML_val(1) = 999
                ML_val(2) = derMat
                PROP_MAT.ShowDialog(Me)
                If ML_retour = -1 Then Aff_TabMat()


            Case "MODIFIER"
                ' Selec_gosub marks each selected material with -1 in ML_val and returns the count
                ' in n. The dialog opens only if at least one real material is selected.
                Selec_gosub(n)
                If n > 0 Then
                    PROP_MAT.ShowDialog(Me)
                    If ML_retour = -1 Then Aff_TabMat()
                End If

            Case "ALL_MODIF"
                ' Unlike the per-selection commands, this calls Mat_raz with -1 instead of 0
                ' before opening the dialog.
                Mat_raz(ML_val, -1)
                PROP_MAT.ShowDialog(Me)
                If ML_retour = -1 Then Aff_TabMat()


            Case "QUITTER"
                ExitSub = True
                Me.Close()
                ' Leaves before the toolbar refresh, because FormClosed has already disposed the
                ' form.
                Exit Sub

            Case "INIT"
            Case "INVERSER.SELECTION"
                ' i is passed by reference and comes back holding the number of selected rows,
                ' which is then shown in the main message area.
                i = 0
                ListViewSelected_Inverse(ListView1, i)
                fic_buf = CStr(i) & " " & wn_selec(i)
                MainMESSAGE(fic_buf)

            Case Else
                ' Colour commands are built by AjMnu_C as "ALL_C" or "SEL_C" followed by the OLE
                ' colour number. ALL first copies every row into the Selec set, SEL only the
                ' selected rows; chgCOLOR then applies the colour to that set.
                If StrLeft(cmd, "ALL_C") Then
                    ListViewALL_2_selec(ListView1)
                    col = StrRight_GetInt(cmd)
                    ' A negative result leaves xcmd early and also skips the toolbar refresh.
                    If col < 0 Then Exit Sub
                    chgCOLOR(col)

                ElseIf StrLeft(cmd, "MODIF_TYPE=") Then

                    ' Built by the "modify all of a type" menu items as "MODIF_TYPE=" plus the
                    ' numeric e_MaterialType value.
                    type = StrRight_GetInt(cmd)
                    xcmd_ModifyAllType(type)

                ElseIf StrLeft(cmd, "MODIFIER.") Then
                    ' Used by double-click as "MODIFIER.<index>". The range check drops 0, such as
                    ' a double-click with no material row clicked, and any index above NBMATER.
                    n = StrRight_GetInt(cmd)
                    If 0 < n And n <= NBMATER Then
                        Mat_raz(ML_val, 0)
                        ML_val(n) = -1
                        PROP_MAT.ShowDialog(Me)
                        If ML_retour = -1 Then Aff_TabMat()
                    End If
                ElseIf StrLeft(cmd, "SEL_C") Then

                    ListViewSelected_2_selec(ListView1)
                    col = StrRight_GetInt(cmd)
                    If col < 0 Then Exit Sub
                    chgCOLOR(col)

                ElseIf wStrLeft(cmd, "ISOLER.TYPE_") Then
                    ' The type number is the one appended to the command by Aj_Mnu_SelTyp; Val
                    ' reads it from cmd after the wStrLeft test.
                    type = Val(cmd)
                    xcmd_IsolateType(type)

                ElseIf wStrLeft(cmd, "AJOUTER.TYPE_") Then
                    type = Val(cmd)
                    xcmd_SelectedType(type, True)

                ElseIf wStrLeft(cmd, "ENLEVER.TYPE_") Then
                    type = Val(cmd)
                    xcmd_SelectedType(type, False)


                Else
                    Table_Cmd(Me, cmd)
                End If

        End Select

        ' Recounts the selection after every command: Properties and Delete are shown only when at
        ' least one material is selected, and New only while there are fewer than 100 materials.
        Selec_gosub(NbSelec)
        imgPROP.Visible = NbSelec <> 0
        imgSUPPRIMER.Visible = NbSelec <> 0
        imgNOUVEAU.Visible = NBMATER < 100
    End Sub

    ''' <summary>
    ''' Marks every material of the given type in ML_val and opens PROP_MAT on them all. If none
    ''' match, a message box is shown instead.
    ''' </summary>
    Sub xcmd_ModifyAllType(ByVal type As e_MaterialType)
        Dim i As Short
        Dim n As Short

        Mat_raz(ML_val, 0)
        For i = 1 To NBMATER
            If Materiau(i).typ = type Then
                ML_val(i) = -1
                n = n + 1
            End If
        Next
        If n Then
            PROP_MAT.ShowDialog(Me)
            If ML_retour = -1 Then Aff_TabMat()
        Else
            ' pas de matériau de type "type"
            MsgBox("il n'existe aucun matériau de type=" & type)
        End If

    End Sub

    ''' <summary>
    ''' With b True, rows of the given type are added to the current selection; with b False they
    ''' are removed. Other rows keep their state, and the units row is always deselected. nSelec
    ''' counts all selected rows afterwards, not only the changed ones.
    ''' </summary>
    Sub xcmd_SelectedType(ByVal type As e_MaterialType, ByVal b As Boolean)
        Dim i As Short
        Dim nSelec As Short
        Dim n As Short
        Dim fic_buf As String

        nSelec = 0

        With ListView1
            For i = 1 To .Items.Count
                With .Items(i - 1)
                    n = CShort(Val(.Text))
                    If n > 0 Then
                        If Materiau(n).typ = type Then .Selected = b
                        If .Selected Then nSelec = nSelec + 1
                    Else
                        .Selected = False
                    End If
                End With
            Next
        End With

        fic_buf = CStr(nSelec) & " " & wn_selec(nSelec)
        MainMESSAGE(fic_buf)

    End Sub

    ''' <summary>
    ''' Makes the selection exactly the materials of the given type. Example: with three timber
    ''' rows, isolating timber selects those three, deselects every other row, and reports 3.
    ''' </summary>
    Sub xcmd_IsolateType(ByVal type As e_MaterialType)
        Dim i As Short
        Dim nSelec As Short
        Dim n As Short
        Dim b As Boolean
        Dim fic_buf As String

        nSelec = 0

        With ListView1
            For i = 1 To .Items.Count
                With .Items(i - 1)
                    n = CShort(Val(.Text))
                    If n > 0 Then
                        b = (Materiau(n).typ = type)
                        .Selected = b
                        If b Then
                            nSelec = nSelec + 1
                        End If
                    Else
                        .Selected = False
                    End If
                End With
            Next
        End With

        fic_buf = CStr(nSelec) & " " & wn_selec(nSelec)
        MainMESSAGE(fic_buf)

    End Sub

    ''' <summary>
    ''' Loops over index 0 to NBMATER of Selec, which the ALL_C or SEL_C handler filled. The
    ''' catalogue is saved and redrawn only if at least one material really changed colour.
    ''' </summary>
    Sub chgCOLOR(ByVal c As Integer)
        Dim n As Short
        Dim ok As Boolean
        For n = 0 To NBMATER
            If Selec(n) Then
                With Materiau(n)
                    If .col <> c Then
                        ok = True
                        .col = c
                    End If
                End With
            End If
        Next n
        If ok Then
            MAT_Save()
            Aff_TabMat()
        End If
    End Sub

    ''' <summary>
    ''' Clears ML_val, then sets ML_val(n) = -1 for each selected material row, using the row Text
    ''' so sorting does not matter. It returns the count through NbSelec, and the units row is never
    ''' counted.
    ''' </summary>
    Private Sub Selec_gosub(ByRef NbSelec As Short)
        Dim i As Short
        Dim n As Short

        Mat_raz(ML_val, 0)

        NbSelec = 0

        With ListView1
            For i = 1 To .Items.Count
                With .Items(i - 1)
                    n = CShort(Val(.Text))
                    If .Selected And n > 0 Then
                        NbSelec = NbSelec + 1
                        ML_val(n) = -1
                    End If
                End With
            Next i
        End With

    End Sub

    Private Sub Tab_Mat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape's key code 27 equals the ASCII ESC character, so the typed character can be
        ' compared with Keys.Escape.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' The Delete key is handled in Tab_Mat_KeyDown.
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Tab_Mat_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim c As ColumnHeader
        Dim i As Short
        Dim j As Short
        Dim js As Short
        Dim ja As Short
        Dim jl As Short
        Dim jAjout As Short
        Dim jEnlev As Short
        Dim nCol As Short
        Dim nType As Short
        Dim MaterialTypes_List() As e_MaterialType

        ' Builds the toolbar below the menu bar. imgEDIT's tooltip describes the three mouse
        ' buttons that imgEDIT_Click tells apart.
        barOutilsInit(ImgQuitter, ICO.ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
        barOutilsAjout(imgPROP, ICO.imgPROP, True, "")
        barOutilsAjout(imgEDIT, ICO.imgNOTE, True, "Edition RTF: G=tout, D=sélection, M=Consulter fichier EN10025")
        barOutilsAjout(imgNOUVEAU, ICO.imgPLUS, True, "Nouveau")
        barOutilsAjout(imgSUPPRIMER, ICO.imgSUPR, True, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
        ' iniLoadForm stays True while the export combo is filled, so
        ' cmbexport_SelectedIndexChanged ignores the selection changes this causes.
        iniLoadForm = True

        Cmb_Ini_FileNames(cmbExport, dprg & "*.cv_mat", Fic_CvMat_Export)
        iniLoadForm = False

        '1 COLONNE PAR ATTRIBUT
        i = 0
        ' The order of these assignments sets the column order: Nom=1, MASK=2, NomExport=3,
        ' Type=4, EC3standard=5, EC3code=6, Densité=7, E=8, G=9, fy=10, fu=11, Prix=12,
        ' Dilatation=13, Couleur=14, Poisson=15.
        i += 1 : nuColNomMat = i
        i += 1 : nucolMASK = i
        i += 1 : nuColNomExport = i
        i += 1 : nuColType = i
        i += 1 : nucolEC3standard = i
        i += 1 : nucolEC3code = i
        i += 1 : nuColD = i
        i += 1 : nuColE = i
        i += 1 : nuColG = i
        i += 1 : nuColFy = i
        i += 1 : nuColFu = i
        i += 1 : nuColPrix = i
        i += 1 : nuColDil = i
        i += 1 : nuColCOLOR = i
        i += 1 : nuColCoefNu = i

        'NBRE TOTAL DE COLONNES
        nCol = i + 1

        ' nCol is the last index plus one because column 0 ("Num") is added as well; with 15
        ' attribute columns this adds 16.
        For j = 1 To nCol
            c = ListView1.Columns.Add("")
        Next j

        Tab_Ini_Opt(ListView1)
        With ListView1
            .View = System.Windows.Forms.View.Details
            With .Columns
                .Item(0).Text = "Num"
                With .Item(nuColNomMat)
                    .Text = "Nom"
                    .Width = 200
                End With
                .Item(nucolMASK).Text = msgout(-435)
                .Item(nuColType).Text = "Type"
                .Item(nucolEC3standard).Text = "EC3standard"
                .Item(nucolEC3code).Text = "EC3code"
                .Item(nuColNomExport).Text = "NomExport"
                With .Item(nuColD)
                    .Text = "Densité"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColE)
                    .Text = "E"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColG)
                    .Text = "G"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColFy)
                    .Text = "fy"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColFu)
                    .Text = "fu"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColDil)
                    .Text = "Coef Dilatation *10e6"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColCOLOR)
                    .Text = "Couleur"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColCoefNu)
                    .Text = "Coef Poisson"
                    .TextAlign = HorizontalAlignment.Right
                End With
                With .Item(nuColPrix)
                    .Text = "Prix"
                    .TextAlign = HorizontalAlignment.Right
                End With
            End With
            .Alignment = ListViewAlignment.Default

        End With

        ' js and ja start at 0 and are advanced by the helpers, so each basic colour gets one item
        ' in the selection colour menu and one in the all-materials colour menu.
        For j = 1 To nBasicColors
            AjMnu_C(js, ja, BasicColors(j))
        Next

        ' The array is sized before Get_MaterialTypes_List fills it and returns the count in
        ' nType; entries are read from index 1.
        ReDim MaterialTypes_List(10)
        Get_MaterialTypes_List(nType, MaterialTypes_List)

        For j = 1 To nType
            Aj_Mnu_SelTyp(jl, jAjout, jEnlev, MaterialTypes_List(j))

        Next

        ' Saved column widths and order are restored only after the columns exist.
        LoadListView_setup(ListView1, "TAB_MAT")
        SetupFormRead(Me)
        ' The list is fitted to the window once here: a window shown at its designed size gets no
        ' Resize after the one InitializeComponent raises.
        Tab_Mat_Resize(Me, EventArgs.Empty)
        ' The list is filled only after the column indices and the export file are set, because
        ' Aff_TabMat reads both.
        Aff_TabMat()
        xcmd("INIT")
    End Sub

    ''' <summary>
    ''' Adds one item for the type to each of the isolate, add and remove submenus. Each command
    ''' string ends with the numeric type that xcmd reads back.
    ''' </summary>
    Sub Aj_Mnu_SelTyp(ByRef iISOLER As Short, ByRef iAJOUTER As Short, ByRef iENLEVER As Short, ByVal Type As e_MaterialType)
        Dim caption As String = MaterialType2Name(Type)
        Aj_Mnu_SelTyp_ISOLER(iISOLER, caption, "ISOLER.TYPE_" & Type)
        Aj_Mnu_SelTyp_AJOUTER(iAJOUTER, caption, "AJOUTER.TYPE_" & Type)
        Aj_Mnu_SelTyp_ENLEVER(iENLEVER, caption, "ENLEVER.TYPE_" & Type)
    End Sub

    Sub Aj_Mnu_SelTyp_ISOLER(ByRef i As Short, ByVal caption As String, ByVal cmd As String)
        createFormMenuItems(mnuSelection_IsolerType, i, caption, cmd)
        i = i + 1
    End Sub

    Sub Aj_Mnu_SelTyp_AJOUTER(ByRef i As Short, ByVal caption As String, ByVal cmd As String)
        createFormMenuItems(mnuSelection_AjouterType, i, caption, cmd)
        i = i + 1
    End Sub

    Sub Aj_Mnu_SelTyp_ENLEVER(ByRef i As Short, ByVal caption As String, ByVal cmd As String)
        createFormMenuItems(mnuSelection_EnleverType, i, caption, cmd)
        i = i + 1
    End Sub

    ''' <summary>
    ''' ColorTranslator.ToOle gives the BGR integer that Materiau().col stores and chgCOLOR
    ''' compares. Example: Color.Red gives 255, so the commands become "SEL_C255" and "ALL_C255".
    ''' </summary>
    Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As Color)
        Dim col As Integer = ColorTranslator.ToOle(c)

        Dim caption As String = Color_2_name(col)

        Aj_MnuSel_C(js, caption, "SEL_C" & col)

        Aj_MnuAll_C(ja, caption, "ALL_C" & col)
    End Sub

    Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        ' IndeX receives the position of the item before the counter moves on.
        IndeX = i
        createFormMenuItems(mnusALL_COLOR, i, caption, COMMANDE)
        i = i + 1
    End Sub

    Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        IndeX = i
        createFormMenuItems(mnusSEL_COLOR, i, caption, COMMANDE)
        i = i + 1
    End Sub

    ''' <summary>
    ''' With i = 0 nothing is inserted, so the first entry already in the submenu is reused; with i
    ''' &gt; 0 a new separator or item is inserted at i + InsertingPos. A caption of "-" makes a
    ''' separator.
    ''' </summary>
    Private Sub createFormMenuItems(ByRef parentItem As ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
        Dim menuSep As Boolean = False

        If caption = "-" Then
            Dim itemSep As New ToolStripSeparator
            If i > 0 Then
                parentItem.DropDownItems.Insert(i + InsertingPos, itemSep)
            End If
            menuSep = True
        Else
            Dim menuItem As New ToolStripMenuItem
            If i > 0 Then
                parentItem.DropDownItems.Insert(i + InsertingPos, menuItem)
            End If
        End If

        ' The item is set up only if that position exists, which covers i = 0 on an empty submenu.
        If parentItem.DropDownItems.Count > i + InsertingPos Then
            With parentItem.DropDownItems(i + InsertingPos)
                .Text = MsgNum1(caption)
                .Tag = COMMANDE
                .Visible = True
                If Not menuSep Then
                    ' The handler is removed before it is added so that an existing item gets only
                    ' one Click subscription.
                    RemoveHandler .Click, AddressOf mnuItem_Click
                    AddHandler .Click, AddressOf mnuItem_Click
                End If
            End With
        End If
    End Sub



    Private Sub mnuItem_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim mnu As ToolStripMenuItem = CType(eventSender, ToolStripMenuItem)
        ' Each dynamic menu item stores its command string in Tag, and clicking it runs that
        ' command through xcmd.
        tag2cmd(mnu.Tag)
    End Sub

    'Exécute la commande représentée par la valeur du tag
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        xcmd(NoBlanc(tag_Renamed))
    End Sub

    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' derMat comes from the last clicked row, so double-clicking without a prior click on a
        ' material does nothing.
        If derMat > 0 Then
            xcmd("MODIFIER." & derMat)
        End If
    End Sub

    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        ' The focused row's Text is the material number; the units row gives 0, which turns off
        ' Delete and double-click editing.
        derMat = Val(eventSender.FocusedItem.Text)
        xcmd("INIT")
    End Sub

    Private Sub Tab_Mat_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier bits above the key code: Shift, Control and Alt are &H10000,
        ' &H20000 and &H40000, so dividing gives 1, 2 or 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list from the global arrays. Row 0 shows units, and each material row's
    ''' Text is its index, which the selection code reads back.
    ''' </summary>
    Sub Aff_TabMat()
        Dim itmX As ListViewItem
        Dim i As Short
        Dim v_euro As Single
        Dim v_txt As String
        Dim txtPRS As String
        Dim txtTMP As String
        Dim txtEC3Steel As String

        lblFicMat.Text = ficMATERIO

        With ListView1

            .Items.Clear()

            '1ère ligne : UNITES
            itmX = .Items.Add("")
            With itmX
                .Text = "units"
                ListView_AddSubItem(itmX, nuColD, Unit_DEN())
                txtPRS = Unit_PRS()
                ListView_AddSubItem(itmX, nuColFy, txtPRS)
                ListView_AddSubItem(itmX, nuColFu, txtPRS)
                ListView_AddSubItem(itmX, nuColE, txtPRS)
                ListView_AddSubItem(itmX, nuColG, txtPRS)
            End With

            '1ère COLONNE POUR LES N°
            For i = 1 To NBMATER
                itmX = .Items.Add("")
                With itmX
                    ' Sorting reorders rows but this Text still names the array slot, which is how
                    ' handlers find Materiau(n).
                    .Text = i
                    ListView_AddSubItem(itmX, nuColNomMat, Trim(NomMateriau(i)))
                    With Materiau(i)
                        ListView_AddSubItem(itmX, nuColType, MaterialType2Name(.typ))
                        ' The mask column is filled only for masked materials, so unmasked rows
                        ' leave it empty.
                        If .Mask Then
                            ListView_AddSubItem(itmX, nucolMASK, msgout(-674))
                        End If
                        txtEC3Steel = ""
                        txtTMP = ""
                        ' The EC3 standard and code columns are filled only for steel; other types
                        ' get empty strings.
                        If .typ = e_MaterialType.steel Then
                            txtEC3Steel = FTengineEC3_Common.SteelStandard_Name(.EC3standard)
                            txtTMP = FTengineEC3_Common.MaterialCode_Name(.EC3code)
                        End If
                        ListView_AddSubItem(itmX, nucolEC3standard, txtEC3Steel)
                        ListView_AddSubItem(itmX, nucolEC3code, txtTMP)

                        ListView_AddSubItem(itmX, nuColNomExport, NomMateriauExport(i))

                        ListView_AddSubItem(itmX, nuColD, valDEN(.d))
                        ListView_AddSubItem(itmX, nuColE, valPRS(.e))
                        ListView_AddSubItem(itmX, nuColG, valPRS(.g))
                        ListView_AddSubItem(itmX, nuColFy, valPRS(.fy))
                        ListView_AddSubItem(itmX, nuColFu, valPRS(.fu))
                        v_euro = .prix
                        ' The sign of prix selects the unit and its absolute value is shown: 12.5
                        ' gives "12.50/kg", -120.5 gives "120.50/m3", and 0 gives a blank.
                        If v_euro <> 0 Then
                            v_txt = frmtBUF(Math.Abs(v_euro), "0.00") & IIf(v_euro >= 0, "/kg", "/m3")
                        Else
                            v_txt = " "
                        End If

                        ListView_AddSubItem(itmX, nuColPrix, v_txt)
                        ' Shows the expansion coefficient times 10^6. Example: 1.2E-05 gives 12,
                        ' and wStrRight is run for both ',' and '.' as the decimal separator.
                        v_txt = VB6.Format(.dil * 1000000.0, "0.###")
                        wStrRight(v_txt, ",")
                        wStrRight(v_txt, ".")
                        ListView_AddSubItem(itmX, nuColDil, v_txt)

                        v_txt = Color_2_name(.col)
                        ListView_AddSubItem(itmX, nuColCOLOR, v_txt)

                        ' Poisson's ratio is worked out as E/(2G) - 1. Example: E=210000 and
                        ' G=81000 give 0.296, shown as "0.30". A G of 0 or less would divide by
                        ' zero or give a meaningless ratio, so a blank is shown instead.
                        If .g > 0 Then
                            v_txt = VB6.Format(.e / (2 * .g) - 1, "0.00")
                        Else
                            v_txt = " "
                        End If
                        ListView_AddSubItem(itmX, nuColCoefNu, v_txt)
                    End With
                End With
            Next i
        End With
    End Sub

    Private Sub ListView1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Leave
        xcmd("INIT")
    End Sub

    Private Sub cmbexport_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbExport.SelectedIndexChanged
        If IsInitializing Then Return
        ' Skips the changes caused by filling the combo during Tab_Mat_Load.
        If iniLoadForm Then Exit Sub

        Dim FicDef As String

        With cmbExport
            FicDef = VB6.GetItemString(cmbExport, .SelectedIndex)
        End With

        ' The export file is reloaded only when the chosen name differs from the current one,
        ' ignoring case. The list is then redrawn so the NomExport column matches the new file.
        If UCase(FicDef) <> UCase(Fic_CvMat_Export) Then
            Load_CvMat_Export(FicDef)
            Aff_TabMat()
        End If

    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        ' DerButtonMouse was recorded in imgEDIT_MouseDown, which runs before Click.
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.MIDDLE
                EC3_ConsulterFichierEN10025()
            Case CONSTANT.e_MouseButton.LEFT
                xcmd("EDIT_TOUT")
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("EDIT_SELEC")
        End Select

    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        ' MouseButtons keeps the buttons at &H100000 and up, so Left gives 1, Right 2 and Middle
        ' 4.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub mnuMAT_quit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMAT_quit.Click
        xcmd("QUITTER")
    End Sub

    Private Sub mnuSelec_Prop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelec_Prop.Click
        xcmd("MODIFIER")
    End Sub

    Private Sub mnuSELEC_Mask_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_Mask_No.Click
        xcmd("SELEC_MASK_NO")
    End Sub

    Private Sub mnuALL_Mask_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Mask_No.Click
        xcmd("ALL_MASK_NO")
    End Sub

    Private Sub mnuSELEC_Mask_Yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_Mask_Yes.Click
        xcmd("SELEC_MASK_YES")
    End Sub

    Private Sub mnuMAT_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMAT_New.Click
        xcmd("NOUVEAU")
    End Sub

    Private Sub mnuSelection_Inverser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelection_Inverser.Click
        xcmd("INVERSER.SELECTION")
    End Sub

    Private Sub mnuALL_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_modify.Click
        xcmd("ALL_MODIF")
    End Sub

    Private Sub mnuALL_Steel_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Steel_Modify.Click
        ' The enum's numeric value is appended; the MODIF_TYPE= branch in xcmd reads it back and
        ' calls xcmd_ModifyAllType.
        xcmd("MODIF_TYPE=" & e_MaterialType.steel)
    End Sub

    Private Sub mnuALL_Timber_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Timber_Modify.Click
        xcmd("MODIF_TYPE=" & e_MaterialType.timber)
    End Sub

    Private Sub mnuALL_Concrete_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Concrete_Modify.Click
        xcmd("MODIF_TYPE=" & e_MaterialType.concrete)
    End Sub

    Private Sub mnuALL_unknown_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_unknown_Modify.Click
        xcmd("MODIF_TYPE=" & e_MaterialType.unknown)
    End Sub

End Class
