' Shows the pen table in a ListView (number, name, title, width, style and color) and lets the
' user edit the pens one at a time, by list selection or all at once. Every button, key and menu
' item ends up in xcmd, which dispatches on a command string; generated menu items carry that
' string in their Tag. Load builds the columns, fills the list and generates the thickness, style
' and color submenus, then sends "INIT". The change methods edit the PEN_tab entries flagged in
' the shared Selec array, save each changed pen, then redraw and refill the list once.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports TalbeTo.CONSTANT
Imports TalbeTo.CONSTANT_GENER
Friend Class MX_tab_Pen
	Inherits System.Windows.Forms.Form
	Dim IsInitializing As Boolean
	''' <summary>
	''' Set to True only by the QUITTER command, so the Activated loop stops once the form is
	''' closing.
	''' </summary>
	Private ExitSub As Boolean
	'
	Private LastSortColumn As Short
	Private SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
	'
	Private derPEN As Short
	'
	Private col_name As Byte
	Private col_Color As Byte
	Private col_width As Byte
	Private col_style As Byte
	Private col_title As Byte
	'
	Private Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim mnu As System.Windows.Forms.ToolStripMenuItem = eventSender
		tag2cmd(mnu.Tag)
	End Sub
	
	Public Sub tag2cmd(ByVal tag As String)
		xcmd(NoBlanc(tag))
	End Sub
	
	
	''' <summary>
	''' Sets xaX and calls inisaisie, then keeps calling saisieDon while NbNivmac is above 0 and
	''' dispatches xac(1) whenever xi is above 0; it returns early when that command was QUITTER.
	''' </summary>
	Private Sub ME_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		xaX = 1000
		inisaisie()
		While NbNivmac > 0
			saisieDon(False)
			If xi > 0 Then
				xcmd(xac(1))
				If ExitSub = True Then Exit Sub
			End If
		End While
	End Sub
	
	Private Sub TabPen_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Resize events raised while the form is still being built are ignored.
		If IsInitializing Then Exit Sub
		TabForm_Resize(Me, ListView1, ImgQuitter)
	End Sub
	
	Private Sub TabPen_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Dim UnloadMode As Integer
		Table_Form_Unload(UnloadMode, Me)
		
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Uses the button stored by MouseDown, because the Click event does not report which mouse
	''' button was used.
	''' </summary>
	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                xcmd("TOUT_MODIF")
            Case Else
                xcmd("SELEC_MODIF")
        End Select
    End Sub

    Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
        ' MouseButtons values are multiples of &H100000, so integer division maps Left (&H100000)
        ' to 1, Right (&H200000) to 2 and Middle (&H400000) to 4.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		
		xcmd("QUITTER")
		
	End Sub
	
	Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
		Dim ColumnNum As Integer = eventArgs.Column
		' The order flips only when the same column is clicked again. A new column keeps the
		' current order.
		If LastSortColumn = ColumnNum Then
			If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
				SortOrder = System.Windows.Forms.SortOrder.Descending
			ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then 
				SortOrder = System.Windows.Forms.SortOrder.Ascending
			End If
		End If
		
		'   Assign LastSortColumn
		LastSortColumn = ColumnNum
		
		'   Select and display the sort Order
		ListView1.Sorting = SortOrder
		
		'   Mark it as Sortable
		ListView1.ListViewItemSorter = New ListViewItemComparer(ColumnNum)
		
		'   Sort
		ListView1.Sort()
		
	End Sub
	
	''' <summary>
	''' Dispatches a command string. Editing commands fill Selec and fall through to the pen dialog.
	''' Prefixed commands such as "SEL_S3" or "ALL_C255" pass the trailing number to chgThickness,
	''' chgSTYLE or chgCOLOR. Everything except QUITTER and the early exits ends at NxtCmd3.
	''' </summary>
	Private Sub xcmd(ByRef cmd As String)
		Dim ipen As Integer
		
		' INIT is sent on load and on every row click, so it is kept out of the log.
		If cmd <> "INIT" Then his("  " & cmd, False, False)
		
		' Reset on each call so that only a QUITTER in this call leaves it True for the Activated
		' loop.
		ExitSub = False
		
		Select Case cmd
			Case "SELEC_MODIF", "MODIFIER"
				ListViewSelected_2_selec(ListView1, 0)
			Case "ALL_MODIF"
				ListViewALL_2_selec(ListView1, 0)
			Case "OPT_TAB"
				OPT_TAB.ShowDialog()
				Tab_Ini_Opt(ListView1)
				GoTo NxtCmd3
			Case "QUITTER"
				ExitSub = True
				Me.Close()
				Exit Sub
			Case "INIT"
				GoTo NxtCmd3
			Case Else
				' "MODIFIER.n" comes from Return or a double-click on the current row. Exit Select
				' carries it on to the pen dialog.
				If StrLeft(cmd, "MODIFIER.", False) Then
					ipen = StrRight_GetInt(cmd)
					' Numbers outside 0..nPEN are dropped quietly: there is no dialog and no
					' imgPROP update.
					If ipen < 0 Or ipen > nPEN Then Exit Sub
					' Clears every flag and then sets only pen n, so the dialog works on that
					' single pen whatever is selected in the list.
					Mat_raz(Selec, 0)
					Selec(ipen) = True
					Exit Select
				Else
					' The thickness, style and color prefixes are tested in that order through the
					' NxtCmd labels; the first matching prefix decides. For "SEL_S3" the T tests
					' fail, NxtCmd1 matches SEL_S and chgSTYLE runs.
					If StrLeft(cmd, "ALL_T", False) Then
						ListViewALL_2_selec(ListView1, 0)
					ElseIf StrLeft(cmd, "SEL_T", False) Then
						ListViewSelected_2_selec(ListView1, 0)
					Else
						GoTo NxtCmd1
					End If
					ipen = StrRight_GetInt(cmd)
					' A negative number ends the command after Selec has already been refilled,
					' and imgPROP is not updated.
					If ipen < 0 Then Exit Sub
					chgThickness(ipen)
					GoTo NxtCmd3
				End If
				
NxtCmd1: 
				If StrLeft(cmd, "ALL_S", False) Then
					ListViewALL_2_selec(ListView1, 0)
				ElseIf StrLeft(cmd, "SEL_S", False) Then
					ListViewSelected_2_selec(ListView1, 0)
				Else
					GoTo NxtCmd2
				End If
				ipen = StrRight_GetInt(cmd)
				If ipen < 0 Then Exit Sub
				chgSTYLE(ipen)
				GoTo NxtCmd3
				
NxtCmd2: 
				If StrLeft(cmd, "ALL_C", False) Then
					ListViewALL_2_selec(ListView1, 0)
				ElseIf StrLeft(cmd, "SEL_C", False) Then
					ListViewSelected_2_selec(ListView1, 0)
				Else
					' Commands that match no case and no prefix end here and only refresh imgPROP.
					GoTo NxtCmd3
				End If
				ipen = StrRight_GetInt(cmd)
				If ipen < 0 Then Exit Sub
				chgCOLOR(ipen)
				GoTo NxtCmd3
		End Select
		
		' Reached only from SELEC_MODIF, MODIFIER, ALL_MODIF and "MODIFIER.n". The dialog is
		' modal, so the list is rebuilt after it closes.
		MX_PRO_PEN.ShowDialog()
		
		Aff_TabPen()
NxtCmd3: 
		imgPROP.Visible = (derPEN > 0)
	End Sub
	
	
	''' <summary>
	''' Goes through indexes 0 to nPEN inclusive. A pen is written with PEN_Wcfg only if it is
	''' flagged and its color really changes. With three selected pens, two of which already have
	''' color c, there is one write, then one redraw and one refill. c is an OLE color integer, the
	''' same form AjMnu_C puts into the command.
	''' </summary>
	Public Sub chgCOLOR(ByVal c As Integer)
		Dim i As Short
		Dim changed As Boolean
		
		For i = 0 To nPEN
			If Selec(i) Then
                With PEN_tab(i)
                    If .Color <> c Then
                        .Color = c
                        changed = True
                        PEN_Wcfg((i))
                    End If
                End With
            End If
		Next 
		If changed Then
			redess()
			Aff_TabPen()
		End If
	End Sub
	
	''' <summary>
	''' Follows the chgCOLOR pattern for the draw style; the style menus send values 0 to 6.
	''' </summary>
	Public Sub chgSTYLE(ByVal s As e_drawstyle)
		Dim i As Short
		Dim changed As Boolean
		
		For i = 0 To nPEN
			If Selec(i) Then
                With PEN_tab(i)
                    If .Style <> s Then
                        .Style = s
                        changed = True
                        PEN_Wcfg((i))
                    End If
                End With
            End If
		Next 
		If changed Then
			redess()
			Aff_TabPen()
		End If
	End Sub
	
	''' <summary>
	''' Follows the chgCOLOR pattern for the width; the thickness menus send values 1 to 4.
	''' </summary>
	Public Sub chgThickness(ByVal t As Short)
		Dim i As Short
		Dim changed As Boolean
		
		For i = 0 To nPEN
			If Selec(i) Then
                With PEN_tab(i)
                    If .Width <> t Then
                        .Width = t
                        changed = True
                        PEN_Wcfg((i))
                    End If
                End With
            End If
		Next 
		If changed Then
			redess()
			Aff_TabPen()
		End If
	End Sub
	
	Private Sub ME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Return opens the dialog for the last clicked pen, and Escape closes the form.
			Case System.Windows.Forms.Keys.Return
				If derPEN > 0 Then xcmd("MODIFIER." & derPEN)
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Each Aj_Mnu helper fills one entry and advances the ByRef counter, so successive calls fill
	''' consecutive positions; IndeX gets the position used, before the increment.
	''' </summary>
	Public Sub Aj_MnuAll_T(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		IndeX = i
		createFormMenuItems(Me.mnusALL_THICKNESS, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuSel_T(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		IndeX = i
		createFormMenuItems(Me.mnusSel_THICKNESS, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuAll_S(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		IndeX = i
		createFormMenuItems(Me.mnusALL_Style, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuSel_S(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		IndeX = i
		createFormMenuItems(Me.mnusSEL_STYLE, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
		createFormMenuItems(Me.mnusALL_COLOR, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
		createFormMenuItems(Me.mnusSEL_COLOR, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	''' <summary>
	''' For i &gt; 0 a new item is inserted at i + InsertingPos. For i = 0 nothing is inserted, and
	''' the item already at that position is reused and filled in. A caption of "-" gives a
	''' separator, which gets no click handler.
	''' </summary>
	Public Sub createFormMenuItems(ByRef parentItem As System.Windows.Forms.ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
		Dim is_separator As Boolean = False
        Dim c As System.Windows.Forms.ToolStripItem
        If (caption = "-") Then
            Dim item As System.Windows.Forms.ToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
            If i > 0 Then
                parentItem.DropDownItems.Insert(i + InsertingPos, item)
            End If
            is_separator = True
        Else
            Dim item As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
            If i > 0 Then
                parentItem.DropDownItems.Insert(i + InsertingPos, item)
            End If
        End If
        ' Guards the case where i = 0 and the dropdown has no item to reuse; then nothing is set.
        If (parentItem.DropDownItems.Count > i + InsertingPos) Then
            c = parentItem.DropDownItems.Item(i + InsertingPos)
            c.Text = MsgNum1(caption)
            c.Tag = COMMANDE
            c.Visible = True
            If Not ((is_separator)) Then
                ' The handler is removed before it is added, so filling a reused item again does
                ' not attach it twice.
                RemoveHandler c.Click, New System.EventHandler(AddressOf Me.mnuItem_Click)
                AddHandler c.Click, New System.EventHandler(AddressOf Me.mnuItem_Click)
            End If
            c = Nothing
        End If
    End Sub

    Private Sub TabPen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")
        With ICO

            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgPROP, .imgPROP, True, "")

        End With

        Dim icol, i, NbCol As Integer
        icol = 0
        ' The increments give name 1, title 2, width 3, style 4, color 5; NbCol is 6 so that
        ' column 0 exists for the pen number.
        icol = icol + 1
        col_name = icol
        icol = icol + 1
        col_title = icol
        icol = icol + 1
        col_width = icol
        icol = icol + 1
        col_style = icol
        icol = icol + 1
        col_Color = icol
        NbCol = icol + 1
        Dim ch As System.Windows.Forms.ColumnHeader
        For i = 1 To NbCol
            ch = ListView1.Columns.Add("")
        Next i

        Tab_Ini_Opt(ListView1)
        With ListView1
            .View = System.Windows.Forms.View.Details
            .Columns(0).Text = "Num"
            With .Columns(col_name)
                .Text = "Nom"
                .Width = 100
            End With
            With .Columns(col_title)
                .Text = "Titre"
                .Width = 200
            End With
            .Columns(col_width).Text = "Epaisseur"
            With .Columns(col_style)
                .Text = "Style"
                .Width = 200
            End With
            .Columns(col_Color).Text = "Couleurs"
        End With

        Aff_TabPen()
        Dim COMMANDE As String
        Dim i_t As Short
        i = 0
        Dim i_t_all As Short
        Dim caption As String
        i_t = 0
        ' i is the value put in the caption and command, while i_t and i_t_all hold positions in
        ' their own submenus. On the first pass both counters are 0, so the existing first items
        ' become "=1" with SEL_T1 and ALL_T1; later passes insert new items.
        For i = 1 To 4
            caption = "=" & i
            COMMANDE = "SEL_T" & i
            Call Aj_MnuSel_T(i_t, caption, COMMANDE)
            caption = "=" & i
            COMMANDE = "ALL_T" & i
            Call Aj_MnuAll_T(i_t_all, caption, COMMANDE)
        Next i
        ' The counters are reset so each new pair of submenus starts by reusing its own first
        ' item.
        i_t = 0
        i_t_all = 0
        For i = 0 To 6
            caption = DrawStyle_2_str(CType(i, e_drawstyle))
            COMMANDE = "SEL_S" & i
            Call Aj_MnuSel_S(i_t, caption, COMMANDE)
            COMMANDE = "ALL_S" & i
            Call Aj_MnuAll_S(i_t_all, caption, COMMANDE)
        Next i
        i_t = 0
        i_t_all = 0
        For i = 1 To nBasicColors
            AjMnu_C(i_t, i_t_all, BasicColors(i))
        Next i
        ' INIT skips logging and the dialog and only sets imgPROP visibility; it starts hidden
        ' because derPEN is still 0.
        xcmd("INIT")
    End Sub

    ''' <summary>
    ''' The same OLE integer is used for the color name and as the command suffix, so chgCOLOR
    ''' compares it with PEN_tab colors in the same form. ToOle stores colors in BGR order:
    ''' Color.Red gives 255, which gives "SEL_C255".
    ''' </summary>
    Public Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As System.Drawing.Color)
        Dim icl As Integer
        Dim cl As String
        Dim COMMANDE As String
        icl = ColorTranslator.ToOle(c)
        cl = Color_2_name(icl)
        COMMANDE = "SEL_C" & icl
        Call Aj_MnuSel_C(js, cl, COMMANDE)
        COMMANDE = "ALL_C" & icl
        Call Aj_MnuAll_C(ja, cl, COMMANDE)
    End Sub
		
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		If derPEN > 0 Then
			xcmd("MODIFIER." & derPEN)
		End If
	End Sub
	
	
	Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
		' Val skips the leading spaces of the padded number written by Aff_TabPen, so "   3"
		' becomes 3. The INIT that follows shows or hides imgPROP.
		derPEN = CShort(Val(eventSender.FocusedItem.Text))
		xcmd("INIT")
	End Sub
	
	Private Sub TabPen_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Delete
				' Delete sends "SUPPRIMER", which matches no case in xcmd.
				xcmd("SUPPRIMER")
		End Select
	End Sub
	
	''' <summary>
	''' Reads the current list selection before clearing the list, then restores each row's Selected
	''' flag from Selec so the selection survives the rebuild. Only pens 1 to nPEN for which
	''' PEN_Visible is true are listed, and each row is drawn in its pen's own color.
	''' </summary>
	Public Sub Aff_TabPen()
		Dim cl As String
		Dim sl, sc, sw, stl As String
		Dim ipen, icl As Integer
		Dim itm As System.Windows.Forms.ListViewItem
		
		ListViewSelected_2_selec(ListView1, 0)
		With ListView1
			.Items.Clear()
			For ipen = 1 To nPEN
				If PEN_Visible((ipen)) Then
					With PEN_tab(ipen)
						sl = .Name
						sw = .Width
						icl = .Color
						cl = Color_2_name(icl)
						sc = DrawStyle_2_str(.Style)
						stl = .Title
					End With
					itm = .Items.Add("")
					With itm
						.Selected = Selec(ipen)
						' This padded number is the text that ListView1_ItemClick parses back into
						' derPEN.
						.Text = frmtBUF(ipen, "###0", 4)
						.ForeColor = System.Drawing.ColorTranslator.FromOle(icl)
					End With
					ListView_AddSubItem(itm, col_name, sl)
					ListView_AddSubItem(itm, col_title, stl)
                    ListView_AddSubItem(itm, col_width, sw)
                    ListView_AddSubItem(itm, col_style, sc)
					ListView_AddSubItem(itm, col_Color, cl)
				End If
			Next 
		End With
		
	End Sub
	
	''' <summary>
	''' Each of these menu handlers only passes a fixed command to xcmd.
	''' </summary>
	Public Sub mnuSELEC_Modifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_Modifier.Click
		xcmd("SELEC_MODIF")
	End Sub
	
	Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
		xcmd("OPT_TAB")
	End Sub
	
	Private Sub mnuAll_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAll_Modify.Click
		xcmd("ALL_MODIF")
	End Sub
	
	Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
		xcmd("QUITTER")
	End Sub
End Class
