' Edits a list of up to 20 filter conditions for a table, shown in ListView1 grouped by level.
' Load copies the shared FTR_NbCond and FTR_Conditions into the local Cond array, and every
' toolbar, menu, key and list event goes through xcmd. Only VALIDER copies the edited array back
' to those globals and saves it to FTR_NomFic. Adding and editing go through nouveau_gosub, which
' hands the condition to the PROP_FTR dialog in the shared Cond_tmp and keeps it only when
' ML_retour is -1. After each change Aff_TabFtr rebuilds the list, and a click on a row sets der,
' the selected condition number read back from the row text.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class Tab_Ftr
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Number of the selected condition, parsed from the last two characters of the clicked row's
	''' text; 0 means nothing usable is selected, e.g. after clicking an "ou" separator row.
	''' </summary>
	Private der As Short
	''' <summary>
	''' List row index of the last clicked item, used to reselect a row after a deletion; it counts
	''' separator rows, so it usually differs from der.
	''' </summary>
	Private index_der As Short
	
	''' <summary>
	''' Subitem column indexes, assigned 1 to 7 in Load; column 0 holds the row label.
	''' </summary>
	Private nuColNiv As Byte
	Private nuColPropNom As Byte
    Private nuColCoef As Byte
    Private nuColPropTitre As Byte
    Private nuColTest As Byte
    Private nuColCompa As Byte
    Private nuColDataType As Byte
    '
	Private NbCond As Short
	''' <summary>
	''' Slots 1 to NbCond hold the conditions being edited; slot 0 is not used, and the add commands
	''' are hidden once NbCond reaches 20.
	''' </summary>
	Private Cond(20) As t_filtre
    ''' <summary>
    ''' While True, Resize skips the relayout.
    ''' </summary>
    Dim IsInitializing As Boolean = True
    ''' <summary>
    ''' The Delete key removes the selected condition through the same SUPPRIMER path as the toolbar
    ''' and menu.
    ''' </summary>
    Private Sub Tab_Ftr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
            Case Else
        End Select
    End Sub
    Private Sub Tab_Ftr_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If IsInitializing Then
            Exit Sub
        End If
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub Tab_Ftr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        SaveListView_setup(ListView1, "TAB_FTR")
        ' The file name is cleared when no such file exists on disk, e.g. for a filter that was
        ' never saved.
        If Not FichierExiste(FTR_NomFic, False) Then
            FTR_NomFic = ""
        End If
        Dispose()
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        xcmd(Table_kEDIT())
    End Sub

    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
        xcmd("AJOUTER")
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        xcmd("MODIFIER")
    End Sub
Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		xcmd("QUITTER")
	End Sub
	
	''' <summary>
	''' Dispatches every command; after any command that does not close the form it recomputes which
	''' modify, delete and add controls are visible.
	''' </summary>
	Private Sub xcmd(ByRef cmd As String)
		Dim b As Boolean
        Dim nom_fic As String
		Dim i, j As Short
		
		Select Case cmd
			
			Case "EDITER"
				NomFicEdit = NomFicPrinter
				
				'UPGRADE_WARNING: FreeFile a été mis à niveau pour renvoyer une Long.
				Nued = FreeFile()
                ' Filtre_Editer writes while channel Nued is open; the file is closed before the
                ' EDITION dialog shows it.
                FileOpen(Nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
				
				Filtre_Editer(True)
				
                FileClose(Nued)
				
				EDITION.ShowDialog()
                FileClose(Nued)
            Case "ENREG_SOUS"

                nom_fic = Filtre_Init_CMdia(2050, "#-697#/" & "Sauver sous", e_Mode_CMDialog.ShowSave)
				
				' A save runs only when a name came back from the dialog; the title is then
				' rebuilt from FTR_NomFic.
				If nom_fic > "" Then
					Filtre_Sauver(nom_fic)
					Text = "Filtre de " & MsgNum(Table_Objet, False) & "(" & FTR_NomFic & ")"
				End If

            Case "AJ_NDC"
                NomFicEdit = NomFicPrinter
                'Ouverture du fichier en mode Append
                'UPGRADE_WARNING: FreeFile a été mis à niveau pour renvoyer une Long.
                Nued = FreeFile()
                ' Same as EDITER, but Append mode adds the listing after what NomFicPrinter
                ' already holds.
                FileOpen(Nued, NomFicEdit, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)

                Filtre_Editer(True)

                FileClose(Nued)

                EDITION.ShowDialog()
                FileClose(Nued)

            Case "AJOUTER"
                ' With a condition selected, the new one starts as a copy of it; otherwise
                ' Cond_tmp keeps whatever it last held. Passing 0 tells nouveau_gosub to append.
                If der > 0 Then
                    Cond_tmp = Cond(der)
                End If
                i = 0
                nouveau_gosub(i)
            Case "SUPPRIMER"
                If der > 0 Then
                    ' Shifts the later conditions down one slot over the deleted one; e.g.
                    ' deleting 2 of 4 moves 3 to 2 and 4 to 3, and NbCond becomes 3.
                    For i = der + 1 To NbCond
                        Cond(i - 1) = Cond(i)
                    Next i
                    NbCond = NbCond - 1
                    Aff_TabFtr()
                    ' Reselects the row at the same list position; its text gives the new der,
                    ' which is 0 if that row is an "ou" separator or the list is now shorter.
                    If index_der < 0 Then
                        index_der = 0
                    End If
                    If index_der < ListView1.Items.Count Then
                        ListView1.Items(index_der).Selected = True
                        der = Val(VB.Right((ListView1.Items(index_der).Text), 2))
                    Else
                        der = 0
                    End If
                End If
            Case "VALIDER"
                ' Only here do the edits reach the shared FTR globals; QUITTER closes without
                ' copying them back.
                FTR_NbCond = NbCond
                For i = 1 To NbCond
                    FTR_Conditions(i) = Cond(i)
                Next i
                Filtre_Sauver(FTR_NomFic)
                Close()
                Exit Sub
            Case "QUITTER"
                Close()
                Exit Sub
            ' String range match for the double-click command: "MODIFIER.3" sorts between
            ' "MODIFIER.01" and "MODIFIER.99", while the bare "MODIFIER" sorts before the range
            ' and falls to the next case. The text after the dot is converted implicitly under
            ' Option Strict Off.
            Case "MODIFIER.01" To "MODIFIER.99"
                i = Mid(cmd, Len("MODIFIER") + 2)
                If 0 < i And i <= NbCond Then
                    Cond_tmp = Cond(i)
                    nouveau_gosub(i)
                End If
            Case "MODIFIER"
                i = der
                If 0 < i And i <= NbCond Then
                    Cond_tmp = Cond(i)
                    nouveau_gosub(i)
                End If
            Case "OPT_TAB"
                OPT_TAB.ShowDialog()
                ' Reapplies the list options the dialog may have changed.
                Ftr_Ini_Opt()
            ' INIT runs no command; it only refreshes the visibility below.
            Case "INIT"
        End Select
        ' CShort(True) is -1, so the bitwise And yields NbCond when a condition is selected and 0
        ' otherwise; e.g. NbCond=3, der=2 gives 3 And -1 = 3, which is True.
        b = NbCond And CShort(der > 0)
        imgPROP.Visible = b
        imgSUPPRIMER.Visible = b
        mnuCondModifier.Visible = b
        mnuCondSuppr.Visible = b

        b = NbCond < 20
        imgNOUVEAU.Visible = b
        mnuCondNouveau.Visible = b

	End Sub
	
	''' <summary>
	''' Opens PROP_FTR on Cond_tmp with nu passed in ML_val(1); on acceptance (ML_retour = -1) it
	''' stores the result in slot nu, or, when nu is 0, in a new slot at the end, updating the
	''' caller's variable through ByRef.
	''' </summary>
	Private Sub nouveau_gosub(ByRef nu As Short)
		' A coefficient of 0 and a level below 1 both become 1, so the dialog opens with usable
		' defaults.
		If Cond_tmp.coef = 0 Then
			Cond_tmp.coef = 1
		End If
		If Cond_tmp.nuniv <= 0 Then
			Cond_tmp.nuniv = 1
		End If
		ML_TabXXX_visible = True
		ML_val(1) = nu
		PROP_FTR.ShowDialog()
		If ML_retour = -1 Then
			If nu = 0 Then
				NbCond = NbCond + 1
				nu = NbCond
			End If
			If nu < 1 Or nu > 20 Then
				Exit Sub
			End If
			Cond(nu) = Cond_tmp
			Aff_TabFtr()
		End If
	End Sub
	
	Private Sub Tab_Ftr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Keys.Enter and Keys.Escape equal the character codes 13 and 27, so they can be
			' compared with the typed character.
			Case System.Windows.Forms.Keys.Enter
                xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
            Case Else
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Tab_Ftr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim hs As System.Windows.Forms.ColumnHeader

        Dim nu, cptcol As Short
        SetupFormRead(Me, "")
        With ICO
            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgVALIDER, .imgSAUVE, True, "")
            barOutilsAjout(imgSUPPRIMER, .imgSUPR, True, "")
            barOutilsAjout(imgNOUVEAU, .imgADD_LIN, True, "")
            barOutilsAjout(imgEDIT, .imgEDIT, True, "")
            barOutilsAjout(imgPROP, .imgPROP, True, "")
        End With
        TabForm_Resize(Me, ListView1, ImgQuitter)
        ' Columns are numbered 1 to 7 in display order; the loop then adds cptcol+1 = 8 headers so
        ' indices 0 to 7 exist.
        cptcol = 0
        cptcol = cptcol + 1
        nuColNiv = cptcol
        cptcol = cptcol + 1
        nuColPropNom = cptcol
        cptcol = cptcol + 1
        nuColPropTitre = cptcol
        cptcol = cptcol + 1
        nuColCoef = cptcol
        cptcol = cptcol + 1
        nuColTest = cptcol
        cptcol = cptcol + 1
        nuColCompa = cptcol
        cptcol = cptcol + 1
        nuColDataType = cptcol
        ' definition des entetes et tailles de colonnes
        For nu = 1 To cptcol + 1
            hs = ListView1.Columns.Add("")
        Next nu
        Text = "Filtre de " & MsgNum(Table_Objet, False) & "(" & FTR_NomFic & ")"
        Ftr_Ini_Opt()
        With ListView1
            .View = System.Windows.Forms.View.Details
            With .Columns
                .Item(0).Text = "Num"
                .Item(nuColNiv).Text = "Niveau"
                .Item(nuColPropNom).Text = "Propriétés/Noms"
                .Item(nuColPropTitre).Text = "Propriétés/Titres"
                .Item(nuColCoef).Text = "Coefficient"
                .Item(nuColTest).Text = "Test"
                .Item(nuColCompa).Text = "Comparateur"
                .Item(nuColDataType).Text = msgout(-632, "", "", "") & "/Données"
            End With
            If APPLIC_HideColumnHeaders Then
                .HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
            Else
                .HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
            End If
        End With

        ' The saved column layout is applied only after the columns exist.
        LoadListView_setup(ListView1, "TAB_FTR")

        ' Edits work on a local copy; the shared conditions change only on VALIDER.
        NbCond = FTR_NbCond
        For nu = 1 To NbCond
            Cond(nu) = FTR_Conditions(nu)
        Next nu
        Aff_TabFtr()

    End Sub

    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SUPPRIMER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
Public Sub mnuAjNDC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjNDC.Click
        xcmd("AJ_NDC")
    End Sub
    Public Sub mnuCondModifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCondModifier.Click
		xcmd("MODIFIER")
	End Sub
    Public Sub mnuCondNouveau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCondNouveau.Click
		xcmd("AJOUTER")
	End Sub
    Public Sub mnuCondSuppr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCondSuppr.Click
		xcmd("SUPPRIMER")
	End Sub
    Public Sub mnuOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptions.Click
        xcmd("OPT_TAB")
    End Sub
	
	''' <summary>
	''' Rebuilds the list level by level from 1 to 10, each level listing its conditions in slot
	''' order. An "ou" row separates levels, and later rows in a level get "et ". E.g. conditions 1
	''' and 3 at level 1 and 2 at level 2 give rows "1", "et 3", "ou", "2". Conditions whose level
	''' is outside 1 to 10 are not listed.
	''' </summary>
	Private Sub Aff_TabFtr()
		Dim hsi As System.Windows.Forms.ListViewItem
		Dim u, j, niv, niv_prec As Short
		Dim chaine As String = ""
		With ListView1
			.Items.Clear()
			niv = 1
			
			Do 
				For u = 1 To NbCond
					If niv = Cond(u).nuniv Then
						' niv_prec starts at 0, so no "ou" row comes before the first group.
						If niv_prec <> niv And niv_prec > 0 Then
							hsi = .Items.Add("")
							hsi.Text = "ou"
						End If
						hsi = .Items.Add("")
						' The condition number ends the text so ListView1_Click can read it back
						' from the last two characters.
						hsi.Text = IIf(niv = niv_prec, "et ", "") & u
						If Cond(u).nuniv = 0 Then
							Cond(u).nuniv = 1
						End If
						ListView_AddSubItem(hsi, nuColNiv, CStr(Cond(u).nuniv))
						ListView_AddSubItem(hsi, nuColPropNom, Cond(u).nom_prop)
                        ListView_AddSubItem(hsi, nuColPropTitre, Cond(u).titre_prop)
						' The coefficient is shown only for data types above 9 or single, integer
						' and boolean; other types leave the column empty.
						Select Case Cond(u).datatype
                            Case Is > 9
								ListView_AddSubItem(hsi, nuColCoef, (Cond(u).coef))
                            Case COMMUN.e_datatype._single, COMMUN.e_datatype._integer, COMMUN.e_datatype._boolean
								ListView_AddSubItem(hsi, nuColCoef, (Cond(u).coef))
							Case Else
								'rien
						End Select
						LibellésComparatif(Cond(u).comparatif, chaine, "")
                        ListView_AddSubItem(hsi, nuColTest, chaine)
                        ListView_AddSubItem(hsi, nuColCompa, Cond(u).comparateur)
						ListView_AddSubItem(hsi, nuColDataType, datatype2str(Cond(u).datatype))
						niv_prec = niv
					End If
				Next u
				niv = niv + 1
			Loop Until niv > 10
		End With
	End Sub
	
	''' <summary>
	''' Applies the grid-line and hot-tracking options; called at load and after the options dialog.
	''' </summary>
	Sub Ftr_Ini_Opt()
        With ListView1
            .GridLines = Ftr_GridLines
            .HotTracking = TableOption_HotTracking
        End With
    End Sub

    Public Sub mnuTableEditer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableEditer.Click
        xcmd("EDITER")
    End Sub
    Public Sub mnuTableEnregSous_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableEnregSous.Click
        xcmd("ENREG_SOUS")
    End Sub

    Public Sub mnuTableQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableQuitter.Click
		xcmd("QUITTER")
	End Sub
	
    Public Sub mnuValider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuValider.Click
        xcmd("VALIDER")
    End Sub
	''' <summary>
	''' Opens the clicked condition for editing through the numbered MODIFIER command.
	''' </summary>
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		If der > 0 Then
			xcmd("MODIFIER." & CStr(der))
		End If
	End Sub
	Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click

		index_der = sender.FocusedItem.Index
		' Right(text, 2) reads the condition number: "et 3" gives " 3" = 3, "12" gives 12, and
		' "ou" gives 0.
		der = Val(VB.Right((sender.FocusedItem.Text), 2))
		' INIT only refreshes control visibility for the new selection.
		xcmd("INIT")
	End Sub
End Class
