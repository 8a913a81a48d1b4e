Option Strict Off
Option Explicit On

Partial Module tables
	
	''' <summary>
	''' Dispatches one table command for a late-bound form that must expose ListView1 and Refresh.
	''' An unknown command does nothing.
	''' </summary>
	Public Sub Table_Cmd(ByRef frm As Object, ByRef cmd As String)
		Dim FileName_temp As String
		Dim ListView_temp As System.Windows.Forms.ListView
		Dim PeriphRTF_temp As e_periphRTF
		Dim idx As Short
		Dim ix As Short
		Dim R As Short
		Dim SelectedIdx As Short
		Dim ClipTexte As String
		Dim SelectedOnly As Boolean
		Dim ok As Boolean
		Dim Mot_Recherche As String
		Dim SauveActif As Boolean
		
		ClipTexte = ""
		FileName_temp = ""
		Select Case cmd
			
			Case "TAB.PDF"
				' The callee takes the ListView ByRef, so it goes through a typed local. Writing
				' it back makes any reference the callee replaces reach the form.
				ListView_temp = frm.ListView1
				PeriphRTF_temp = e_periphRTF.PDF
				Table_EditerRTF(ListView_temp, PeriphRTF_temp, False)
				frm.ListView1 = ListView_temp
				
			Case "TAB_TOUT.COPIER"
				' Clip_ini_gosub starts the text and sets SelectedIdx and R for the per-row calls.
				' If the list is empty, only that initial text is copied.
				Clip_ini_gosub(ClipTexte, frm, SelectedIdx, R)
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
				For idx = 1 To frm.ListView1.Items.Count
					' ListView items are 0-based, while the loop counts from 1.
					Clip_AjLine_gosub(ClipTexte, frm, idx - 1, SelectedIdx, R)
				Next 
				
				My.Computer.Clipboard.SetText(ClipTexte)
				MainMESSAGE("La table a été copiée dans le presse-papier", False)
				
			Case "TAB_SELEC.COPIER"
				Clip_ini_gosub(ClipTexte, frm, SelectedIdx, R)
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
				For idx = 1 To frm.ListView1.Items.Count
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items(). Cliquez pour plus d'informations.
					If frm.ListView1.Items(idx - 1).Selected Then Clip_AjLine_gosub(ClipTexte, frm, idx - 1, SelectedIdx, R)
				Next 
				
				My.Computer.Clipboard.SetText(ClipTexte)
				MainMESSAGE("La table a été copiée dans le presse-papier", False)
				
			Case "REFRESH"
				' -1 means no column counts as the current sort column after the refresh.
				Table_LastSortColumn = -1
				Aff_TabXXX()
				
			Case "OPTIONS_EDITION"
				RTF_Options.ShowDialog()
				
			Case "TABLE_NOUVEAU"
				Table_Nouveau()
				ListView_temp = frm.ListView1
				Tab_IniAff(ListView_temp)
				frm.ListView1 = ListView_temp
				Aff_TabXXX()
				Table_Caption(frm)
				
			Case "INVERSER_SELECTION"
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
				For idx = 1 To frm.ListView1.Items.Count
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items(). Cliquez pour plus d'informations.
					With frm.ListView1.Items(idx - 1)
						' The first column holds the row's object number. A value of 0 or
						' non-numeric text marks a header row.
						ix = Val(.Text)
						If ix > 0 Then
							.Selected = Not .Selected
						Else
							' Inverting never selects a header row, even if it was unselected
							' before.
							.Selected = False
						End If
					End With
				Next 
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.Refresh. Cliquez pour plus d'informations.
				frm.Refresh()
				
			Case "SELECTION_TOUT"
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
				For idx = 1 To frm.ListView1.Items.Count
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items(). Cliquez pour plus d'informations.
					With frm.ListView1.Items(idx - 1)
						' Selects every data row and clears any header row that was selected.
						ix = Val(.Text)
						.Selected = ix > 0
					End With
				Next 
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.Refresh. Cliquez pour plus d'informations.
				frm.Refresh()
				
			Case "SELECTION_AUCUN"
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
				For idx = 1 To frm.ListView1.Items.Count
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items(). Cliquez pour plus d'informations.
					frm.ListView1.Items(idx - 1).Selected = False
				Next 
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.Refresh. Cliquez pour plus d'informations.
				frm.Refresh()
				
			Case "FILTRE_SELECTION"
				' A null or empty name means no filter is loaded, so nothing is selected.
				If FTR_NomFic > "" Then
					SauveActif = Ftr_Actif
					' The filter is forced active so FTR_AffObj evaluates each row against it,
					' even while display filtering is off.
					Ftr_Actif = True
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items.Count. Cliquez pour plus d'informations.
					For idx = 1 To frm.ListView1.Items.Count
						'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.ListView1.Items(). Cliquez pour plus d'informations.
						With frm.ListView1.Items(idx - 1)
							ix = Val(.Text)
							' Rows whose leading number is 0 or not numeric are headers, and
							' headers are never selected.
							If ix > 0 Then '0 = Entete
								'UPGRADE_WARNING: La valeur par défaut des éléments de tableau n'a pas été modifiée. Cliquez pour plus d'informations.
								.Selected = FTR_AffObj((ix))
							End If
						End With
					Next 
					'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet frm.Refresh. Cliquez pour plus d'informations.
					frm.Refresh()
					' Restores the user's active/inactive state, so this command changes only the
					' selection and not the filter mode.
					Ftr_Actif = SauveActif
				End If
				
			Case "FILTRE_EDITER"
				' With no filter loaded, the user is asked to open one first. The name is checked
				' again because that dialog can leave it empty.
				If FTR_NomFic = "" Then ftr_ouvrir_gosub(FileName_temp, SelectedOnly, frm)
				If FTR_NomFic > "" Then
					Filtre_Modifier()
					Aff_TabXXX()
				End If
				
			Case "FILTRE_DECHARGER"
				If FTR_NomFic > "" Then
					FTR_NomFic = ""
					Ftr_Actif = False
					OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				End If
				
			Case "INIT_MNU"
				' Only resyncs the filter-dependent state and leaves every flag unchanged.
				OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				
			Case "FILTRE_SAUVER_SOUS"
				' The extension is built from rac and table_obj, so each table object gets its own
				' kind of filter file.
				Mot_Recherche = rac & "_FTR" & table_obj
				FileName_temp = ""
				' The current filter name is offered as the default only when StrRight accepts it
				' against that extension.
				If StrRight(FTR_NomFic, Mot_Recherche, False) Then FileName_temp = FTR_NomFic
				FileName_temp = Main_ShowSave(FileName_temp, "#-697# noeuds|*." & Mot_Recherche, Mot_Recherche, "#-697#/Sauver sous", dSTANDARD)
				If FileName_temp > "" Then
					Filtre_Sauver(FileName_temp)
					OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				End If
				
			Case "FILTRE_MODIFIER"
				Filtre_Modifier()
				Aff_TabXXX()
				
			Case "FILTRE_INACTIF", "FILTRE_DESACTIVER"
				Ftr_Actif = False
				OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				
			Case "FILTRE_ACTIF", "FILTRE_ACTIVER"
				Ftr_Actif = True
				OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				
			Case "FILTRE_NOUVEAU"
				FileName_temp = Filtre_Init_CMdia(2050, "#-697#/Nouveau", e_Mode_CMDialog.ShowSave)
				If FileName_temp > "" Then
					' Choosing an existing file loads its conditions rather than discarding them.
					' A new name starts with zero conditions.
					If FichierExiste(FileName_temp, False) Then
						Filtre_Charger(FileName_temp)
					Else
						FTR_NomFic = FileName_temp
						FTR_NbCond = 0
					End If
					Filtre_Modifier()
					OnChange_Ftr_Actif_gosub(SelectedOnly, frm)
				End If
				
			Case "FILTRE_OUVRIR"
				ftr_ouvrir_gosub(FileName_temp, SelectedOnly, frm)
				
			Case "EXCEL"
				Table_Output("", e_Periph_graph.tableur, False)
				
			Case "OPT_TAB"
				OPT_TAB.ShowDialog()
				ListView_temp = frm.ListView1
				Tab_Ini_Opt(ListView_temp)
				frm.ListView1 = ListView_temp
				
			Case "AIDE_GEN_TABLE"
				CMN_AppelAide_TabDoc("GEN_TABLE")
				
			Case "VAL_DEFAUT"
				Table_IniDef()
				ListView_temp = frm.ListView1
				Tab_IniAff(ListView_temp)
				frm.ListView1 = ListView_temp
				Aff_TabXXX()
				Table_Caption(frm)
				
			Case "OUVRIR"
				TABLE_ouvrir()
				' An ML_retour of 0 stops here, so the menu and display stay as they were.
				If ML_retour = 0 Then Exit Sub
				Tables_AffMnuDer(frm)
				ListView_temp = frm.ListView1
				Tab_IniAff(ListView_temp)
				frm.ListView1 = ListView_temp
				Aff_TabXXX()
				Table_Caption(frm)
				
			Case "ENREG_SOUS"
				ListView_temp = frm.ListView1
				table_enreg_sous(ListView_temp, "")
				frm.ListView1 = ListView_temp
				Tables_AffMnuDer(frm)
				
			Case "IMPRIMER"
				If uRTF Then
					ListView_temp = frm.ListView1
					Table_EditerRTF(ListView_temp, e_periphRTF.print, False)
					frm.ListView1 = ListView_temp
				Else
					ListView_temp = frm.ListView1
					Table_Imprimer(ListView_temp, "", MSComDlg.PrinterOrientationConstants.cdlPortrait)
					frm.ListView1 = ListView_temp
				End If
				
			Case "IMPRIMER_LANDSCAPE"
				If uRTF Then
					ListView_temp = frm.ListView1
					Table_EditerRTF(ListView_temp, e_periphRTF.print, True)
					frm.ListView1 = ListView_temp
				Else
					ListView_temp = frm.ListView1
					Table_Imprimer(ListView_temp, "", MSComDlg.PrinterOrientationConstants.cdlLandscape)
					frm.ListView1 = ListView_temp
				End If
				
			Case "IMPRIMER_PORTRAIT"
				If uRTF Then
					ListView_temp = frm.ListView1
					Table_EditerRTF(ListView_temp, e_periphRTF.print, False)
					frm.ListView1 = ListView_temp
				Else
					ListView_temp = frm.ListView1
					Table_Imprimer(ListView_temp, "", MSComDlg.PrinterOrientationConstants.cdlPortrait)
					frm.ListView1 = ListView_temp
				End If
				
			Case "AJ_NDC"
				'Le numero de colonne de la table
				ListView_temp = frm.ListView1
				Table_Editer(ListView_temp, True)
				frm.ListView1 = ListView_temp
				
			Case "EDITER"
				If uRTF Then
					ListView_temp = frm.ListView1
					Table_EditerRTF(ListView_temp, e_periphRTF.editor, RTF_module.RTF_Landscape)
					frm.ListView1 = ListView_temp
				Else
					ListView_temp = frm.ListView1
					Table_Editer(ListView_temp, False)
					frm.ListView1 = ListView_temp
				End If
				
			Case "PROP_TAB"
				ListView_temp = frm.ListView1
				Table_Modifier(ListView_temp)
				frm.ListView1 = ListView_temp
				' The ListView has already been written back, even when ML_retour of 0 skips the
				' redisplay.
				If ML_retour = 0 Then Exit Sub
				Aff_TabXXX()
				Table_Caption(frm)
				
		End Select
	End Sub
End Module
