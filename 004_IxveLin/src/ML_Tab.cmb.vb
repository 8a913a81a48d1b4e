' Turns menu and combo-box events on this form into commands for xcmd. Menu items built by
' createFormMenuItems carry their command string in Tag, and tag2cmd strips it with NoBlanc before
' dispatching it. Fixed menu entries send literal commands, the image button sends the command
' returned by a TABLE_ helper, and combo selection changes hand the form and the combo to TABLE_
' helpers.
Partial Friend Class ML_Tab_cmb
	Inherits System.Windows.Forms.Form
	
	Public WithEvents _mnuTable_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Cmb_StandardsList As System.Windows.Forms.ComboBox
	Public WithEvents Cmb_FiltersList As System.Windows.Forms.ComboBox
	
	Public Sub tag2cmd(ByVal tag_Renamed As String)
		xcmd(NoBlanc(tag_Renamed))
	End Sub
	
	Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Index is the sender's offset from _mnuFiltre_0 in mnuFiltres. For example, a sender at
		' position 5 with _mnuFiltre_0 at 2 gives 3, and the Tag of item 3 is dispatched.
		Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
		tag2cmd(mnuFiltres.DropDownItems.Item(Index).Tag)
	End Sub
	
	Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
		tag2cmd(mnuFichier.DropDownItems.Item(Index).Tag)
	End Sub
	
	Private Sub mnuSelec_Cmb2CasELU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelec_Cmb2CasELU.Click
		xcmd("CREER.CAS_ELU")
	End Sub
	
	Public Sub createFormMenuItems(ByRef parentItem As System.Windows.Forms.ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
		
		Dim Separateur As Boolean ' set to true if item is Menu Separator
		
		Separateur = False ' Will reset to True if then caption equals "-"
		
		If caption = "-" Then
			' creating the (-) Menu separator
			
			Dim M5 As New ToolStripSeparator
			' Nothing is inserted when i is 0, so the item already at InsertingPos is reused and
			' set up below instead.
			If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, M5)
			
			Separateur = True
		Else
			' standard creation of new Menu
			Dim MnuItem As New ToolStripMenuItem
			If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, MnuItem)
			
		End If
		
		'initialisation of the Menu Caption and Tag
		If parentItem.DropDownItems.Count > i + InsertingPos Then
			With parentItem.DropDownItems.Item(i + InsertingPos)
				.Text = MsgNum1(caption)
				.Tag = COMMANDE
				.Visible = True
				If Not Separateur Then
					' Removing before adding leaves a reused item with a single handler, so one
					' click runs its command once. Separators get no handler.
					RemoveHandler .Click, AddressOf mnuItem_Click
					AddHandler .Click, AddressOf mnuItem_Click
				End If
			End With
		End If
		
	End Sub
	
	Private Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim Mnu As ToolStripMenuItem = CType(eventSender, ToolStripMenuItem)
		tag2cmd(Mnu.Tag)
		
	End Sub
	
	Private Sub mnuSELEC_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_Copy.Click
		xcmd("SELEC_COPY")
	End Sub
	
	Private Sub mnuSelec_ImperfectionsColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelec_ImperfectionsColumns.Click
		xcmd("CREER.DFOPOT")
	End Sub
	
	Private Sub mnuOptions_DFOPOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_DFOPOT.Click
		xcmd("OPTCAL.DFOPOT")
	End Sub
	
	Private Sub imgFTR_Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
		' Dispatches whatever command string the helper returns.
		xcmd(TABLE_imgFTR_editer_Click())
	End Sub
	
	Private Sub imgFTR_Editer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
		' Integer division by the Left flag value stores 1 for the left button, 2 for the right
		' and 4 for the middle.
		DerButtonMouse = e.Button \ MouseButtons.Left
	End Sub
	
	Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
		TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
	End Sub
	
	Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
		TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
	End Sub
End Class
