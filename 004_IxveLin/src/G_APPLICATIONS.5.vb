Option Strict Off
Option Explicit On
''' <summary>
''' Start of the applications manager, the list reader that matches sauvApplic, and the list,
''' key and menu events.
''' </summary>
Partial Friend Class G_APPLICATIONS
	Inherits System.Windows.Forms.Form

	Private Sub G_APPLICATIONS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim nc As Short
		Dim lx As Short

		SetupFormRead(Me, "")
		With ICO
			barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
			barOutilsAjout(imgNOUVEAU, .imgNEW, True, "")
			barOutilsAjout(imgOUVRIR, .imgOUVRIR, False, "")
			barOutilsAjout(imgSAUVER, .imgSAUVE, False, "")
			barOutilsAjout(imgEDIT, .imgEDIT, True, "")
			barOutilsAjout(imgNOTE_AJ, .imgNOTE_AJ, False, "")
			barOutilsAjout(imgIMPR, .imgIMPR, False, "")
			barOutilsAjout(imgEXCEL, .imgEXCEL, False, "")
			barOutilsAjout(imgMODIF, .imgTABLEAU, True, "")
			barOutilsAjout(imgDELETE, .imgSUPR, True, "")
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With

		' Column 0 is the item text (the file name); the others are placed in this order. The date
		' and time columns exist only when the options ask for them (0 = no column).
		nc = 0
		nc = nc + 1 : Col_Titre = nc
		nc = nc + 1 : Col_type = nc
		nc = nc + 1 : Col_Ordre = nc
		nc = nc + 1 : Col_Dir = nc
		nc = nc + 1 : Col_Ico = nc
		nc = nc + 1 : Col_Obj = nc
		col_DATE = 0 : col_TIME = 0
		If APPLIC_ColumnDATE Then nc = nc + 1 : col_DATE = nc
		If APPLIC_ColumnTIME Then nc = nc + 1 : col_TIME = nc
		For lx = 1 To 2
			With ListView.Item(lx).Columns
				.Clear()
				.Add(MsgOut(-554, "", "", ""))
				.Add("Titre")
				.Add(MsgOut(-632, "", "", ""))
				.Add("Num")
				.Add("Emplacement")
				.Add("Icone")
				.Add(MsgOut(-429, "", "", ""))
				If col_DATE Then .Add("Date")
				If col_TIME Then .Add("Heure")
			End With
		Next
		Ini_ListView()
		LoadListView_setup(ListView.Item(1), "G_APPLIC")

		xcmd("INIT")
		' The view saved with the list (MODE_AFF) replaces the large icons AffiApplic starts with.
		chg_APPLIC_view(APPLIC_view, False)
		modif = False
	End Sub

	Private Sub G_APPLICATIONS_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim Cmd_rtn As System.Windows.Forms.ContextMenuStrip
		Select Case eventArgs.KeyCode
			' Left moves to the previous item and wraps to the last; Right and Tab move to the next
			' and wrap to the first; Up and Down jump five items.
			Case System.Windows.Forms.Keys.Left
				If NumMacro > 1 Then allum(NumMacro - 1) Else allum(NMac)
			Case System.Windows.Forms.Keys.Up
				If NumMacro > 5 Then allum(NumMacro - 5)
			Case System.Windows.Forms.Keys.Down
				If NumMacro < NMac - 4 Then allum(NumMacro + 5)
			Case System.Windows.Forms.Keys.Delete
				If NumMacro > 0 Then xcmd("SUPPRIMER")
			Case System.Windows.Forms.Keys.Home
				If NMac > 0 Then allum(1)
			Case System.Windows.Forms.Keys.End
				allum(NMac)
			Case System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Right
				If NumMacro < NMac Then allum(NumMacro + 1) Else allum(1)
			Case System.Windows.Forms.Keys.Return
				If NumMacro > 0 Then xcmd("EXEC")
			' Insert opens the Insérer menu at the mouse pointer.
			Case System.Windows.Forms.Keys.Insert
				If mnuInsert.Enabled Then
					Cmd_rtn = transformMenuToCtxMenu(mnuInsert)
					Cmd_rtn.Show(MousePosition)
				End If
		End Select
		refreshmnu()
	End Sub

	Private Sub G_APPLICATIONS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape
				xcmd("FERMER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>The item's place in AppItm is in its Num column (Col_Ordre), whatever the sort.</summary>
	Private Sub ListView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView.Click
		Dim itm As System.Windows.Forms.ListViewItem = ListView.Item(ListView.GetIndex(eventSender)).FocusedItem
		If itm Is Nothing Then Exit Sub
		If itm.SubItems.Count > Col_Ordre Then
			allum(CShort(Val(itm.SubItems(Col_Ordre).Text)))
			refreshmnu()
		End If
	End Sub

	Private Sub ListView_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView.DoubleClick
		ListView_Click(eventSender, eventArgs)
		If NumMacro > 0 Then xcmd("EXEC")
	End Sub

	Private Sub ListView_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Cmd_rtn As System.Windows.Forms.ContextMenuStrip
		xmouse = VB6.PixelsToTwipsX(eventArgs.X)
		ymouse = VB6.PixelsToTwipsY(eventArgs.Y)
		DerButtonMouse = Button
		' The right button opens the Elément menu on the item under the pointer.
		If Button = e_MouseButton.RIGHT Then
			Dim itm As System.Windows.Forms.ListViewItem = ListView.Item(ListView.GetIndex(eventSender)).GetItemAt(eventArgs.X, eventArgs.Y)
			If Not itm Is Nothing Then
				itm.Focused = True
				ListView_Click(eventSender, eventArgs)
			End If
			Cmd_rtn = transformMenuToCtxMenu(mnuElément)
			Cmd_rtn.Show(MousePosition)
		End If
	End Sub

	Private Sub ListView_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView.MouseMove
		xmouse = VB6.PixelsToTwipsX(eventArgs.X)
		ymouse = VB6.PixelsToTwipsY(eventArgs.Y)
	End Sub

	Public Sub mnuAjAide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjAide.Click
		xcmd("AJ.HLP")
	End Sub

	Public Sub mnuAjAppUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjAppUser.Click
		xcmd("AJ.APP_STD")
	End Sub

	Public Sub mnuAjAssUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjAssUser.Click
		xcmd("AJ.ASS_STD")
	End Sub

	Public Sub mnuAjFicCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjFicCmb.Click
		xcmd("AJ.CMB")
	End Sub

	Public Sub mnuAjFtr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjFtr.Click
		xcmd("AJ.FTR")
	End Sub

	Public Sub mnuAjNot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjNot.Click
		xcmd("AJ.NOT")
	End Sub

	Public Sub mnuAjOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjOptAff.Click
		xcmd("AJ.AFF")
	End Sub

	Public Sub mnuAjOptDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjOptDoc.Click
		xcmd("AJ.DOC")
	End Sub

	Public Sub mnuAjOptExe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjOptExe.Click
		xcmd("AJ.PRG")
	End Sub

	Public Sub mnuAjOptTab_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjOptTab.Click
		xcmd("AJ.TAB")
	End Sub

	Public Sub mnuAjOptWWW_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjOptWWW.Click
		xcmd("AJ.WWW")
	End Sub

	Public Sub mnuAjTpl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjTpl.Click
		xcmd("AJ.TPL")
	End Sub

	Public Sub mnuFicEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicEdit.Click
		xcmd("EDIT.FIC")
	End Sub

	Public Sub mnuInsAide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsAide.Click
		xcmd("INS.HLP")
	End Sub

	Public Sub mnuInsAssStd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsAssStd.Click
		xcmd("INS.ASS_STD")
	End Sub

	Public Sub mnuInsFicCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsFicCmb.Click
		xcmd("INS.CMB")
	End Sub

	Public Sub mnuInsFtr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsFtr.Click
		xcmd("INS.FTR")
	End Sub

	Public Sub mnuInsNot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsNot.Click
		xcmd("INS.NOT")
	End Sub

	Public Sub mnuInsNul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsNul.Click
		xcmd("INS.NUL")
	End Sub

	Public Sub mnuInsOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsOptAff.Click
		xcmd("INS.AFF")
	End Sub

	''' <summary>
	''' sauvApplic writes a name with blanks as folder &gt; file; the blanks of both parts become
	''' "#", the way the settings store font names, so the line keeps one blank between fields.
	''' </summary>
	Private Sub Cv_FileName_NoBlanc(ByVal nom As String, ByRef FileName As String, ByRef dossier As String)
		FileName = Replace(NameFile(nom), " ", "#")
		dossier = Replace(ExtractPath(nom), " ", "#")
	End Sub

	''' <summary>The reverse of Cv_FileName_NoBlanc for one field of a list line.</summary>
	Private Function Cv_FileName_Blanc(ByVal champ As String) As String
		Dim p As Integer = InStr(champ, ">")
		If p = 0 Then Return champ
		Return Replace(VB.Left(champ, p - 1) & Mid(champ, p + 1), "#", " ")
	End Function

	''' <summary>
	''' Reads NomApplic as sauvApplic writes it: "'" comment lines, "TITRE t" (the list's title
	''' before the first item, else the title of the item above it), "MODE_AFF n" (the view), then
	''' one line per item "TPL|NOT|CMB|FTR|TAB|PRG|DOC|WWW|HLP|AFF|ASS|APP name icon" or "NUL".
	''' Items are file names relative to the list's own folder, dirapplic.
	''' </summary>
	Private Sub LireApplic()
		Dim nf As Short
		Dim ligne, mot, reste As String
		Dim champs() As String
		Dim typ As BoutonPerso.e_TypButtonPerso
		Dim p As Integer

		NMac = 0
		NumMacro = 0
		TitApplic = ""
		modif = False
		dirapplic = ExtractPath(NomApplic)
		If Not FichierExiste(NomApplic, False) Then Exit Sub

		nf = FreeFile()
		FileOpen(nf, NomApplic, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
		Do While Not EOF(nf)
			ligne = Trim(LineInput(nf))
			If ligne = "" Or VB.Left(ligne, 1) = "'" Then Continue Do
			p = InStr(ligne, " ")
			If p > 0 Then
				mot = UCase(VB.Left(ligne, p - 1))
				reste = Trim(Mid(ligne, p + 1))
			Else
				mot = UCase(ligne)
				reste = ""
			End If
			Select Case mot
				Case "TITRE"
					If NMac = 0 Then TitApplic = reste Else AppItm(NMac).titre = reste
				Case "MODE_AFF"
					APPLIC_view = CShort(Val(reste))
				Case "TPL", "NOT", "CMB", "FTR", "TAB", "PRG", "DOC", "WWW", "HLP", "AFF", "ASS", "APP", "NUL"
					Select Case mot
						Case "TPL" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Cartouche
						Case "NOT" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Note
						Case "CMB" : typ = BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
						Case "FTR" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Filtre
						Case "TAB" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Table
						Case "PRG" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Programme
						Case "DOC" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Document
						Case "WWW" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Web
						Case "HLP" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Aide
						Case "AFF" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Affichage
						Case "ASS" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Assistant
						Case "APP" : typ = BoutonPerso.e_TypButtonPerso.UBTN_Application
						Case Else : typ = BoutonPerso.e_TypButtonPerso.UBTN_Nul
					End Select
					' AppItm runs to MAXMAC; further lines are not read.
					If NMac >= MAXMAC Then Exit Do
					NMac = NMac + 1
					champs = Split(reste, " ")
					With AppItm(NMac)
						.type = typ
						.titre = ""
						.nom = ""
						.icon = ""
						If typ <> BoutonPerso.e_TypButtonPerso.UBTN_Nul Then
							If UBound(champs) >= 0 Then .nom = Cv_FileName_Blanc(champs(0))
							If UBound(champs) >= 1 Then .icon = Cv_FileName_Blanc(champs(1))
						End If
					End With
			End Select
		Loop
		FileClose(nf)
	End Sub

	''' <summary>
	''' For an application added to the list: its title is the TITRE line that heads that list,
	''' and its icon, as for an assistant, a bitmap of the same name beside it.
	''' </summary>
	Private Sub LireGenApplic(ByRef nom As String, ByRef titre As String, ByRef icon As String)
		Dim nf As Short
		Dim ligne, f, d As String

		titre = ""
		icon = ""
		f = nom
		If InStr(f, ":") = 0 And InStr(f, "\") = 0 Then f = dirapplic & f
		If Not FichierExiste(f, False) Then Exit Sub
		nf = FreeFile()
		FileOpen(nf, f, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
		Do While Not EOF(nf)
			ligne = Trim(LineInput(nf))
			If ligne = "" Or VB.Left(ligne, 1) = "'" Then Continue Do
			' The title, when there is one, comes before MODE_AFF and the items.
			If UCase(VB.Left(ligne, 6)) = "TITRE " Then titre = Trim(Mid(ligne, 7))
			Exit Do
		Loop
		FileClose(nf)
		d = ExtractPath(f)
		If Dir(d & NameFileRed(f) & ".BMP") > "" Then
			icon = IIf(d = dirapplic, NameFileRed(f) & ".BMP", d & NameFileRed(f) & ".BMP")
		End If
	End Sub
End Class
