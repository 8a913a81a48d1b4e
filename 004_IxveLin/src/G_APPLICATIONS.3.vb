' Runs the action named by a menu or button tag on a form that edits one application file
' (NomApplic), held as the item array AppItm(1..NMac) with NumMacro as the selected slot. Some
' tags load, save, reopen or create that file, usually in the order LireApplic, AffiApplic,
' allum(1). Others act on the selected item according to its BoutonPerso type: edit it, send it to
' a spreadsheet or printer, run it, or change its icon or comment. The add and insert tags set a
' type, a dialog title and a file filter, then pass them to ajout, insert, ajoutNUL or InsertNUL.
' Changes to the item list set modif, and testmodif is checked before work that would close or
' replace the current application.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports RTFENGINECOMLib
Partial Friend Class G_APPLICATIONS
	Inherits System.Windows.Forms.Form


	'=======================================================================================================
	Private Sub xcmd(ByRef cmd As String)
		'=======================================================================================================
		''' <summary>
		''' traitement des événements des menus et boutons
		''' </summary>
		''' <param name="cmd">tag de l'événement</param>
		
		Dim fi As String
		Dim fi2 As String
		Dim fqapp As String
		Dim lg_mnu As String
		Dim SFich As String
		Dim npage As Short
        ' Created on every call but used only by the RTF note branches, which open it with
        ' Init_EdRTF and close it with Close_EdRTF on the chosen output.
        Dim EdRTF As New GrRtfDocumentEngine
		Dim prgApp As String
		Dim NumBtn As Integer
		Dim lancAss As String
        Dim typContenu As BoutonPerso.e_TypButtonPerso
		Dim Retour As String
		' True only when the tag was EXEC.NOASKPARA; the Assistant branch of EXEC copies it into
		' NoAskPara.
		Dim flAutoExec As Boolean
		' A local, so it is False on every call unless a *_STD or AFF/INS.AFF branch sets it to
		' True before calling ajout or insert.
		Dim lspecif As Boolean
		
		' The add and insert helpers receive these strings, so each call starts them empty rather
		' than with values left over from an earlier command.
		fi = ""
		lg_mnu = ""
		prgApp = ""
		fqapp = ""
		SFich = ""
		
		flAutoExec = False
		' Turns the variant into a plain EXEC with a flag. Because cmd is ByRef, the caller's
		' variable also reads "EXEC" afterwards.
		If cmd = "EXEC.NOASKPARA" Then
			flAutoExec = True
			cmd = "EXEC"
		End If
		
		' Branches that act on one item index AppItm with NumMacro. Only SUPPRIMER, MODIF.ICONE
		' and MODIF.COMMENT check that NumMacro is above zero first.
		Select Case cmd
			Case "REFRESH" 
				AffiApplic(True)
				
				
			Case "AIDE_G_APPLIC" 
				AppelAide("Gestionnaire d'applications", "")
				
			Case "EDIT.FIC" 
				' Saves before opening the text editor so it sees the current list, then reloads
				' and redisplays so edits made there replace the in-memory items.
				sauvApplic()
				Call Editeur(NomApplic, False)
				LireApplic()
				AffiApplic(False)
				allum(1)
				
				
			Case "AFF_REPORT" 
				
				' View codes used by chg_APPLIC_view here are 1 report, 0 icons, 3 list and 2
				' small icons.
				chg_APPLIC_view(1, True)
				
				
			Case "AFF_ICONS" 
				
				chg_APPLIC_view(0, True)
				
			Case "AFF_LIST" 
				
				chg_APPLIC_view(3, True)
				
			Case "AFF_SMALL_ICONS" 
				
				chg_APPLIC_view(2, True)
				
			Case "EDIT" 
				
				NumBtn = NumMacro
				' fi goes through nom_dAPP before any branch uses it; prgApp holds the item's
				' stored name, which the FicCmb branch edits directly.
				nom_dAPP(fi)
				
				prgApp = AppItm(NumBtn).nom
				
				typContenu = AppItm(NumBtn).type
				
				Select Case typContenu
					Case BoutonPerso.e_TypButtonPerso.UBTN_Cartouche 'édite le cartouche
						' For a Cartouche the editor opens the path returned by FichierDossiers
						' for fi, not fi itself.
						Call Editeur(FichierDossiers(fi, False, True, True), False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Note 'édite la note
						' uRTF chooses between the RTF engine and the plain text note editor; the
						' RTF path ends by sending the document to the editor output.
						If uRTF Then
							Call Init_EdRTF(EdRTF, "", "")
							Call NoteRTF_Editer(fi, EdRTF)
							Call Close_EdRTF(EdRTF, RTF_module.e_periphRTF.editor)
						Else
							Call NoteTXT_Editer(fi, 0, False)
						End If
						
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_FicCmb 
						Call Editeur(prgApp, False)
						
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table 
						Call OuvreTable(fi)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Filtre 
						
						Filtre_Charger(fi)
						Filtre_Modifier()
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						GDoc_FullName = fi
						GDoc_Load()
						G_DOC.ShowDialog()
						
					' Web items have no edit action.
					Case BoutonPerso.e_TypButtonPerso.UBTN_Web
						
					Case Else
						Call Editeur(fi, False)
				End Select
				
			' This is a string range, so any tag sorting between "DER.1" and "DER.9" matches. For
			' "DER.3", Mid(cmd, 5) is "3", Val gives 3, and nuder(3) gives the index used in
			' NomDer.
			Case "DER.1" To "DER.9" 'sélection d'une des 9 dernières applications
				
				npage = nuder(CInt(Val(Mid(cmd, 5))))
				
				NomApplic = NomDer(npage)
				LireApplic()
				AffiApplic(False)
				
				allum(1)
				
			Case "INIT" 
				
				' Clears flagmnuder before loading the current NomApplic.
				flagmnuder = 0
				LireApplic()
				AffiApplic(False)
				
				allum(1)
				
			Case "ENREG_SOUS" 
				With diaSave
					.FileName = ""
					.CheckFileExists = False
					.InitialDirectory = dprg
					.Title = "Sauver l'application en cours sous un autre nom"
					.Filter = "#-627#|*." & rac & "A"
					.DefaultExt = rac & "A"
					' The handler is removed before it is added because AddHandler would otherwise
					' attach it again on each Save As, and it would then run several times per
					' click.
					RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
					AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
					.OverwritePrompt = False
					.ShowDialog()
					' FileName was cleared above, so if the dialog is cancelled fi stays empty and
					' nothing is renamed or saved.
					fi = .FileName
				End With
				If fi > "" Then
					NomApplic = fi
					' The form caption follows the new file name before the save.
					Text = NomApplic
					sauvApplic()
				End If
				
			Case "VALIDER" 
				
				sauvApplic()
				Me.Close()
				' Leaves without refreshmnu because the form is closing.
				Exit Sub
				
			Case "ENREG" 
				
				sauvApplic()
				
			Case "FERMER", "ANNULER" 
				
				' When testmodif returns True the form stays open and the sub ends here.
				If testmodif() Then Exit Sub
				Me.Close()
				Exit Sub
				
			Case "EXCEL" 
				
				NumBtn = NumMacro
				nom_dAPP(fi)
				
				' Only Note, Table and Document items have a spreadsheet output; other types do
				' nothing.
				Select Case AppItm(NumBtn).type
					Case BoutonPerso.e_TypButtonPerso.UBTN_Note
						Call NoteTXT_Editer(fi, 5, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table
						Call Table_Output(fi, GRAPH.e_Periph_graph.tableur, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						GDoc_FullName = fi
						GDoc_Load()
						GDoc_Edit(GRAPH.e_Periph_graph.tableur, False)
						
					Case Else
						
				End Select
				
			Case "IMPRIMER" 
				
				NumBtn = NumMacro
				nom_dAPP(fi)
				
				Select Case AppItm(NumBtn).type
					Case BoutonPerso.e_TypButtonPerso.UBTN_Note
						' Printing follows the EDIT note logic, except that the RTF document is
						' closed to the print output and the text editor gets mode 1.
						If uRTF Then
							Call Init_EdRTF(EdRTF, "", "")
							Call NoteRTF_Editer(fi, EdRTF)
							Call Close_EdRTF(EdRTF, RTF_module.e_periphRTF.print)
						Else
							Call NoteTXT_Editer(fi, 1, False)
						End If
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table
						Call Table_Output(fi, GRAPH.e_Periph_graph.impr, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						GDoc_FullName = fi
						GDoc_Load()
						GDoc_Edit(GRAPH.e_Periph_graph.impr, False)
						
					Case Else
						
				End Select
				
			Case "AJ_NDC" 
				
				NumBtn = NumMacro
				nom_dAPP(fi)
				
				Select Case AppItm(NumBtn).type
					Case BoutonPerso.e_TypButtonPerso.UBTN_Note
						' ajoutNDC is set to -1 before the note editor opens. Tables and documents
						' go to the screen with True as the last argument, where the EXEC and
						' EXCEL paths pass False.
						ajoutNDC = -1
						Call NoteTXT_Editer(fi, 0, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table
						Call Table_Output(fi, GRAPH.e_Periph_graph.ecran, True)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						GDoc_FullName = fi
						GDoc_Load()
						GDoc_Edit(GRAPH.e_Periph_graph.ecran, True)
						
					Case Else
						
				End Select
				
			Case "PROP", "MODIFIER" 'propriétés, modifier l'élément
				
				NumBtn = NumMacro
				nom_dAPP(fi)
				
				' Note, Web, Programme and other unlisted types have no properties action, but the
				' list is still refreshed with AffiApplic(True) below.
				Select Case AppItm(NumBtn).type
					Case BoutonPerso.e_TypButtonPerso.UBTN_Cartouche
						Call Editeur(fi, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
						Call Editeur(fi, False)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Filtre
						
						Call Filtre_Charger(fi)
						Call Filtre_Modifier()
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table
						
						Call OuvreTable(fi)
						
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						
						Call OuvreDocument(fi)
						
				End Select
				
				AffiApplic(True)
				
			Case "EXEC", "CALL" 'exécution d'une commande de l'appli en cours
				'----------------------------------------------------------
				
				NumBtn = NumMacro
				nom_dAPP(fi)
				
				'affiche les données (texte, valeur) de la configuration de l'application
				prgApp = AppItm(NumBtn).nom
				
				Select Case AppItm(NumBtn).type
					Case BoutonPerso.e_TypButtonPerso.UBTN_Cartouche 'cartouche
						TPL_Charger(prgApp)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Note 'note
						Call NoteTXT_Editer(fi, 0, False)
					Case BoutonPerso.e_TypButtonPerso.UBTN_FicCmb 'assistant de combinaisons
						LoadCmb(prgApp, True)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Filtre 'filtre
						Call Filtre_Charger(fi)
						Filtre_Sélection(True, False, False, False)
						' Ftr_Actif is cleared right after the filter selection.
						Ftr_Actif = False
					Case BoutonPerso.e_TypButtonPerso.UBTN_Programme 'lance l'exec
						' Shell is called with Wait set to False, so the program starts and the
						' form continues at once.
						Call Shell(fi, AppWinStyle.NormalFocus, False, -1)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Table 'lance la table
						Call OuvreTable(fi)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Document
						GDoc_FullName = fi
						GDoc_Load()
						GDoc_Edit(GRAPH.e_Periph_graph.ecran, False)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Web
						' Uses the item's titre as the address when it is non-empty, otherwise its
						' nom. IIf evaluates both arguments before choosing.
						Retour = IIf(AppItm(NumBtn).titre > "", AppItm(NumBtn).titre, AppItm(NumBtn).nom)
						Call Ouvrir_Site_Web(Retour)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Affichage 'lance l'affichage des options d'affichage
						' Loads the display options from fi, redraws, then closes this form and
						' skips refreshmnu.
						OPTGRA_Load((fi), 999)
						redess()
						Me.Close()
						Exit Sub
					Case BoutonPerso.e_TypButtonPerso.UBTN_Application
						' Replacing the current application first goes through testmodif, and the
						' sub stops if it returns True.
						If testmodif() Then Exit Sub
						
						NomApplic = fi
						LireApplic()
						AffiApplic(False)
						allum(1)
					Case BoutonPerso.e_TypButtonPerso.UBTN_Assistant
						If testmodif() Then Exit Sub
                        ' Plain EXEC or CALL sets NoAskPara to False, so it is True only for
                        ' EXEC.NOASKPARA.
                        NoAskPara = flAutoExec
						Call ouvreExecMac(fi, "", False)
						Me.Close()
						Exit Sub
					Case BoutonPerso.e_TypButtonPerso.UBTN_Aide
						' A name with no drive colon and no backslash gets dHELP in front. "x.HLP"
						' becomes dHELP & "x.HLP", while "C:\x.HLP" is passed unchanged.
						If InStr(prgApp, ":") = 0 And InStr(prgApp, "\") = 0 Then
							prgApp = dHELP & prgApp
						End If
						Call AppelAideFile(prgApp, AppItm(NumBtn).titre)
						
					Case Else
						
				End Select
				
				'**************************************
				
			Case "OUVRIR.STD" 'Ouvrir une application standard
				
				
				' OUVRIR.STD differs from OUVRIR only in its starting folder (dSTANDARD instead of
				' dprg) and its title.
				SFich = dSTANDARD
				lg_mnu = "#-497# #-722#"
				fi2 = "#-627#|*." & rac & "A"
				fqapp = rac & "A"
				fi = Main_ShowOpen(fi2, fqapp, lg_mnu, "", SFich, "", False, True)
				
				' An empty result from the open dialog leaves the current application loaded.
				If fi > "" Then
					NomApplic = fi
					LireApplic()
					AffiApplic(False)
					
					allum(1)
				End If
				
			Case "OUVRIR" 'sélectionner une application à charger
				SFich = dprg
				lg_mnu = "#-497# #-721#"
				fi2 = "#-627#|*." & rac & "A"
				fqapp = rac & "A"
				fi = Main_ShowOpen(fi2, fqapp, lg_mnu, "", SFich, "", False, True)
				If fi > "" Then
					NomApplic = fi
					LireApplic()
					AffiApplic(False)
					allum(1)
				End If
				
			Case "AJ.NUL" 'ajoute un blanc
				' A blank item is added with all three strings empty and type UBTN_Nul.
				fi = ""
				ajoutNUL(fi, fqapp, prgApp, BoutonPerso.e_TypButtonPerso.UBTN_Nul)
				
			Case "INS.NUL" 'insère un blanc
				
				fi = ""
				InsertNUL(fi, prgApp, fqapp, BoutonPerso.e_TypButtonPerso.UBTN_Nul)
				
			' Each INS.* branch sets the item type, a title and a filter, then calls insert. Each
			' AJ.* branch does the same with fi2 as the filter and calls ajout.
			Case "INS.TPL" 'insère un cartouche
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Cartouche
				lg_mnu = "Insérer #-636#"
				' Both dialogs keep DefaultExt between uses, so each branch sets it again.
				' Clearing it keeps an earlier command's extension from being added to names typed
				' without one.
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				lancAss = "#-636#|*." & rac & "_TPL"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "INS.CMB" 'insère un fichier de combinaisons
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
				lg_mnu = "Insérer un fichier ou un assistant de combinaisons à " & NomApplic
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				lancAss = "Fichiers|*.MLC|Assistants|*.ML_CMB"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "INS.FTR" 'insère un filtre
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Filtre
				lg_mnu = "Insérer #-697#"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				' The trailing * in the pattern also matches longer extensions that start with
				' this one.
				lancAss = "#-698#|*." & rac & "_FTR*"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "INS.NOT" 'insère une note
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Note
				lg_mnu = "Insérer une note à " & NomApplic
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				lancAss = "Notes|*." & rac & "N_*"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
				
			Case "AJ.TPL" 'ajoute un cartouche
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Cartouche
				lg_mnu = "#-442# #-636#"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				fi2 = "#-636#|*." & rac & "_TPL"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.NOT" 'ajoute une note
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Note
				lg_mnu = "#-442# note"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				fi2 = "Notes|*." & rac & "N_*"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.FTR" 'ajoute un filtre
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Filtre
				lg_mnu = "#-442# #-697#"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				fi2 = "#-698#|*." & rac & "_FTR*"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.PRG" 'ajoute un programme (bat, exe, etc.)
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Programme
				lg_mnu = "#-442# logiciel"
				diaOpen.DefaultExt = "EXE"
				diaSave.DefaultExt = "EXE"
				fi2 = "Programmes (*.EXE)|*.EXE|Batchs (*.BAT)|*.BAT"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "INS.PRG" 'ajoute un programme (bat, exe, etc.)
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Programme
				lg_mnu = "Insérer un programme à " & NomApplic
				diaOpen.DefaultExt = "EXE"
				diaSave.DefaultExt = "EXE"
				fi2 = "Programmes (*.EXE)|*.EXE|Batchs (*.BAT)|*.BAT"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, fi2)
				
			Case "AJ.HLP" 'ajoute un fichier d'aide
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Aide
				lg_mnu = "#-442# aide"
				diaOpen.DefaultExt = "HLP"
				diaSave.DefaultExt = "HLP"
				fi2 = "Aide|*.HLP"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.WWW" 'ajoute un site web
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Web
				' lg_mnu is still empty here, so the InputBox has no title. A cancelled or empty
				' entry adds nothing.
				fi = InputBox("nom du site web à ajouter" & cr & "(doit commencer par www. )", lg_mnu)
				If fi > "" Then
					ajoutNUL(fi, fqapp, prgApp, typContenu)
				End If
				
			Case "INS.WWW" 'insère un site web
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Web
				fi = InputBox("nom du site web à insérer" & cr & "(doit commencer par www. )", lg_mnu)
				If fi > "" Then
					InsertNUL(fi, prgApp, fqapp, typContenu)
				End If
				
			Case "AJ.CMB" 'ajoute un fichier de combinaisons
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
				lg_mnu = "#-442# assistant de combinaisons"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				fi2 = "Fichiers|*.MLC|Assistants|*.ML_CMB"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.TAB" 'ajoute une table
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Table
				lg_mnu = "#-442# #-711#"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				fi2 = "#-711#|*." & rac & "TAB*"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
			Case "AJ.DOC" 'ajoute un document
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Document
				lg_mnu = "#-442# document"
				diaOpen.DefaultExt = rac & "D"
				diaSave.DefaultExt = rac & "D"
				fi2 = "Documents|*." & rac & "D"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
				
			Case "INS.TAB" 'insère une table
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Table
				lg_mnu = "Insérer #-710#"
				diaOpen.DefaultExt = ""
				diaSave.DefaultExt = ""
				lancAss = "#-711#|*." & rac & "TAB*"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "INS.DOC" 'insère un document
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Document
				lg_mnu = "Insérer document"
				diaOpen.DefaultExt = rac & "D"
				diaSave.DefaultExt = rac & "D"
				lancAss = "Documents|*." & rac & "D"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "AJ.AFF" 'ajoute un affichage
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Affichage
				lg_mnu = "#-442# #-501#"
				diaOpen.DefaultExt = rac & "G"
				diaSave.DefaultExt = rac & "G"
				' lspecif is the only difference between the *_STD branches and their plain twins,
				' apart from AJ.APP_STD and INS.ASS_STD.
				lspecif = True
				fi2 = "#-501#|*." & rac & "G"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
				
			Case "AJ.ASS_STD" 'ajoute un assistant
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Assistant
				lg_mnu = "#-442# #-624#"
				diaOpen.DefaultExt = rac & "M"
				diaSave.DefaultExt = rac & "M"
				lspecif = True
				' Filtre_SousAss is added to the end of the assistant filter string.
				fi2 = "#-625#|*." & rac & "M" & Filtre_SousAss
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
			Case "AJ.ASS" 'ajoute un assistant
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Assistant
				lg_mnu = "#-442# #-624#"
				diaOpen.DefaultExt = rac & "M"
				diaSave.DefaultExt = rac & "M"
				fi2 = "#-625#|*." & rac & "M" & Filtre_SousAss
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
			Case "AJ.APP_STD" 'ajoute une autre application
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Application
				lg_mnu = "Insérer #-626#"
				diaOpen.DefaultExt = rac & "A"
				diaSave.DefaultExt = rac & "A"
				lspecif = True
				fi2 = "#-627#|*." & rac & "A"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
			Case "AJ.APP" 'ajoute une autre application
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Application
				lg_mnu = "Insérer #-626#"
				diaOpen.DefaultExt = rac & "A"
				diaSave.DefaultExt = rac & "A"
				fi2 = "#-627#|*." & rac & "A"
				ajout(lspecif, SFich, fi, fi2, prgApp, fqapp, lg_mnu, typContenu)
			Case "INS.HLP" 'insère un fichier d'aide
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Aide
				lg_mnu = "Insérer aide"
				diaOpen.DefaultExt = rac & "M"
				diaSave.DefaultExt = rac & "M"
				lancAss = "Aide|*.HLP"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, lancAss)
				
			Case "INS.AFF" 'insère un affichage
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Affichage
				lg_mnu = "Insérer #-501#"
				diaOpen.DefaultExt = rac & "G"
				diaSave.DefaultExt = rac & "G"
				lspecif = True
				fi2 = "#-501#|*." & rac & "G"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, fi2)
				
			Case "INS.ASS_STD"
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Assistant
				lg_mnu = "Insérer #-624#"
				diaOpen.DefaultExt = rac & "M"
				diaSave.DefaultExt = rac & "M"
				lspecif = True
				fi2 = "#-625#|*." & rac & "M" & Filtre_SousAss
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, fi2)
			Case "INS.ASS"
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Assistant
				lg_mnu = "Insérer #-624#"
				diaOpen.DefaultExt = rac & "M"
				diaSave.DefaultExt = rac & "M"
				fi2 = "#-625#|*." & rac & "M" & Filtre_SousAss
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, fi2)
			Case "INS.APP" 'insère une autre application
				typContenu = BoutonPerso.e_TypButtonPerso.UBTN_Application
				lg_mnu = "Insérer #-626#"
				diaOpen.DefaultExt = rac & "A"
				diaSave.DefaultExt = rac & "A"
				fi2 = "#-627#|*." & rac & "A"
				insert(lspecif, SFich, fi, prgApp, fqapp, typContenu, lg_mnu, fi2)
				
			Case "SUPPRIMER" 'supprime l'élément
				If NumMacro > 0 Then
					
					' Builds the phrase for the confirmation message. Cartouche is not listed, so
					' for that type prgApp stays empty.
					NumBtn = NumMacro
					
					Select Case AppItm(NumBtn).type
						Case BoutonPerso.e_TypButtonPerso.UBTN_Note
							prgApp = "la note " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
							prgApp = "le fichier de combinaisons " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Filtre
							prgApp = "#-697# " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Web
							prgApp = "le site web " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Table
							prgApp = "#-710# " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Programme
							prgApp = "le programme " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Document
							prgApp = "le document " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Affichage
							prgApp = "les options d'affichage " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Aide
							prgApp = "l'aide " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Application
							prgApp = "#-626# " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Assistant
							prgApp = "#-624# " & AppItm(NumBtn).nom
						Case BoutonPerso.e_TypButtonPerso.UBTN_Nul
							prgApp = "le blanc"
					End Select
					' The user must answer OK; Cancel leaves the list unchanged.
					If MsgBox("Voulez-vous enlever " & MsgNum(prgApp, False) & " ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
						
						' Shifts later items down one slot over the removed one. With NMac = 5 and
						' NumMacro = 2, items 3..5 move to 2..4 and NMac becomes 4. Removing the
						' last item runs no iterations, and NumMacro is then limited to the new
						' NMac.
						For npage = (NumMacro + 1) To NMac
							AppItm(npage - 1) = AppItm(npage)
						Next npage
						NMac = NMac - 1
						If NumMacro > NMac Then NumMacro = NMac
						
						AffiApplic(False)
						' Selects the item now at the old position, or slot 0 when the list has
						' become empty.
						allum(NumMacro)
						
						modif = True
					End If
				End If
				
			Case "MODIF.ICONE" 'modifie l'icone
				npage = 0
				' CInt(True) is -1 and CInt(False) is 0, so npage is nonzero only when an item is
				' selected and has a name. The separate If keeps AppItm(0) from being read when
				' NumMacro is 0.
				If NumMacro > 0 Then npage = CInt(AppItm(NumMacro).nom > "")
				If npage Then
					fi2 = "Dessins (*.BMP)|*.BMP|Icones (*.ICO)|*.ICO"
					fqapp = "ICO"
					lg_mnu = "#-495# icone" & AppItm(NumMacro).nom
					' The picker starts in dprg; an empty result leaves the icon unchanged.
					fi = Main_ShowOpen(fi2, fqapp, lg_mnu, "", dprg, "", False, False)
					If fi > "" Then
						fi2 = ExtractPath(fi)
						
						' An icon stored in dirapplic keeps only its file name. An icon from
						' anywhere else keeps its full path.
						If fi2 = dirapplic Then
							fi = NameFile(fi)
						End If
						
						AppItm(NumMacro).icon = fi
						modif = True
						AffiApplic(False)
						
						
						
					End If
				End If
				
			Case "MODIF.COMMENT" 'modifier le commentaire
				npage = 0
				NumBtn = NumMacro
				' Uses the same flag as MODIF.ICONE: a selected item with a non-empty name.
				If NumMacro > 0 Then npage = CInt(AppItm(NumBtn).nom > "")
				If npage Then
					Select Case AppItm(NumBtn).type
						Case BoutonPerso.e_TypButtonPerso.UBTN_Web
							prgApp = "Rentrer le nom du site internet"
						Case BoutonPerso.e_TypButtonPerso.UBTN_Aide
							prgApp = "Rentrer le nom de rubrique d'aide"
						Case Else
							prgApp = "Rentrer le nouveau commentaire"
					End Select
					' The current titre is the default text. A cancelled or cleared entry returns
					' "", which is ignored, so this path cannot set a titre to blank.
					prgApp = InputBox(prgApp, "Fichier " & AppItm(NumBtn).nom, AppItm(NumBtn).titre)
					If prgApp > "" Then
						AppItm(NumBtn).titre = prgApp
						modif = True
						AffiApplic(False)
						
					End If
				End If
				
			Case "NOUVEAU" 'créer un nouveau cartouche
				' A new application replaces the current one, so unsaved changes go through
				' testmodif first.
				If testmodif() Then Exit Sub
				With diaOpen
					.CheckPathExists = True
					.Title = "Créer une nouvelle application"
					.DefaultExt = rac & "A"
					.FileName = ""
					.Filter = "#-627#|*." & rac & "A"
					.ShowDialog()
					' FileName was cleared above, so cancelling leaves fi empty and keeps the
					' current application.
					fi = .FileName
				End With
				If fi > "" Then
					NomApplic = fi
					TitApplic = ""
					
					' Only slots 1..NMac are cleared before NMac is set to 0. modif is False
					' because the new file has no content yet, and allum(0) leaves nothing
					' selected.
					For npage = 1 To NMac
						AppItm(npage).nom = ""
						AppItm(npage).icon = ""
						AppItm(npage).titre = ""
						AppItm(npage).type = BoutonPerso.e_TypButtonPerso.UBTN_Nul
					Next npage
					NMac = 0
					AffiApplic(False)
					allum(0)
					modif = False
				End If
		End Select
		
		' Reached by every path that does not leave early. VALIDER, FERMER/ANNULER, the Affichage
		' and Assistant runs, and the testmodif aborts do not reach it.
		refreshmnu()
	End Sub
	
End Class
