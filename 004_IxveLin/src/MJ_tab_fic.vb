' A file-list form: each selected or chosen row of ListView1 stands for an entry of
' BL_Table.LstJFiles, and every button, menu item and key routes a command string into xcmd. xcmd
' either handles the command here (delete, edit, open, notes, send, option dialogs) or passes it
' to tables.Table_Cmd, then refreshes imgOPEN. The field der holds the number of the last clicked
' row. COMMUN.Selec is a shared array filled by Tab2Selec or Tab2SelecType, or by Mat_raz for the
' ALL_ commands, and the batch routines read it afterwards. MouseDown handlers store the pressed
' button in COMMUN.DerButtonMouse so that the following Click handler can choose its action by
' button.
Partial Friend Class MJ_tab_fic
	Inherits System.Windows.Forms.Form

    Private IsInitializing As Boolean  ' TRUE while form is initializing
    ''' <summary>
    ''' Row number read from the text of the last clicked item; 0 means no row has been chosen. It
    ''' is used directly as an index into BL_Table.LstJFiles.
    ''' </summary>
    Private der As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The flag stays up while InitializeComponent builds the controls, so the Resize and
        ' chk_RTF handlers that fire during construction return at once.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The recent-file entries sit in mnuFichier after _ficder_0, so the difference gives a
        ' zero-based position, e.g. _ficder_0 at position 5 and the clicked item at 7 give abs =
        ' 2.
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender)
        Dim toolstripindex As Short = mnuFichier.DropDownItems.IndexOf(_ficder_0)
        Dim abs As Short = Index - toolstripindex
        tables.Table_mnuFicDer((Me), abs)
    End Sub

	Private Sub MJ_tab_fic_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' The table layer is told about the unload before the form releases its resources.
		tables.Table_Form_Unload((0), (Me))
		Me.Dispose()
		
	End Sub

    ''' <summary>
    ''' Wired to the Leave event, so the header value is applied when the combo loses focus, not on
    ''' a click.
    ''' </summary>
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        tables.Table_OnClick_ICmbHeader(ICmbHeader)
    End Sub

	Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
		COMMUN.AppelAide("TAB_FIC", "")
	End Sub

	Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        xcmd("AJ_NDC")
	End Sub

	Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
		xcmd("PROP_TAB")
	End Sub

	Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
		' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
		' division by &H100000 gives 1, 2 or 4 for the button stored in DerButtonMouse.
		Dim Button As Short = eventArgs.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub

	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		xcmd("EDITER")
	End Sub

	Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub

	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd(tables.Table_kIMPR)
	End Sub

	Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub

	Public Sub mnuOPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOPEN.Click
		xcmd("OUVRIR")
	End Sub

	Public Sub mnuSEL_GlobalNote_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSEL_GlobalNote.Click
		xcmd("SELEC_NOTE")
	End Sub

	Private Sub MJ_tab_fic_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Resize
		If IsInitializing Then Exit Sub

        ' Skipped during InitializeComponent because the controls it lays out may not exist yet.
        COMMUN.TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub
	Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
		xcmd("INVERSER")
	End Sub

	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("SELECTION_MAXI")
	End Sub

	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("SELECTION_MINI")
	End Sub

	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		xcmd("MODIFIER")
	End Sub

	Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub

	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		xcmd("QUITTER")
	End Sub

	Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
		xcmd("SUPPRIMER")
	End Sub

	Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        'UPGRADE_WARNING: L'objet ListView1.ColumnHeaders() a un nouveau comportement. Cliquez ICI pour plus d'informations.
        Dim Index As Short = eventArgs.Column
        ' The column index from the event selects the header object passed to the table layer,
        ' which handles the sort.
        tables.Table_ListView1_ColumnClick(ListView1.Columns(Index), ListView1)
    End Sub

	''' <summary>
	''' Central command dispatcher; cmd is ByRef, and the MODIF.n branch reads it. Commands ending
	''' in Exit Sub skip the final MNUrefresh.
	''' </summary>
	Private Sub xcmd(ByRef cmd As String)
        Dim FileVar As String
		Dim Count As Short
		Dim file2 As String
		Dim der_jtype As COMMUN.e_JType = COMMUN.e_JType.Aucun
		Dim es As String
		Dim FileToDel() As String
		
		Select Case cmd
			Case "ALL_SENDTO"
				' The ALL_ variants call Mat_raz with -1 instead of reading the ListView
				' selection, while the SEL_ variants build Selec from the selected rows through
				' Tab2Selec.
				COMMUN.Mat_raz(COMMUN.Selec, -1)
				Call JFiles_SendTo()
			Case "SEL_SENDTO"
				Call Tab2Selec()
				Call JFiles_SendTo()
			Case "SEL_SUPPR_FIC_NOT"
				Call Tab2Selec()
				Call RemoveFile_NOT()
				
			Case "ALL_SUPPR_FIC_NOT"
				COMMUN.Mat_raz(COMMUN.Selec, -1)
				Call RemoveFile_NOT()
				
			Case "SEL_SUPPR_FIC_OPTAFF"
				Call Tab2Selec()
				Call RemoveFile_OPTAFF()
				
			Case "ALL_SUPPR_FIC_OPTAFF"
				COMMUN.Mat_raz(COMMUN.Selec, -1)
				Call RemoveFile_OPTAFF()
				
			Case "ALL_OPTNOT1"
				COMMUN.Mat_raz(COMMUN.Selec, -1)
				COMMUN.OuvreOnglet = 0
				BL_Ed_Opt1.ShowDialog()
			Case "ALL_OPTAFF1"
				COMMUN.Mat_raz(COMMUN.Selec, -1)
                COMMUN.OuvreOnglet = 0
				PROP_TYJ.ShowDialog()
				
			Case "SELEC_OPTAFF1"
				' Tab2SelecType returns how many selected rows have a positive file type; the
				' dialog opens only when there is at least one.
				If Tab2SelecType > 0 Then
					COMMUN.OuvreOnglet = 0
					PROP_TYJ.ShowDialog()
				End If
				
			Case "DER_OPTAFF2"
                If 0 < der Then
                    ' The file type is the integer StrRight_Int takes from the right end of the
                    ' file name; zero or less opens no dialog.
                    der_jtype = COMMUN.StrRight_Int((BL_Table.LstJFiles(der)))
                    If CInt(der_jtype) > 0 Then
                        OptAff_Show(der_jtype)
                    End If

                End If
			Case "DER_OPTNOT2"
                If 0 < der Then
                    der_jtype = COMMUN.StrRight_Int((BL_Table.LstJFiles(der)))
                    If CInt(der_jtype) > 0 Then
                        OptEd_Show(der_jtype)
                    End If
                End If
                
            Case "SELEC_OPTNOT1"
                If Tab2SelecType > 0 Then
                    COMMUN.OuvreOnglet = 0
                    BL_Ed_Opt1.ShowDialog()
                End If
                
            Case "SELEC_NOTE"
                Call Tab2Selec()
                Call SEQNOTE_Exec()
                
            Case "TOUT_NOTE"
                COMMUN.Mat_raz(COMMUN.Selec, -1)
                Call SEQNOTE_Exec()
                
            Case "CHG.DISC"
                ' After the folder changes, the file list is rebuilt and redrawn so that row
                ' numbers match the new LstJFiles.
                COMMUN.ChgDISC()
                Call BL_Table.Ini_LstJFiles()
                Call BL_Table.Aff_TabJFiles()
				
			Case "SUPPRIMER"
				' Uses the last clicked row; the user confirms with a message that contains the
				' file name.
				FileVar = BL_Table.LstJFiles(der)
                If MsgBox(COMMUN.msgout(-1020, FileVar, "", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    'On constitue le tableau des fichiers à supprimer
                    ReDim FileToDel(10)
                    ' Only UTI files and BLF01 to BLF99 files are handled below; any other
                    ' extension leaves Count at 0, so nothing is deleted.
                    Dim ext As String = COMMUN.ExtractExtFile(FileVar, False)

                    Select Case ext
                        Case "UTI"
                            Count = 1
                            FileToDel(Count) = FileVar
                            es = FileVar & ".rtf"
                            If COMMUN.FichierExiste(es, False) = True Then
                                Count = Count + 1
                                FileToDel(Count) = es
                            End If
                            es = FileVar & ".txt"
                            If COMMUN.FichierExiste(es, False) = True Then
                                Count = Count + 1
                                FileToDel(Count) = es
                            End If
                        ' This is a string range, so any extension that sorts between the two
                        ' bounds matches, e.g. "BLF5" falls inside it.
                        Case "BLF01" To "BLF99"
                            Count = 1
                            FileToDel(Count) = FileVar
                            file2 = FileVar
                            ' The Mid statement overwrites the third character from the end:
                            ' "X.BLF03" has length 7, so position 5, the F, becomes G, giving the
                            ' companion "X.BLG03".
                            Mid(file2, Len(file2) - 2, 1) = "G"
                            If COMMUN.FichierExiste(file2, False) = True Then
                                Count = Count + 1
                                FileToDel(Count) = file2
                            End If
                            es = FileVar & ".rtf"
                            If COMMUN.FichierExiste(es, False) = True Then
                                Count = Count + 1
                                FileToDel(Count) = es
                            End If
                            es = FileVar & ".txt"
                            If COMMUN.FichierExiste(es, False) = True Then
                                Count = Count + 1
                                FileToDel(Count) = es
                            End If
                    End Select

                    If Count > 0 Then
                        ' The collected names and their count go to the recycle routine with the
                        ' form handle, and the list is then rebuilt because rows may be gone.
                        Call System_Renamed.w95recycle_ListFichiers(Me.Handle, FileToDel, Count, False)

                        Call Ini_LstJFiles()
                        Call Aff_TabJFiles()
                    End If
                End If
            Case "QUITTER"
                'aucune gestion de l'undo
                Call tables.Table_Quitter(ListView1)
                ' Exit Sub follows because MNUrefresh must not run on a closed form.
                Me.Close()
                Exit Sub

            Case "EDITER"
                'on va éditer avec l'éditeur linguist le fichier
                '-------------------------------------------------
                If der = 0 Then
                    MsgBox("aucun fichier sélectionné")
                    Exit Sub
                End If
                es = BL_Table.LstJFiles(der)
                If COMMUN.FichierExiste(es, True) = False Then Exit Sub

                COMMUN.consultfic(es)
                Aff_TabJFiles()
            Case "MODIFIER"
' Jump target for the MODIF.n branch once it has set der.
mod_label:
                If der = 0 Then
                    MsgBox("aucun fichier sélectionné")
                    Exit Sub
                End If

                If COMMUN.FichierExiste(BL_Table.LstJFiles(der), True) = False Then Exit Sub
                ' The file name left in TabFic_FileToOpen is what the caller opens after this form
                ' closes; Load resets it to empty so that a plain close opens nothing.
                BOLERO1.TabFic_FileToOpen = BL_Table.LstJFiles(der)
                Me.Close()
                Exit Sub

            ' A string range: "MODIF.5" sorts between "MODIF.1" and "MODIF.99999" and matches, as
            ' does any number sent by the double-click handler.
            Case "MODIF.1" To "MODIF." & 99999
                ' "MODIF." is six characters, so Mid from position 7 takes the number, e.g.
                ' "MODIF.12" sets der to 12 before the jump into MODIFIER.
                der = Mid(cmd, 7)
                GoTo mod_label
            Case Else
                ' Every command not listed above (selection, filters, print, Excel, properties) is
                ' handled by the shared table code with this form.
                Call tables.Table_Cmd((Me), cmd)
        End Select
        ' Runs after every command that does not exit early, so imgOPEN follows the current der.
        Call MNUrefresh()

    End Sub

    ''' <summary>
    ''' The loop tallies selected rows with a positive number into locals; the only visible effect
    ''' is that imgOPEN is shown when a row has been clicked.
    ''' </summary>
    Sub MNUrefresh()
        Dim I, MaxB, TypeJF, Item As Integer
        With ListView1
            For I = 1 To .Items.Count
                Item = Val(.Items.Item(I - 1).Text)
                If Item > 0 And .Items.Item(I - 1).Selected Then
                    TypeJF = Item
                    MaxB = MaxB + 1
                End If
            Next
        End With
        imgOPEN.Visible = der > 0
    End Sub

	Private Sub MJ_tab_fic_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		Select Case KeyAscii
            ' The Escape character code is 27, the same value as Keys.Escape, so the character
            ' code can be compared with the key constant.
            Case System.Windows.Forms.Keys.Escape ' KEY ECHAP
                xcmd("QUITTER")
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub MJ_tab_fic_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Cleared first, so closing the form without choosing a file opens nothing.
        BOLERO1.TabFic_FileToOpen = "" ' par défaut on quitte et reste sur ...
		
        ' The table globals are set before Ini_LstJFiles and Tables_IniForm, which run next and
        ' come after them.
        tables.Table_Objet = (-695)
        tables.table_obj = "FIC"
        Call BL_Table.Ini_LstJFiles()

        Call Tables_IniForm(Me)

        ' imgOPEN is added to the toolbar before MNUrefresh decides whether to show it.
        Call COMMUN.barOutilsAjout(imgOPEN, ICO.imgOUVRIR, True, "#-497# #-695#")
        Call MNUrefresh()
	End Sub

	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        If der > 0 Then
            ' Goes through the MODIF.n route, which sets der to the same value and continues as
            ' MODIFIER.
            xcmd("MODIF." & CStr(der))
        End If
	End Sub

    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        ' Val gives 0 for an item whose text does not start with a number, which then counts as no
        ' row chosen.
        der = Val(eventSender.FocusedItem.Text)
        MNUrefresh()
    End Sub
	
	Private Sub MJ_tab_fic_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
            ' The Delete key deletes the last clicked file after confirmation, as the delete
            ' button does.
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
		End Select
	End Sub

	Public Sub mnuALL_GlobalNote_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuALL_GlobalNote.Click
		xcmd("TOUT_NOTE")
	End Sub

    Public Sub mnuToutModifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutModifier.Click
        xcmd("TOUT_MODIFIER")
    End Sub

	Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click

        ' DerButtonMouse was set by imgEXCEL_MouseDown just before this Click; the right button
        ' changes the export settings, and any other button runs the export through the table
        ' layer.
        If COMMUN.DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
            COMMUN.ExportExcel_CHG()

        Else
            xcmd("EXCEL")

        End If
    End Sub

    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        ' Same division as above, so 1 or 2 can be compared with e_MouseButton.
        Dim Button As CONSTANT.e_MouseButton = eventArgs.Button \ &H100000
        COMMUN.DerButtonMouse = Button
    End Sub

    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        COMMUN.ExportExcel_MSG()

    End Sub


	Private Sub imgFTR_Editer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_Editer.Click
		xcmd("FILTRE_EDITER")
	End Sub

	Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
		xcmd(tables.TABLE_imgFTR_activer_Click)
	End Sub

	Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub


	Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
		xcmd("SELECTION_TOUT")
	End Sub

	Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
		xcmd("INVERSER_SELECTION")
	End Sub

	Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
		If IsInitializing Then Exit Sub

		tables.Table_chkRTF_Click((Me))
	End Sub

	Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
		xcmd("OPTIONS_EDITION")
	End Sub

	Public Sub tag2cmd(ByVal MnuTag As String)
		' Tags of menus built at run time are stripped of blanks by NoBlanc before they are
		' dispatched as command names.
		xcmd(NoBlanc(MnuTag))
	End Sub

	Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim eventSender_ As System.Windows.Forms.ToolStripMenuItem = eventSender
		tag2cmd(eventSender_.Tag)
	End Sub

	Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim eventSender_ As System.Windows.Forms.ToolStripMenuItem = eventSender
		tag2cmd(eventSender_.Tag)
	End Sub

    Private Sub mnuChangeFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeFolder.Click
		xcmd("CHG.DISC")
	End Sub

	Private Sub imgOPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgOPEN.Click
		' The right button changes folder and the left button opens the chosen file; any other
		' button does nothing.
		Select Case COMMUN.DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT
				xcmd("CHG.DISC")
				
			Case CONSTANT.e_MouseButton.LEFT
				xcmd("MODIFIER")
				
		End Select
	End Sub

	Private Sub imgOPEN_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgOPEN.MouseDown
        Dim Button As CONSTANT.e_MouseButton = e.Button \ &H100000
		COMMUN.DerButtonMouse = Button
	End Sub

    Public Sub SEQNOTE_Exec()
        Dim I As Short
        Dim PageSuivante As Boolean
        Dim Periph As RTF_module.e_periphRTF
        ' All selected entries are written into this one document.
        Dim DocRTF As RTFENGINECOMLib.GrRtfDocumentEngine = New RTFENGINECOMLib.GrRtfDocumentEngine

        PageSuivante = False
        RTF_module.uRTF = True
        ' The output file is NOTES_JOINTS.RTF in the current folder, COMMUN.disc.
        RTF_module.RTF_OpenDoc(COMMUN.disc & "NOTES_JOINTS.RTF", DocRTF)
        COMMUN.SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
        Try
        ' Selec is read from 1 to NbJFile, so it must already be filled by Tab2Selec or by Mat_raz
        ' with -1.
        For I = 1 To BL_Table.NbJFile
            If COMMUN.Selec(I) <> 0 Then
                ' Each entry is loaded, computed and recentred before its title and report are
                ' written, so the report uses that entry's data.
                BOLERO1.loadDATA(BL_Table.LstJFiles(I))
                COMMUN.MainMESSAGE(COMMUN.Etude, False)
                BOLERO1.ATT_Calcul()
                GRAPH.recadre()
                ' PageSuivante is False for the first entry, so a page break goes only between
                ' entries, never before the first.
                If PageSuivante Then
                    DocRTF.WritePageJump()
                End If
                RTF_module.rtfPtitre(DocRTF, COMMUN.Etude, "", False, False, False, False, False, False)
                BOLERO1.PrnAss(DocRTF)
                PageSuivante = True
            End If
        Next
        Finally
        ' Inside Finally, so the document is closed and handed to the editor even if an entry
        ' fails partway through.
        Periph = RTF_module.e_periphRTF.editor
        RTF_module.Close_EdRTF(DocRTF, Periph)
        ' The cursor is set back whether or not the loop ends normally.
        COMMUN.SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        End Try
    End Sub

	''' <summary>
	''' Unlike Tab2Selec, this marks Selec by file type, not by row: two selected rows both of type
	''' 3 give N = 2 but only Selec(3) = -1. Rows whose number is outside the bounds of Selec are
	''' skipped.
	''' </summary>
	Public Function Tab2SelecType() As Short

        'UPGRADE_WARNING: La résolution de la construction par défaut de l'objet ListView1.ListItems() peut être incorrecte. Cliquez ICI pour plus d'informations.
        Dim der_jtype As COMMUN.e_JType

        Dim I, N, Item As Short

        ' Selec is cleared to 0 first, so only the current selection stays marked.
        Call COMMUN.Mat_raz(COMMUN.Selec, 0)

        With ListView1
            N = 0
            For I = 1 To .Items.Count
                Dim o As ListViewItem = .Items.Item(I - 1)
                Item = Val(o.Text)
                If LBound(COMMUN.Selec) <= Item And Item <= UBound(COMMUN.Selec) Then
                    If .Items.Item(I - 1).Selected Then
                        der_jtype = StrRight_Int(BL_Table.LstJFiles(Item))
                        If CInt(der_jtype) > 0 Then
                            N = N + 1
                            COMMUN.Selec(der_jtype) = -1
                        End If
                    End If
                End If
                o = Nothing
            Next
        End With
        Tab2SelecType = N
    End Function

	''' <summary>
	''' Clears Selec to 0, then sets Selec(n) = -1 for each selected row whose number n lies within
	''' the bounds of Selec, and returns how many were marked. Rows outside the bounds are ignored.
	''' </summary>
	Public Function Tab2Selec() As Short
		
        Dim Item As Short
        Dim I, N As Short

        Call COMMUN.Mat_raz(COMMUN.Selec, 0)

		With ListView1
            N = 0
            For I = 1 To .Items.Count
                Dim o As ListViewItem = .Items.Item(I - 1)
                Item = Val(o.Text)
                If LBound(COMMUN.Selec) <= Item And Item <= UBound(COMMUN.Selec) Then
                    If o.Selected Then
                        N = N + 1
                        COMMUN.Selec(Item) = -1
                    End If
                End If
                o = Nothing
            Next

		End With
		Tab2Selec = N
	End Function

    Private Sub mnuFileEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEdit.Click
        xcmd("EDITER")
    End Sub

    Private Sub mnuSEL_OPTAFF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_OPTAFF1.Click
        xcmd("SELEC_OPTAFF1")
    End Sub

    Private Sub mnuSEL_OPTAFF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_OPTAFF2.Click
        xcmd("DER_OPTAFF2")
    End Sub

    Private Sub mnuSEL_OPTNOT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_OPTNOT1.Click
        xcmd("SELEC_OPTNOT1")
    End Sub

    Private Sub mnuSEL_OPTNOT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_OPTNOT2.Click
        xcmd("DER_OPTNOT2")
    End Sub

    Private Sub mnuALL_OPTAFF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_OPTAFF1.Click
        xcmd("ALL_OPTAFF1")
    End Sub

    Private Sub mnuALL_OPTNOT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_OPTNOT1.Click
        xcmd("ALL_OPTNOT1")
    End Sub

    Private Sub mnuSEL_SUPPR_FIC_OPTAFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_SUPPR_FIC_OPTAFF.Click
        xcmd("SEL_SUPPR_FIC_OPTAFF")
    End Sub

    ''' <summary>
    ''' For each entry marked in Selec, deletes the matching .BLG file, found by replacing every
    ''' case-sensitive ".BLF" with ".BLG" in its name. SommeError counts the files deleted, not
    ''' errors, and the list is rebuilt only when at least one was removed.
    ''' </summary>
    Private Sub RemoveFile_OPTAFF()
        Dim SommeError As Short
        Dim file As String
        Dim I As Short
        SommeError = 0
        For I = 1 To NbJFile
            If Selec(I) <> 0 Then

                file = COMMUN.Replace(LstJFiles(I), ".BLF", ".BLG", 1, -1, CompareMethod.Binary)
                If COMMUN.FichierExiste(file, False) = True Then
                    Kill(file)
                    SommeError = SommeError + 1
                End If
            End If
        Next
        ' The count is always shown, including 0 when nothing matched.
        MainMESSAGE(CStr(SommeError) & " fichiers *.BLG## supprimés", False)
        If SommeError > 0 Then
            Call Ini_LstJFiles()
            Call Aff_TabJFiles()
        End If
    End Sub

    Private Sub mnuALL_SUPPR_FIC_OPTAFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_SUPPR_FIC_OPTAFF.Click
        xcmd("ALL_SUPPR_FIC_OPTAFF")
    End Sub

    Private Sub mnuALL_SUPPR_FICNOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_SUPPR_FICNOT.Click
        xcmd("ALL_SUPPR_FIC_NOT")
    End Sub

    ''' <summary>
    ''' Deletes the .RTF and .TXT companions of each entry marked in Selec, so one entry can add 2
    ''' to the count; the list is rebuilt only if something was deleted.
    ''' </summary>
    Private Sub RemoveFile_NOT()
        Dim SommeError As Short
        Dim file As String
        Dim I As Short
        SommeError = 0
        For I = 1 To NbJFile
            If Selec(I) <> 0 Then

                file = LstJFiles(I) & ".RTF"
                If COMMUN.FichierExiste(file, False) = True Then
                    Kill(file)
                    SommeError = SommeError + 1
                End If
                file = LstJFiles(I) & ".TXT"
                If COMMUN.FichierExiste(file, False) = True Then
                    Kill(file)
                    SommeError = SommeError + 1
                End If
            End If
        Next
        MainMESSAGE(CStr(SommeError) & " fichiers *.BLF##.RTF supprimés", False)
        If SommeError > 0 Then
            Call Ini_LstJFiles()
            Call Aff_TabJFiles()
        End If
    End Sub

    Private Sub mnuSEL_SUPPR_FICNOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_SUPPR_FICNOT.Click
        xcmd("SEL_SUPPR_FIC_NOT")
    End Sub

    Private Sub mnuSELEC_SendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_SendTo.Click
        xcmd("SEL_SENDTO")
    End Sub
    ''' <summary>
    ''' Builds the list of marked files in two passes: the first counts them and exits when there
    ''' are none, the second fills FileList from index 1. The count and list then go to the
    ''' attachment and mail routines.
    ''' </summary>
    Sub JFiles_SendTo()
        Dim I As Short
        Dim Nb As Short
        Dim FileList() As String

        Nb = 0
        For I = 1 To NbJFile
            If Selec(I) <> 0 Then Nb = Nb + 1
        Next
        If Nb = 0 Then Exit Sub

        ' Ten slots beyond the count are reserved, and Add_CommonAttachedFiles receives both the
        ' count and the list before the mail is sent.
        ReDim FileList(Nb + 10)
        Nb = 0
        For I = 1 To NbJFile
            If Selec(I) <> 0 Then
                Nb = Nb + 1
                FileList(Nb) = LstJFiles(I)
            End If
        Next

        Call COMMUN.Add_CommonAttachedFiles(Nb, FileList)
        ' The subject gives the attachment count and the current folder.
        Call COMMUN.SendAnEmail(CStr(Nb) & " attaches du dossier " & COMMUN.disc, "", "", _
      "support@vendor.example", Nb, FileList, True)

    End Sub

    Private Sub mnuALL_SendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_SendTo.Click
        xcmd("ALL_SENDTO")
    End Sub

End Class
