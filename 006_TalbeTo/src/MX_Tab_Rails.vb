' Shows the rail records held in tab_rail(1..NbRail) in a sortable ListView and lets the user add
' or edit a rail through the PROP_RAIL dialog, or export the list to RTF. Toolbar clicks,
' double-click and Escape all go through xcmd, which runs the command and then refreshes which
' toolbar buttons are visible. The field der is shared between the click handler and xcmd and
' holds the rail number of the selected row. Load must set the column indexes before it builds the
' headers and fills the rows, and it ends with an INIT command to set the toolbar state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

Friend Class MX_Tab_Rails
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Clicking the same column again flips the order, but a new column keeps the current order:
	''' ascending on column 3, click 3 gives descending, then column 5 stays descending.
	''' </summary>
	Dim LastSortColumn As Short
	Dim SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
	
	''' <summary>
	''' Holds the tab_rail index of the last clicked row, or 0 when none is selected; it drives
	''' MODIFIER and the visibility of imgPROP.
	''' </summary>
	Dim der As Short
	
	''' <summary>
	''' Sub-item column indexes are filled in by Load in the order 1 to 17, because column 0 holds
	''' the row number.
	''' </summary>
	Dim nuCol_Diam_Galet As Byte
	Dim nuCol_eff_adm As Byte
	Dim nuCol_Haut_Bou As Byte
	Dim nuCol_Larg_Bou As Byte
	Dim nuCol_Larg_Util As Byte
	Dim nuCol_Haut_Ame As Byte
	Dim nuCol_ep_ame As Byte
	Dim nuCol_ep_sem As Byte
	Dim nuCol_Larg_Sem As Byte
	Dim nuCol_sect_diam As Byte
	Dim nuCol_poids As Byte
	Dim nuCol_f2 As Byte
	Dim nuCol_f3 As Byte
	Dim nuCol_h2 As Byte
	Dim nuCol_prix As Byte
	Dim nuCol_Couleur As Byte
	Dim nucol_nom As Byte
	
	
  ''' <summary>
  ''' Resize returns early while this flag is True.
  ''' </summary>
  Private IsInitializing As Boolean = True

	Private Sub MX_Tab_Rails_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    If IsInitializing Then Exit Sub

    TabForm_Resize(Me, ListView1, ImgQuitter)

	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		
		
	End Sub
	
	Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		
		xcmd("AJOUTER")
		
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		
		xcmd("QUITTER")
		
	End Sub
	
	Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
		
		If LastSortColumn = eventArgs.Column Then
			If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
				SortOrder = System.Windows.Forms.SortOrder.Descending
			ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then 
				SortOrder = System.Windows.Forms.SortOrder.Ascending
			End If
		End If
		
		LastSortColumn = eventArgs.Column
		
		ListView1.Sorting = SortOrder
		' The comparer is rebuilt for each click so that it compares the clicked column;
		' ListView1.Sorting supplies the direction.
		ListView1.ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
		ListView1.Sort()
	End Sub
	
  ''' <summary>
  ''' Command dispatcher for this form; every branch, including the empty INIT, falls through to the
  ''' toolbar visibility update at the end.
  ''' </summary>
  Private Sub xcmd(ByRef cmd As String)

    Dim prm_editorRTF As e_periphRTF
    Dim RTF As New GrRtfDocumentEngine

    Select Case cmd
      Case "EDIT_TOUT", "EDIT_SELEC"
        prm_editorRTF = e_periphRTF.editor

        Init_EdRTF(RTF, disc & "MELODY - Catalogue des rails.RTF")
        RTF_Edit_ListView(RTF, Me.ListView1, StrRight(cmd, "TOUT"))
        Close_EdRTF(RTF, prm_editorRTF)

        RTF = Nothing

      Case "AJOUTER"
        ' An index of 0 in ML_val(1) sends PROP_RAIL a new rail, while MODIFIER passes der;
        ' ShowDialog is modal, so the list is rebuilt only after the dialog closes.
        ML_val(1) = 0
        PROP_RAIL.ShowDialog()
        Me.Aff_TabRail()

      Case "MODIFIER"
        ML_val(1) = der
        PROP_RAIL.ShowDialog()
        Me.Aff_TabRail()

      Case "QUITTER"
        Me.Close()

      Case "INIT"

    End Select

    Me.imgPROP.Visible = der > 0
    ' The add button disappears once NbRail reaches 30.
    Me.imgNOUVEAU.Visible = NbRail < 30
	
	End Sub
	
	Private Sub MX_Tab_Rails_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			
			' Escape (27) closes the form through the same path as the quit button.
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub MX_Tab_Rails_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim cl As System.Windows.Forms.ColumnHeader
		Dim j, i As Short

    With ICO
		
			Call barOutilsInit(ImgQuitter, .ImgQUITTER)
			Call barOutilsAjout(imgPROP, .imgPROP, True)
			Call barOutilsAjout(imgEDIT, .imgNOTE, True, "Edition RTF: G=tout, D=sélection")
			Call barOutilsAjout(imgNOUVEAU, .imgPLUS)
		
		End With
		
		
		' Numbering runs nom=1 through Couleur=17, so i becomes 18 and the loop adds 18 columns,
		' indexed 0 to 17, before the headers are named.
		j = 0
		
		j = j + 1
		nucol_nom = j
		j = j + 1
		nuCol_Diam_Galet = j
		j = j + 1
		nuCol_eff_adm = j
		j = j + 1
		nuCol_Haut_Bou = j
		j = j + 1
		nuCol_Larg_Bou = j
		j = j + 1
		nuCol_Larg_Util = j
		j = j + 1
		nuCol_Haut_Ame = j
		j = j + 1
		nuCol_ep_ame = j
		j = j + 1
		nuCol_ep_sem = j
		j = j + 1
		nuCol_Larg_Sem = j
		j = j + 1
		nuCol_sect_diam = j
		j = j + 1
		nuCol_poids = j
		j = j + 1
		nuCol_f2 = j
		j = j + 1
		nuCol_f3 = j
		j = j + 1
		nuCol_h2 = j
		j = j + 1
		nuCol_prix = j
		j = j + 1
		nuCol_Couleur = j
		
		i = j + 1
		For j = 1 To i
			cl = Me.ListView1.Columns.Add("")
		Next 
		
		With ListView1
			.View = System.Windows.Forms.View.Details
			.Columns(0).Text = "Num"
			.Columns(nucol_nom).Text = "Nom"
			.Columns(nuCol_Diam_Galet).Text = "Diam Galet"
			.Columns(nuCol_eff_adm).Text = "Eff adm"
			.Columns(nuCol_Haut_Bou).Text = "Haut Boudin"
			.Columns(nuCol_Larg_Bou).Text = "Larg Boudin"
			.Columns(nuCol_Larg_Util).Text = "Larg utile"
			.Columns(nuCol_Haut_Ame).Text = "Haut âme"
			.Columns(nuCol_ep_ame).Text = "Ep âme"
			.Columns(nuCol_ep_sem).Text = "Ep semelle"
			.Columns(nuCol_Larg_Sem).Text = "Larg semelle"
			.Columns(nuCol_sect_diam).Text = "Sect_diam"
			.Columns(nuCol_poids).Text = "Poids"
			.Columns(nuCol_f2).Text = "f2"
			.Columns(nuCol_f3).Text = "f3"
			.Columns(nuCol_h2).Text = "h2"
			.Columns(nuCol_prix).Text = "Prix"
			.Columns(nuCol_Couleur).Text = "Couleur"
			.Alignment = System.Windows.Forms.ListViewAlignment.Default
		End With
		
		Call Aff_TabRail()
		' The list is fitted to the window once here, as Tab_Mat does.
		MX_Tab_Rails_Resize(Me, EventArgs.Empty)
		
		xcmd("INIT")
				
	End Sub
	
	
  Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick

    ' A double-click opens the editor only after a row has been selected by a click.
    If der > 0 Then
      xcmd("MODIFIER")
    End If

	End Sub
	
	
	Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
		
		' The item Text is the row's original tab_rail index set by Aff_TabRail, so der stays
		' correct after sorting; a non-numeric text gives Val = 0, which means no selection.
		der = CShort(Val(eventSender.FocusedItem.Text))
		xcmd("INIT")
		
	End Sub
	
	
  Private Sub MX_Tab_Rails_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    Dim key As Short = eventArgs.KeyCode
    Dim Shift As Short = eventArgs.KeyData \ &H10000

    Select Case key

    End Select

	End Sub
	
  ''' <summary>
  ''' Clears the list and rebuilds one row per rail, so it must be called again after any change to
  ''' tab_rail or NbRail.
  ''' </summary>
  Public Sub Aff_TabRail()

    ' With the coefficient at 1, the dimension columns show the stored values unchanged.
    Dim cResizeCoef As Short = 1

    Dim li As System.Windows.Forms.ListViewItem
    Dim i As Short
    Dim t As t_rail

    With ListView1

      .Items.Clear()

      For i = 1 To NbRail

        t = tab_rail(i)

        li = .Items.Add("")

        With li
          .Text = i

          ListView_AddSubItem(li, nucol_nom, Trim(t.nom))

          ListView_AddSubItem(li, nuCol_Diam_Galet, t.diam_galet)

          ListView_AddSubItem(li, nuCol_eff_adm, t.eff_adm)

          ListView_AddSubItem(li, nuCol_Haut_Bou, t.haut_bou * cResizeCoef)

          ListView_AddSubItem(li, nuCol_Larg_Bou, t.larg_bou * cResizeCoef)

          ListView_AddSubItem(li, nuCol_Larg_Util, t.larg_util * cResizeCoef)

          ListView_AddSubItem(li, nuCol_Haut_Ame, t.haut_ame * cResizeCoef)

          ListView_AddSubItem(li, nuCol_ep_ame, t.ep_ame * cResizeCoef)

          ListView_AddSubItem(li, nuCol_ep_sem, t.ep_sem * cResizeCoef)

          ListView_AddSubItem(li, nuCol_Larg_Sem, t.larg_sem * cResizeCoef)

          ListView_AddSubItem(li, nuCol_sect_diam, t.sect_diam)

          ListView_AddSubItem(li, nuCol_poids, t.poids)

          ListView_AddSubItem(li, nuCol_f2, t.f2)

          ListView_AddSubItem(li, nuCol_f3, t.f3)

          ListView_AddSubItem(li, nuCol_h2, t.H2)


          ListView_AddSubItem(li, nuCol_Couleur, Color_2_name(t.COULEUR))

          ' The price shows two decimals only when positive, so 12.5 shows as "12.50", and 0 or
          ' less shows as a single space.
          ListView_AddSubItem(li, nuCol_prix, IIf(t.prix > 0, VB6.Format(t.prix, "0.00"), " "))

        End With

      Next i

    End With

	End Sub
	
	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		
		xcmd("MODIFIER")
		
	End Sub
	
	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		
		' DerButtonMouse is set in MouseDown, which fires before Click, so a right click exports
		' only the selection and any other button exports the whole list.
		xcmd(IIf(DerButtonMouse = CONSTANT.e_MouseButton.RIGHT, "EDIT_SELEC", "EDIT_TOUT"))
		
	End Sub
	
	Private Sub imgEDIT_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
		
    ' MouseButtons.Left is &H100000 and Right is &H200000, so this integer division gives 1 or 2.
    DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

End Class
