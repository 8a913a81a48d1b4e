' Maintains the list of items (AppItm entries 1 to NMac) of an application and shows them in two
' list views. Application-type entries go to list view 2 and all other types to list view 1.
' Toolbar image clicks forward to the matching menu handlers or to xcmd with a command word.
' AffiApplic rebuilds both lists and the large icon list from AppItm. The add and insert routines
' shift AppItm when needed, fill slot NumMacro through AjoutInsert, raise NMac, redraw, and
' refresh the toolbar through allum; modif records unsaved changes, and testmodif checks it before
' they can be lost.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class G_APPLICATIONS
	Inherits System.Windows.Forms.Form

'---- menu popup ------

	Public Sub chg_APPLIC_view(ByRef view As Short, Optional ByRef ModifModif As Boolean = True)

		Dim Lvx As Short

		' Only list view 1 is compared because both lists are always set to the same view, and
		' modif is raised only on a real change when ModifModif allows it.
		If ListView.Item(1).View <> view And ModifModif Then modif = True

		For Lvx = 1 To 2

			ListView.Item(Lvx).View = view

		Next 

	End Sub

	''' <summary>
	''' Applies the arrangement option and the column header option to both list views.
	''' </summary>
	Public Sub Ini_ListView()
		Dim lx As Short
		For lx = 1 To 2
			With ListView.Item(lx)
				.Alignment = APPLIC_Arrange
				If APPLIC_HideColumnHeaders Then
					.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
				Else
					.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
				End If
			End With
		Next 
	End Sub
	
	Private Sub G_APPLICATIONS_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		Dim sngWidth, sngHeight As Single
		Dim OfFsetTx, OfFsetTx0 As Integer
		Dim OfFsetTy As Integer
		' Resizing is skipped while IsInitializing is set.
		If IsInitializing Then
			Exit Sub
		End If
		OfFsetTx0 = 100
		OfFsetTx = 50
		' Layout is computed in twips and converted back to pixels for each control.
		OfFsetTy = VB6.PixelsToTwipsY(ListView.Item(2).Height)
		With ListView.Item(1)
			.Top = ImgQuitter.Top + ImgQuitter.Height
			.Left = ImgQuitter.Left + VB6.TwipsToPixelsX(50)
			' Subtracts the fixed 1000 margin, the 350 of gaps (100+50+100+100) and the height of
			' list view 2; for example a 6000 form with the list top at 600 and list 2 at 1200
			' leaves 6000-600-1000-350-1200 = 2850.
			sngHeight = VB6.PixelsToTwipsY(MyBase.Height) - VB6.PixelsToTwipsY(.Top) - 1000 - OfFsetTx0 - OfFsetTx - OfFsetTx0 - OfFsetTy - OfFsetTx0
			' A negative result is ignored, so a very small form keeps the previous list height.
			If sngHeight > 0 Then .Height = VB6.TwipsToPixelsY(sngHeight)
			sngWidth = VB6.PixelsToTwipsX(MyBase.Width) - 200
			If sngWidth > 0 Then .Width = VB6.TwipsToPixelsX(sngWidth)
			If .View = System.Windows.Forms.View.LargeIcon Then .Sort()
		End With
		With ListView.Item(2)
			' List view 2 sits under list view 1, 210 twips lower (100+10+100).
			.Top = ListView.Item(1).Top + ListView.Item(1).Height + VB6.TwipsToPixelsY(OfFsetTx0 + 10 + OfFsetTx0)
			.Left = ImgQuitter.Left + VB6.TwipsToPixelsX(50)
			If sngWidth > 0 Then
				.Width = VB6.TwipsToPixelsX(sngWidth)
			End If
			' Uses the view of list view 1, since both lists share one view.
			If ListView.Item(1).View = System.Windows.Forms.View.LargeIcon Then .Sort()
		End With
		
	End Sub

	''' <summary>
	''' Saves the form layout and only list view 1's column setup under the key "G_APPLIC" before
	''' disposing.
	''' </summary>
	Private Sub G_APPLICATIONS_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "")
		SaveListView_setup(ListView.Item(1), "G_APPLIC")
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		mnuHLPndx_Click(mnuHLPndx, New System.EventArgs())
	End Sub

	Private Sub imgDELETE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDELETE.Click
		mnuSup_Click(mnuSup, New System.EventArgs())
	End Sub
	
	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		mnuFicExec_Click(mnuFicExec, New System.EventArgs())
	End Sub

	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd("IMPRIMER")
	End Sub

	Private Sub imgMODIF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMODIF.Click
		xcmd("MODIFIER")
	End Sub

	Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		mnuFicNouveau_Click(mnuFicNouveau, New System.EventArgs())
	End Sub

	Private Sub imgOUVRIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVRIR.Click
		mnuFicOuvrir_Click(mnuFicOuvrir, New System.EventArgs())
	End Sub

	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		mnuFicFermer_Click(mnuFicFermer, New System.EventArgs())
	End Sub

	Private Sub imgSAUVER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAUVER.Click
		' DerButtonMouse is set in the MouseDown handler, which runs before Click, so a right
		' click means "save as" and any other button means "save".
		If DerButtonMouse = e_MouseButton.RIGHT Then
			mnuEnregSous_Click(mnuEnregSous, New System.EventArgs())
		Else
			mnuEnreg_Click(mnuEnreg, New System.EventArgs())
		End If
	End Sub

	Private Sub imgSAUVER_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAUVER.MouseDown
		' MouseButtons values are multiples of &H100000, so the quotient is 1 for left, 2 for
		' right and 4 for middle.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	' célule entête cliquée , Tri suivant Cette colonne
	Private Sub ListView_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView.ColumnClick
		' Finds which of the two list views raised the event so that only that one is sorted.
		Dim Index As Short = ListView.GetIndex(eventSender)
		
		' A second click on the same column reverses the order, and a click on another column
		' keeps the current order; LastSortColumn and SortOrder are shared by both lists.
		If LastSortColumn = eventArgs.Column Then
			If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
				SortOrder = System.Windows.Forms.SortOrder.Descending
			ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then 
				SortOrder = System.Windows.Forms.SortOrder.Ascending
			End If
		End If
		LastSortColumn = eventArgs.Column
		
		
		With ListView.Item(Index)
			.Sorting = SortOrder
			' A new comparer is built on every click for the clicked column.
			.ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
			.Sort()
		End With
	End Sub
	
	'--------------------------------
	'--------------------------------

	Private Sub AffiApplic(Optional ByVal NoChangeView As Boolean = False)
		Dim x As Short
		Dim Item As System.Windows.Forms.ListViewItem
		Dim Inic, NomFic As String
		Dim NomDir As String = ""
		Dim EXT As Short
		Dim ImageIndex As Short
		Dim w As String
		Dim icon As String
		Dim o As String
		Dim u As Short
		Dim imMAC As Short
		Dim FicDate As String
		Inic = ""
		NomFic = ""
		' Vide la listview
		With ListView.Item(1)
			.Items.Clear()
			.SmallImageList = ImageList1
		End With
		With ListView.Item(2)    'messages de la boite de dialogue
			' NbLink counts the entries placed in list view 2 and restarts at zero on each
			' rebuild.
			NbLink = 0
			.Items.Clear()
			.SmallImageList = ImageList1
		End With
		With ImageList2.Images
			' The image list is emptied backwards and refilled with nine stock icons. ImageIndex
			' values 1 to 9 below are 1-based positions in it, hence the ImageIndex - 1 when items
			' are created.
			For x = .Count - 1 To 0 Step -1
				.RemoveAt(x)
			Next 
			
			.Add(ICO.imgLARG_MACRO.Image) ' Macro 1
			.Add(ICO.imgLARG_APPLIC.Image) ' Programme 2
			.Add(ICO.imgLARG_AIDE.Image) ' AIDE 3
			.Add(ICO.imgLARG_OPTAFF.Image) ' Affichage 4
			.Add(ICO.imgLARG_INTERNET.Image) ' Internet 5
			.Add(ICO.imgLARG_TAB.Image) ' TABle 6
			.Add(ICO.imgLARG_DOC.Image) ' DOCument 7
			.Add(ICO.imgLARG_DOC.Image) ' note 8
			.Add(ICO.imgLARG_TPL.Image) ' Template 9
		End With

		ListView.Item(1).LargeImageList = ImageList2
		ListView.Item(2).LargeImageList = ImageList2
		' With NoChangeView the current view is kept; otherwise both lists go back to large icons.
		If Not NoChangeView Then
			ListView.Item(1).View = System.Windows.Forms.View.LargeIcon
			ListView.Item(2).View = System.Windows.Forms.View.LargeIcon
		End If
		For u = 1 To NMac
			imMAC = u
			' This default is replaced for every listed type. Types with ImageIndex 0 (UBTN_Nul
			' and unknown ones) are not shown at all.
			w = UCase(VB.Right(AppItm(imMAC).nom, 3))
			Select Case AppItm(imMAC).type
				Case e_TypButtonPerso.UBTN_Note
					x = InStr(UCase(AppItm(imMAC).nom), UCase("." & rac & "N_"))
					o = ""
					' For a note, the label is the name text starting five characters after the
					' position of the ".<rac>N_" marker, prefixed by message token #-650#.
					If x Then o = Trim(Mid(AppItm(imMAC).nom, x + 5))
					ImageIndex = 7
					w = "#-650# " & o
					EXT = 8
				Case e_TypButtonPerso.UBTN_FicCmb
					ImageIndex = 9
					w = CStr(-598)
					EXT = 0
				Case e_TypButtonPerso.UBTN_Filtre
					ImageIndex = 8
					w = CStr(-697) ' "APPLIC_TYP_FILTRE"
					EXT = 0
				Case e_TypButtonPerso.UBTN_Table
					ImageIndex = 6
					w = CStr(-710) ' "APPLIC_TYP_TABLE"
					EXT = 6
				Case e_TypButtonPerso.UBTN_Nul
					ImageIndex = 0
					EXT = 0
				Case e_TypButtonPerso.UBTN_Document
					ImageIndex = 7
					w = CStr(-772)
					EXT = 7
				Case e_TypButtonPerso.UBTN_Web
					ImageIndex = 5
					w = "Internet"
					EXT = 5
				Case e_TypButtonPerso.UBTN_Programme
					ImageIndex = 1
					w = "Logiciel"
					EXT = 1
				Case e_TypButtonPerso.UBTN_Affichage
					ImageIndex = 4
					w = CStr(-501) ' "APPLIC_TYP_VUE"
					EXT = 4
				Case e_TypButtonPerso.UBTN_Aide
					ImageIndex = 3
					w = "Aide"
					EXT = 3
				Case e_TypButtonPerso.UBTN_Assistant
					ImageIndex = 1
					w = CStr(-624) ' "APPLIC_TYP_ASSISTANT"
					EXT = 1
				Case e_TypButtonPerso.UBTN_Application
					ImageIndex = 2
					w = CStr(-626) ' "APPLIC_TYP_APPLIC"
					EXT = 2
				Case e_TypButtonPerso.UBTN_Cartouche
					ImageIndex = 8
					w = CStr(-636) ' "APPLIC_TYP_CARTOUCHE"
					EXT = 8
				Case Else
					ImageIndex = 0
					EXT = 0
			End Select
			' Negative numbers and #n# tokens in w are turned into the type label by MsgNum.
			w = MsgNum(w, False)
			' colonne type-objet
			If ImageIndex > 0 Then
				' Application entries go to list view 2 and are counted in NbLink, and all others
				' go to list view 1.
				If AppItm(imMAC).type = e_TypButtonPerso.UBTN_Application Then
					Item = ListView.Item(2).Items.Add("")
					' lien hypertext
					
					NbLink = NbLink + 1
					' lien vient d'internet ou de modéle bureau
				Else
					Item = ListView.Item(1).Items.Add("")
				End If
				icon = ""
				If AppItm(imMAC).icon > "" Then
					icon = AppItm(imMAC).icon
					' A bare icon name is looked up in the application folder.
					If InStr(icon, ":") = 0 And InStr(icon, "\") = 0 Then
						icon = dirapplic & icon
					End If
					If Dir(icon) > "" Then
						' The image is copied into a new Bitmap so that the file can be released
						' when the Using block disposes the loaded image.
						Using img As Image = Image.FromFile(icon)
							ImageList2.Images.Add(New Bitmap(img))
						End Using
						' After Add, Count equals the 1-based position of the new image, which
						' fits the ImageIndex - 1 used below.
						ImageIndex = ImageList2.Images.Count
					End If
				End If
				' A web entry's whole name is shown as text rather than being split into drive,
				' folder and file.
				If AppItm(imMAC).type <> e_TypButtonPerso.UBTN_Web Then
					DecompNomFic(AppItm(imMAC).nom, Inic, NomDir, NomFic, "")
				Else
					Inic = ""
					NomDir = ""
					NomFic = AppItm(imMAC).nom
				End If
				With Item
					.ImageIndex = ImageIndex - 1
					.Text = Replace(NomFic, "_", " ", 1, -1, CompareMethod.Binary)
				End With
				ListView_AddSubItem(Item, Col_Titre, AppItm(imMAC).titre)
				ListView_AddSubItem(Item, Col_type, w)
				' A two-digit order such as "09" sorts as text before "10", so sorting this column
				' keeps AppItm order.
				ListView_AddSubItem(Item, Col_Ordre, VB6.Format(imMAC, "00"))
				ListView_AddSubItem(Item, Col_Dir, Inic & NomDir)
				ListView_AddSubItem(Item, Col_Ico, AppItm(imMAC).icon)
				' A web entry has no file date; a file stored by name alone is in the application folder.
				FicDate = AppItm(imMAC).nom
				If Inic & NomDir = "" Then FicDate = dirapplic & FicDate
				' Date and time columns are filled only when their column index is nonzero and the
				' entry is not a web link.
				If col_DATE AndAlso AppItm(imMAC).type <> e_TypButtonPerso.UBTN_Web Then
					ListView_AddSubItem(Item, col_DATE, VB6.Format(FileDateTime(FicDate), "yy/mm/dd"))
				End If
				If col_TIME AndAlso AppItm(imMAC).type <> e_TypButtonPerso.UBTN_Web Then
					ListView_AddSubItem(Item, col_TIME, VB6.Format(FileDateTime(FicDate), "hh:mm"))
				End If
				Select Case AppItm(imMAC).type
					Case e_TypButtonPerso.UBTN_Table, e_TypButtonPerso.UBTN_Filtre
						' For tables and filters the object column shows the last three characters
						' of the name.
						o = UCase(VB.Right(AppItm(imMAC).nom, 3))
					Case Else
						o = ""
				End Select
				ListView_AddSubItem(Item, Col_Obj, o)
			End If
		Next 
		' The caption shows the application file name and adds the title only when it is not
		' blank.
		Me.Text = "Application """ & ExtractNameFile(NomApplic) & """" & IIf(Trim(TitApplic) > "", " : " & TitApplic, "")
	End Sub

	Private Sub AffiDerApplic()
		Dim x As Short
		Dim nombre As Short
		Dim numero As String
		Dim ToolItem As System.Windows.Forms.ToolStripMenuItem

		With mnuFic.DropDownItems
			' On the first call, nine menu items are inserted after _mnuDer_0, and flagmnuder then
			' blocks a second insertion.
			If Not flagmnuder Then
				flagmnuder = -1
				For x = 1 To 9
					ToolItem = New ToolStripMenuItem
					.Insert(x + .IndexOf(_mnuDer_0), ToolItem)
					.Item(x + .IndexOf(_mnuDer_0)).Visible = True
					' Removing before adding keeps a single Click handler on each item.
					RemoveHandler .Item(x + .IndexOf(_mnuDer_0)).Click, AddressOf Me.mnuDer_Click
					AddHandler .Item(x + .IndexOf(_mnuDer_0)).Click, AddressOf Me.mnuDer_Click
				Next
			End If
			nombre = 0
			' Counts recent names in slots 1 to 9 whose last three characters equal rac & "A";
			' only these names are shown.
			For x = 1 To 9
				If VB.Right(UCase(NomDer(x)), 3) = rac & "A" Then
					nombre = nombre + 1
				End If

			Next 
			' The header item stays hidden when no recent name matches.
			.Item(.IndexOf(_mnuDer_0)).Visible = False
			If nombre > 0 Then
				.Item(.IndexOf(_mnuDer_0)).Visible = True
				nombre = 0
				For x = 1 To Nder
					If VB.Right(UCase(NomDer(x)), 3) = rac & "A" Then
						nombre = nombre + 1
						' nuder maps each visible menu position to the NomDer slot it shows.
						nuder(nombre) = x
						.Item(nombre + .IndexOf(_mnuDer_0)).Visible = True
						' Chr(48 + nombre) gives accelerators &1 to &9.
						numero = "&" & Chr(48 + nombre)
						.Item(nombre + .IndexOf(_mnuDer_0)).Text = numero & " " & NomDer(x)
					End If
				Next 
			End If
			' Menu slots past the last match are hidden.
			For x = nombre + 1 To 9
				.Item(x + .IndexOf(_mnuDer_0)).Visible = False

			Next 
		End With
	End Sub
	
	Private Sub AffiTitreMacro(ByRef IndeX As Short)

		Dim w As String
		Dim x As Short

		'de FoRME SoUS ERREUR
		If IndeX <= 0 Then
			Exit Sub
		End If
		x = IndeX
		With AppItm(x)
			' The status bar shows the title, or the name when the title is empty.
			w = IIf(.titre > "", .titre, .nom)
			StatusBar1.Items.Item(0).Text = w
			Select Case .type
				Case e_TypButtonPerso.UBTN_Aide
					mnuEdit.Enabled = False
					mnuModifComment.Text = "&Rubrique d'aide"
				Case Else
					mnuEdit.Enabled = True
					mnuModifComment.Text = "&Titre"
			End Select
		End With
	End Sub
	
	''' <summary>
	''' Records the selection in NumMacro and shows toolbar images by type. Edit shows for FicCmb,
	''' Cartouche, Table, Document and Note; print and Excel show for Table, Document and Note;
	''' modify shows for all of these and Filtre. Other types, or no selection, hide all five.
	''' </summary>
	Private Sub allum(ByRef nu As Short)

		Dim MACROS, applis, modificS As Boolean
		NumMacro = nu
		AffiTitreMacro(nu)
		If nu > 0 Then
			Select Case AppItm(nu).type
				Case e_TypButtonPerso.UBTN_FicCmb, e_TypButtonPerso.UBTN_Cartouche
					modificS = True
					applis = True
				Case e_TypButtonPerso.UBTN_Filtre
					modificS = True
				Case e_TypButtonPerso.UBTN_Table, e_TypButtonPerso.UBTN_Document, e_TypButtonPerso.UBTN_Note
					MACROS = True
					applis = True
					modificS = True
			End Select
		End If
		imgEDIT.Visible = applis
		imgIMPR.Visible = MACROS
		imgEXCEL.Visible = MACROS
		imgMODIF.Visible = modificS
		imgNOTE_AJ.Visible = applis
	End Sub
	
	''' <summary>
	''' Returns True only when the user cancels, telling the caller to abort. Yes saves and No
	''' discards, and both return False, as does an unmodified application without any prompt.
	''' </summary>
	Private Function testmodif() As Boolean

		Dim Cmn_reponse As MsgBoxResult
		testmodif = False
		If modif = False Then Exit Function
		Cmn_reponse = MsgBox("L'application " & NomApplic & " a été modifiée." & cr & "Voulez-vous la sauver ?", MsgBoxStyle.YesNoCancel)
		Select Case Cmn_reponse
			Case MsgBoxResult.Yes
				sauvApplic()
			Case MsgBoxResult.No
				testmodif = False
			Case MsgBoxResult.Cancel
				testmodif = True
		End Select
	End Function
	
	Private Sub nom_dAPP(ByRef nom As String)

		nom = AppItm(NumMacro).nom
		' A bare name is looked up first in the application folder and then in dprg; if neither
		' has the file it stays bare.
		If InStr(nom, ":") = 0 And InStr(nom, "\") = 0 Then
			If FichierExiste(dirapplic & nom, False) Then
				nom = dirapplic & nom
			Else
				If FichierExiste(dprg & nom, False) Then
					nom = dprg & nom
				End If
			End If
		End If
	End Sub
	
	Private Sub ajoutNUL(ByRef f As String, ByRef DirMacro As String, ByRef w As String, ByVal typ As BoutonPerso.e_TypButtonPerso)

		' Appending uses the slot just after the last entry.
		NumMacro = NMac + 1
		AjoutInsert(f, DirMacro, w, typ)
		
	End Sub
	
	''' <summary>
	''' Fills slot NumMacro. The caller must set NumMacro and, for an insertion, have already
	''' shifted the later entries up.
	''' </summary>
	Private Sub AjoutInsert(ByRef f As String, ByRef DirMacro As String, ByRef w As String, ByVal typ As BoutonPerso.e_TypButtonPerso)

		Dim X As Short
		modif = True
		X = NumMacro
		' données vide
		AppItm(X).type = typ
		If AppItm(X).type <> e_TypButtonPerso.UBTN_Web Then
			If f > "" Then
				wStrLeft(f, "c:\Melody.NET\")
				DirMacro = ExtractPath(f)
				' A file in the application folder is stored by name alone, which AffiApplic and
				' nom_dAPP resolve against dirapplic.
				If DirMacro = dirapplic Then
					' pour avoir le même rep pour exe et bmp
					f = NameFile(f)
				End If
			End If
			AppItm(X).nom = f
		Else
			AppItm(X).nom = f
		End If
		Select Case AppItm(X).type
			Case e_TypButtonPerso.UBTN_Web
			Case e_TypButtonPerso.UBTN_Application
				' Application entries take their title and icon from LireGenApplic.
				LireGenApplic(AppItm(X).nom, AppItm(X).titre, AppItm(X).icon)
			Case e_TypButtonPerso.UBTN_Assistant
				AppItm(X).titre = ""
				AppItm(X).nom = f
				' An assistant's icon is a BMP with the same base name in the same folder, stored
				' bare when that folder is the application folder.
				w = NameFileRed(f) & ".BMP"
				If Dir(DirMacro & w) > "" Then
					If DirMacro = dirapplic Then
						AppItm(X).icon = w
					Else
						AppItm(X).icon = DirMacro & w
					End If
				Else
					AppItm(X).icon = ""
				End If
			Case e_TypButtonPerso.UBTN_Nul
				AppItm(X).titre = ""
				AppItm(X).nom = ""
				AppItm(X).icon = ""
			Case Else
		End Select
		' NMac is raised only after the slot is filled; then both lists are redrawn and the
		' toolbar is refreshed.
		NMac = NMac + 1
		AffiApplic(False)
		allum(NumMacro)
	End Sub
	
	Private Sub InsertNUL(ByRef f As String, ByRef w As String, ByRef DirMacro As String, ByVal typ As BoutonPerso.e_TypButtonPerso)

		Dim x As Short
		' decalage
		For x = NMac To NumMacro Step -1
			AppItm(x + 1) = AppItm(x)
		Next 
		AjoutInsert(f, DirMacro, w, typ)
	End Sub
	
	Private Sub insert(ByRef UseStandardFolder As Boolean, ByRef savInitDir As String, ByRef f As String, ByRef w As String, ByRef DirMacro As String, ByVal typ As BoutonPerso.e_TypButtonPerso, ByRef titre As String, ByRef Filter_Renamed As String) 'Insert un item

		Dim x As Short

		With diaOpen
			.CheckFileExists = True
			.Title = MsgNum(titre, False)
			.Filter = MsgNum(Filter_Renamed, False)
			.FileName = ""
			savInitDir = .InitialDirectory
			' The standard folder is used for one dialog only, since the flag is cleared and the
			' previous initial directory is restored.
			If UseStandardFolder Then
				.InitialDirectory = dSTANDARD
			End If
			.ShowDialog()
			f = .FileName
			.InitialDirectory = savInitDir
			UseStandardFolder = False
		End With
		' A cancelled dialog leaves FileName empty, so nothing is shifted or added.
		If f > "" Then
			For x = NMac To NumMacro Step -1
				AppItm(x + 1) = AppItm(x)
			Next 

			AjoutInsert(f, DirMacro, w, typ)
		End If
	End Sub
	
	Private Sub ajout(ByRef UseStandardFolder As Boolean, ByRef savInitDir As String, ByRef f As String, ByRef Filter_Renamed As String, ByRef w As String, ByRef DirMacro As String, ByRef titre As String, ByVal typ As BoutonPerso.e_TypButtonPerso)

		With diaOpen
			.CheckFileExists = True
			.FileName = ""
			.Filter = MsgNum(Filter_Renamed, False)
			savInitDir = .InitialDirectory
			If UseStandardFolder Then
				.InitialDirectory = dSTANDARD
			End If

			.Title = MsgNum(titre, False)
			.ShowDialog()
			f = .FileName
			.InitialDirectory = savInitDir
			UseStandardFolder = False
		End With
		' On a chosen file the new entry is appended after the current last one.
		If f > "" Then
			NumMacro = NMac + 1
			AjoutInsert(f, DirMacro, w, typ)
		End If
	End Sub
End Class
