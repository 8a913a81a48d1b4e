' Lets the user pick column names from a tree and either add or insert them into the current
' table's columns, or choose one column for a condition, depending on the mode flag xai(3). On
' load the form reads decoded type definitions into DecCmn, then reads the table's name list and
' passes each entry to AddItem, which builds one root node per domain with leaf nodes whose keys
' end in ":". Clicking a leaf copies it into ListView2, and clicking a ListView2 row removes it.
' refreshmnu offers validation only while ListView2 has rows, and xcmd writes the picks into
' TabXXX or Cond_tmp and closes the form.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class Tab_AddLine
	Inherits System.Windows.Forms.Form
	
	Dim nuCol_Titre As Byte
	
	Dim ajout As Boolean
	
	Dim nuCol_Domaine As Byte
	
	Dim nutab_ins As Short
	
	Const MAXDECCMN As Short = 70
	
	Dim Ncmn As Short
	
	''' <summary>
	''' Number of properties stored in each DecCmn row, indexed from 1 like the rows.
	''' </summary>
	Dim NProp(MAXDECCMN) As Short
	
	''' <summary>
	''' One row per decoded type from TABLE_DEC_CMN: column 0 holds the type key and columns 1 to
	''' NProp hold the names it expands to.
	''' </summary>
	Dim DecCmn(MAXDECCMN, 30) As String
	
	Dim NbDom As Short
	
	''' <summary>
	''' Domain names that already have a root node in tvw, filled from index 1 by Domaine_sub.
	''' </summary>
	Dim Dom(150) As String
	
	Dim appel_table As Boolean
	
	Dim IsInitializing As Boolean
	
	Private Sub Tab_AddLine_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "") : Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAide.Click
		CHMcmn("FRA_MEL_TAB/TAB" & rac3 & "_" & table_obj, Langue_Interface.Value & "_MEL_TAB")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub Tab_AddLine_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		Dim largeur As Integer
		
		'Routine de resizing
		If IsInitializing Then Exit Sub
		With Me
			If .WindowState = FormWindowState.Minimized Then Exit Sub
			
			' Half the form width in twips less a 300 twip margin, used as the width of each of
			' the two columns; at 9000 twips wide this gives 4350.
			largeur = CInt((VB6.PixelsToTwipsX(.Width) - 300) / 2)
			
			With Label1
				.Top = ImgQuitter.Top + ImgQuitter.Height + VB6.TwipsToPixelsY(50)
				.Left = ImgQuitter.Left + VB6.TwipsToPixelsX(50)
				.Width = VB6.TwipsToPixelsX(largeur)
			End With
			
			With tvw
				.Top = Label1.Top + Label1.Height
				.Left = Label1.Left
				' The tree fills the height down to 1000 twips above the form's bottom edge.
				.Height = Me.Height - .Top - VB6.TwipsToPixelsY(1000)
				.Width = VB6.TwipsToPixelsX(largeur)
			End With
			
			With Label2
				.Top = Label1.Top
				.Width = VB6.TwipsToPixelsX(largeur)
				' The right column starts one column width plus a 50 twip gap to the right of the
				' left column.
				.Left = Label1.Left + VB6.TwipsToPixelsX(largeur + 50)
			End With
			
			With ListView2
				.Top = tvw.Top
				.Left = Label2.Left
				.Height = tvw.Height
				.Width = VB6.TwipsToPixelsX(largeur)
			End With
			
		End With
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub xcmd(ByRef cmd As String)
		Dim w As String
		Dim i As Short
		Dim nutab_refcol As Short
		Dim nbp_avant As Short
		Dim nbp_apres As Short
		Dim tTabXXX As Short
		Dim tcol(1) As t_Column_table
		
		
		Select Case cmd
			Case "VALIDER"
				If appel_table Then
					
					nbp_avant = [NbTabXXX]
					nbp_apres = ListView2.Items.Count
					
					If ajout Then
						
						For i = 1 To ListView2.Items.Count
							Call w_sub(i, w, 0)
							Tab_AjCol([NbTabXXX], [TabXXX], w)
						Next i
						
					Else
						
						' Shifts the existing columns after the insert point down by the number of
						' picks, walking from the end so no column is overwritten before it is
						' copied; targets past 30 are dropped.
						For i = [NbTabXXX] To nutab_ins + 1 Step -1
							nutab_refcol = i + nbp_apres
							If nutab_refcol <= 30 Then
								[TabXXX](nutab_refcol) = [TabXXX](i)
							End If
						Next i
						
						nutab_refcol = nutab_ins
						' Fills the gap left after nutab_ins; with 5 columns, nutab_ins 2 and two
						' picks, columns 3 to 5 move to 5 to 7 and the picks land in 3 and 4.
						For i = 1 To nbp_apres
							nutab_refcol = nutab_refcol + 1
							Call w_sub(i, w, 0)
							If nutab_refcol <= 30 Then
								Tab_RemplaceCol([TabXXX](nutab_refcol), w)
							End If
						Next i
						
						' The count is capped at 30, the same limit used for the shifted and
						' filled positions.
						[NbTabXXX] = mini([NbTabXXX] + nbp_apres, 30)
						
					End If
					
					' The table is redrawn when the row count changed or rows were inserted.
					If nbp_avant <> [NbTabXXX] Or Not ajout Then Call Aff_TabTab()
					
				Else
					
					' In condition mode only the first listed pick is used: it is decoded into an
					' empty local column array and copied into Cond_tmp.
					If ListView2.Items.Count > 0 Then
						
						Call w_sub(1, w, 0)
						
						tTabXXX = 0
						Tab_AjCol(tTabXXX, tcol, w)
						
						' ML_retour reports whether Tab_AjCol produced exactly one column.
						ML_retour = (tTabXXX = 1)
						
						Cond_tmp.coef = tcol(1).coef
						Cond_tmp.datatype = tcol(1).datatype
						Cond_tmp.nom_prop = tcol(1).Name
						Cond_tmp.titre_prop = tcol(1).Title
						
					End If
					
				End If
				
				SaveListView_setup(ListView2, "TAB_AJCOL")
				
				Me.Close()
				
			Case "QUITTER"
				
				ML_retour = 0
				Me.Close()
				
			Case Else : refreshmnu()
				
		End Select
	End Sub
	
	Private Sub w_sub(ByRef i As Short, ByRef w As String, ByRef x As Short)
		' Takes the 1-based item i, upper-cases its text and keeps only the part before the first
		' space, dropping the title shown after the name; x returns the space position or 0.
		w = UCase(ListView2.Items.Item(i - 1).Text)
		x = InStr(w, " ")
		If x > 0 Then w = Strings.Left(w, x - 1)
	End Sub
	
	Private Sub Tab_AddLine_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim keyAscii As Short = Asc(eventArgs.KeyChar)
		
		Select Case keyAscii
			
			Case Keys.Return
				xcmd("VALIDER")
				
			Case Keys.Escape
				xcmd("QUITTER")
				
		End Select
		eventArgs.KeyChar = Chr(keyAscii)
		If keyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Tab_AddLine_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim column_header As  System.Windows.Forms.ColumnHeader
		Dim i, j, nvira As Short
		Dim nom_table, w1, titre, ligne As String
		Dim x1 As Short
		Dim iDecCol, iNom As Short
		Dim nvir, hd_table As Short
		Dim w_aff As String
		Dim tbuf1(30) As String
		
		appel_table = xai(3)
		
		Call SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
		
		barOutilsInit(ImgQuitter, ICO.ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
		barOutilsAjout(imgVALIDER, ICO.imgVALIDER, False, xac(1))
		barOutilsAjout(imgAide, ICO.imgAIDE, True, "")
		
		imgArrowLeft.Image = ICO.imgArrowLeft.Image
		imgArrowRight.Image = ICO.imgArrowRight.Image
		
		If appel_table Then
			Me.Text = MsgNum(-710, False) & "\" & MsgNum(Table_Objet, False) & "\" & xac(1) & "\lignes"
		Else
			Me.Text = MsgNum(-697, False) & "\" & MsgNum(Table_Objet, False) & "\condition" 'A retirer dans libellé
		End If
		
		Me.mnuTableValider.Text = xac(1)
		
		Call SetupFormRead(Me, "")
		
		NbDom = 0
		
		' xai(1) chooses appending over inserting, and xai(2) is the column position after which
		' inserted columns go.
		ajout = xai(1)
		nutab_ins = xai(2)
		
		nuCol_Titre = 1
		nuCol_Domaine = 2
		
		With ListView2
			column_header = .Columns.Add("")
			column_header.Width = CInt(.Width / 2)
			column_header = .Columns.Add("")
			column_header.Width = CInt(.Width / 2)
			.View = View.Details
		End With
		
		Call LoadListView_setup(ListView2, "TAB_AJCOL")
		
		Ncmn = 0
		If TrouveBlocTable(hd_table, "TABLE_DEC_CMN", False) Then
			Do While Not EOF(hd_table)
				ligne = LineInput(hd_table)
				' Each line is split on spaces into at most 30 tokens; the first token is the type
				' key and the rest are its properties, so a line needs two or more tokens to be
				' kept.
				Call DecompString(ligne, " ", 30, tbuf1, nvir, False)
				' A line with no tokens ends the read, as does reaching MAXDECCMN rows.
				If nvir = 0 Then Exit Do
				If nvir > 1 Then
					Ncmn = Ncmn + 1
					NProp(Ncmn) = nvir - 1
					DecCmn(Ncmn, 0) = tbuf1(1)
					For j = 2 To nvir
						DecCmn(Ncmn, j - 1) = tbuf1(j)
					Next j
					If Ncmn = MAXDECCMN Then Exit Do
				End If
			Loop 
			Call FileClose(hd_table)
		End If
		
		' In each name-list line the first token is the domain and each following token is an
		' item.
		If TrouveBlocTable(hd_table, "TABLE_" & table_obj & "_LSTNOM", False) Then
			Do While Not EOF(hd_table)
				ligne = LineInput(hd_table)
				'        ** vire le commentaire eventuel
				nvira = InStr(ligne, "''")
				If nvira > 0 Then ligne = Strings.Left(ligne, nvira - 1)
				Call DecompString(ligne, " ", 30, tbuf1, nvir, False)
				If nvir = 0 Then Exit Do
				If nvir > 1 Then
					For nvira = 2 To nvir
						' For tokens matched with "=", the first character is dropped and the rest
						' is expanded through DecCmn; other tokens are added as they stand.
						If StrLeft(tbuf1(nvira), "=", False) Then
							w1 = UCase(Mid(tbuf1(nvira), 2))
							
							x1 = InStr(w1, "[")
							' A token such as T[FIELD] gives nom_table T and titre FIELD.
							If x1 > 0 Then nom_table = Strings.Left(w1, x1 - 1) Else nom_table = w1
							iNom = InStr((x1 + 1), w1, "]")
							If x1 > 0 And iNom > 0 Then
								'*            * on a du texte dans les crochets
								'*            * forme t=nom_table [nom du champ a saisir]
								titre = Mid(w1, x1 + 1, iNom - x1 - 1)
							Else
								titre = ""
							End If
							
							'*          * recherche du type décodé
							'*          * pour construire les autres lignes LISTVIEW =...
							For i = 1 To Ncmn
								'*            *            recherche type decode correspondant
								'*            *          si le premier element
								'*            *          est contenu dans
								'*            *          le tableau de type decodes
								If UCase(DecCmn(i, 0)) = w1 Then
									For iDecCol = 1 To NProp(i)
										AddItem(DecCmn(i, iDecCol), tbuf1(1))
									Next iDecCol
									Exit For
								End If
								
								' A key written as name[] or []name matches on the part before the
								' bracket, and the bracket text from the token is put inside each
								' property's [] before it is added.
								If _
									UCase(DecCmn(i, 0)) = nom_table & "[]" _
									  Or UCase(DecCmn(i, 0)) = "[]" & nom_table _
									Then
									For iDecCol = 1 To NProp(i)
										w_aff = DecCmn(i, iDecCol)
										Call remplace(w_aff, "[]", "[" & titre & "]", 1)
										AddItem(w_aff, tbuf1(1))
									Next iDecCol
									Exit For
								End If
								
							Next i
							
						Else
							
							AddItem(tbuf1(nvira), tbuf1(1))
							
						End If
					Next nvira
				End If
			Loop 
			Call FileClose(hd_table)
		End If
		
		refreshmnu()
		
		Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
		
	End Sub
	
	Private Sub AddItem(ByVal NomItem As String, ByVal Domaine As String)
		Dim n, n1, n2, cod As String
		Dim nombre As Boolean
		Dim num2, num1 As Short
		
		Dim Ligne As String
		
		Dim k As Short
		Dim dcol, j As Short
		Dim tbx As t_Column_table
		Dim trouve As Boolean
		Dim titre As String
		Dim nod As New System.Windows.Forms.TreeNode
		
		' The domain code is turned into display text with MsgNum, and that text becomes the key
		' and label of the root node.
		Domaine = MsgNum(Domaine, False)
		Call XX_Const_Table(NomItem)
		
		k = InStr(NomItem, "[")
		j = InStr((k + 1), NomItem, "]")
		If k > 0 And j > 0 Then
			'* ** collection de variables
			n = ""
			
			'*  ** cherche si on a un ":" dans l'expression
			dcol = InStr((k + 1), NomItem, ":")
			
			' With a colon after "[" the item is a range, so the numbers before and after the
			' colon become its bounds through Val; NAME[1:3] gives num1 1 and num2 3.
			If dcol > 0 Then
				
				num1 = Val(Mid(NomItem, k + 1))
				num2 = Val(Mid(NomItem, dcol + 1))
				nombre = True
				
			Else
				
				'*    ** teste si dans l'intervalle on a un nombre
				n = Mid(NomItem, k + 1, j - k - 1)
				' Without a colon the bracket content is a single index only when numeric;
				' otherwise the brackets are dropped and their text joined to the name.
				nombre = IsNumeric(n)
				If nombre Then
					num2 = Val(Mid(NomItem, k + 1))
					num1 = num2
				End If
				
			End If
			
			'*  ** creation du domaine
			Call Domaine_sub(Domaine, nod)
			
			'*      'construction des lignes
			n1 = Strings.Left(NomItem, k - 1)
			n2 = Mid(NomItem, j + 1)
			
			If nombre Then n1 = n1 & "["
			If nombre Then n2 = "]" & n2
			
			' Numeric items get their brackets back around the index; NAME[1:3] adds a group node
			' NAME[] with leaves NAME[1], NAME[2] and NAME[3], while NAME[4] adds one leaf.
			If nombre Then
				'*  ** collection
				If num1 = num2 Then
					cod = n1 & CStr(num1) & n2
					'*      **   entrée collectif
					nod = tvw.Nodes.Find(Domaine, True)(0).Nodes.Add(Domaine & "\" & cod & ":", cod)
					
				Else
					Ligne = Domaine & "\" & n1 & n2
					nod = tvw.Nodes.Find(Domaine, True)(0).Nodes.Add(Ligne, n1 & n2)
					
					'*      *** parcours linéaire
					For k = num1 To num2
						cod = n1 & CStr(k) & n2
						nod = tvw.Nodes.Find(Ligne, True)(0).Nodes.Add(Domaine & "\" & cod & ":", cod)
					Next k
					
				End If
				
			Else
				cod = n1 & n & n2
				nod = tvw.Nodes.Find(Domaine, True)(0).Nodes.Add(Domaine & "\" & cod & ":", cod)
			End If
			
		Else
			cod = NomItem
			Call AddItem_sub(Domaine, nod, cod, trouve, tbx, titre, True)
		End If
		
	End Sub
	
	Private Sub AddItem_sub(ByVal Domaine As String, ByRef nod As System.Windows.Forms.TreeNode, ByRef n As String, ByRef trouve As Boolean, ByRef tbx As t_Column_table, ByRef titre As String, ByRef Aj_titre As Boolean)
		Call Domaine_sub(Domaine, nod)
		If Aj_titre Then
			' The column's title, when Table_TrouveDecNomCol finds one, is shown after ten spaces
			' so that the text up to the first space is still the column name.
			Call Table_TrouveDecNomCol(UCase(n), trouve, tbx)
			If trouve Then
				titre = "          " & NoBlanc(Trim(tbx.Title))
			End If
		Else
			titre = ""
		End If
		nod = tvw.Nodes.Find(Domaine, True)(0).Nodes.Add(Domaine & "\" & UCase(n) & ":", UCase(n) & titre)
	End Sub
	
	
	
	Private Sub Domaine_sub(ByVal Domaine As String, ByRef nod As System.Windows.Forms.TreeNode)
		Dim i As Short
		' Linear search for the domain; when the loop runs past the end, i equals NbDom + 1 and
		' the domain is new, so it is stored and given a root node keyed by its own text.
		For i = 1 To NbDom
			If Dom(i) = Domaine Then Exit For
		Next i
		If i = NbDom + 1 Then
			Dom(i) = Domaine
			NbDom = i
			nod = tvw.Nodes.Add(Domaine, Domaine)
		End If
	End Sub
	
	Private Sub tvw_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvw.NodeMouseClick
		
		Dim nomCol As String
		Dim w, titre, obj_info As String
		Dim debC As Short
		Dim nod As System.Windows.Forms.TreeNode = eventArgs.Node
		
		' Only leaf nodes, whose keys end in ":", add a pick; clicks on other nodes just refresh
		' the menu.
		If Strings.Right(nod.Name, 1) = ":" Then
			w = nod.Text
			debC = InStr(w, " ")
			If debC > 0 Then
				nomCol = Trim(Strings.Left(w, debC - 1))
				titre = Trim(Mid(w, debC))
				
			Else
				nomCol = w
				titre = ""
			End If
			
			' In condition mode the list is cleared first so it only ever holds the latest pick.
			If Not (appel_table) Then ListView2.Items.Clear()
			
			debC = InStr(nomCol, "?")
			' A "?" in the name marks a value to ask for: the text after it names the info shown
			' with Table_AideNUM, and the answer is appended as name=value.
			If debC Then
				obj_info = Mid(nomCol, debC + 1)
				w = Table_AideNUM(obj_info)
				nomCol = nomCol & "=" & InputBox("Quelle valeur pour " & obj_info & " ?" & w, "")
			End If
			
			Dim Table As System.Windows.Forms.ListViewItem = ListView2.Items.Add(nomCol)
			ListView_AddSubItem(Table, 1, titre)
			
		End If
		
		refreshmnu()
		
	End Sub
	
	Private Sub ListView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Click
		' Any click on a listed pick removes the focused row.
		ListView2.Items.RemoveAt(sender.FocusedItem.Index)
		refreshmnu()
	End Sub
	
	
	Public Sub mnuTableQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableQuitter.Click
		xcmd("QUITTER")
	End Sub
	
	
	Public Sub mnuTableValider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableValider.Click
		xcmd("VALIDER")
	End Sub
	
	Sub refreshmnu()
		' Validation is offered only while at least one pick is listed.
		Dim Result As Boolean = ListView2.Items.Count > 0
		imgVALIDER.Visible = Result
		mnuTableValider.Enabled = Result
	End Sub
	
End Class
