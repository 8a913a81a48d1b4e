' Shows the font table as a ListView and lets the user change the thickness, color, height or
' width ratio of the selected or of all entries. Every action becomes a command string that xcmd
' dispatches: designer menus, toolbar images, keys, the Activated input loop and the runtime menu
' items whose Tag holds the command. Entry state lives in the shared FNT_tab, Selec and nFNT. Each
' change writes the entry back through FNT_Wcfg, then calls redess and Aff_TabFNT. Load must build
' the columns before Aff_TabFNT fills them, and it must build the menus before xcmd("INIT") sets
' imgPROP's visibility.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
#Region "MX_tab_Fnt - The font table form"
Partial Friend Class MX_tab_Fnt
	Inherits System.Windows.Forms.Form
	'HISTORIQUE
	'------------------------------------------------------------------------------------
	'	  10 Oct 07     Emploi de GereREC (gestion récursive) à la place de commun.his
	'	21 Nov 06    modif pour supporter scrollbar
	'------------------------------------------------------------------------------------
	'12 Jan 05 modif pour smartDC et GLOBALS
	
	
	Dim IsInitializing As Boolean
	''' <summary>
	''' Only the QUITTER command sets this to True. The Activated loop checks it so that it stops
	''' dispatching once the form has been closed.
	''' </summary>
	Dim ExitSub As Boolean
	
	''' <summary>
	''' LastSortColumn starts at 0 and SortOrder at Ascending. The toggle in
	''' ListView1_ColumnClick only swaps Ascending and Descending.
	''' </summary>
	Dim LastSortColumn As Short 'Used to decide sort-direction by comparing to
	' the currently selected column (e.Column)
	Dim SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
	
	''' <summary>
	''' Holds the entry number of the last clicked row, read from that row's text. While it is 0,
	''' Enter and double-click open nothing and imgPROP stays hidden.
	''' </summary>
	Dim derFNT As Short
	
	''' <summary>
	''' Load assigns these column indexes in order: name 1, title 2, width 3, Color 4, Csize 5,
	''' Rsize 6. Column 0 holds the entry number.
	''' </summary>
	Dim col_name, col_Color, col_width, col_title, col_Csize, col_Rsize As Byte
	
	'Modif pour support custom height and ratios
	' were previously hardcoded
    Dim arrStandardHeights As Double() = New Double() {0.25, 0.5, 0.75, 1.0, 1.25, 1.5, 1.75, 2.0}

    ''' <summary>
    ''' HEIGHT and RATIO commands carry an index into these arrays, not the value itself. For
    ''' example, "SEL_RATIO2" selects 1.0 and "ALL_HEIGHT3" selects 1.0.
    ''' </summary>
    Dim arrStandardRatios As Double() = New Double() {0.6, 0.8, 1.0, 1.2, 1.4}

    Public Sub New()
        MyBase.New()
        ' Resize events raised while InitializeComponent builds the controls are ignored while
        ' this flag is set.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

#Region "Standard commands "

    ''' <summary>
    ''' Every runtime item built by createFormMenuItems routes here, and its Tag carries the
    ''' command.
    ''' </summary>
    Private Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Item As ToolStripMenuItem = CType(eventSender, ToolStripMenuItem)
        tag2cmd(CStr(Item.Tag))
    End Sub

    Public Sub tag2cmd(ByVal tag_Renamed As String)
        ' The tag goes through COMMUN.NoBlanc before dispatch, so the command xcmd sees may differ
        ' from the raw Tag.
        xcmd(COMMUN.NoBlanc(tag_Renamed))
    End Sub
#End Region

    ''' <summary>
    ''' Reads input through saisieDon for as long as NbNivmac is positive and dispatches the first
    ''' token COMMUN.xac(1) whenever COMMUN.xi &gt; 0. Inside the loop, only the ExitSub flag set by
    ''' QUITTER leaves early.
    ''' </summary>
    Private Sub TabFNT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        COMMUN.xaX = 1000
        inisaisie()
        Do While NbNivmac > 0
            Dim fsaisie As Boolean = False
            cmn_ml_jv.saisieDon(fsaisie)
            If COMMUN.xi > 0 Then
                xcmd(COMMUN.xac(1))
                If ExitSub Then Exit Sub
            End If
        Loop

    End Sub

    Private Sub TabFNT_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Skipped during construction because ListView1 and ImgQuitter may not be laid out yet.
        If IsInitializing Then Exit Sub

        COMMUN.TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub TabFNT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Table_Form_Unload runs before Dispose so that the form is still usable during unload.
        tables.Table_Form_Unload(0, Me)
        Me.Dispose()
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click

        ' Relies on MouseDown having stored the button before Click fires. A right click edits
        ' every entry, and any other button edits only the selection.
        Select Case COMMUN.DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("ALL_MODIF")
            Case Else
                xcmd("SELEC_MODIF")
        End Select


    End Sub

    Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
        ' MouseButtons values are multiples of &H100000, so this integer division maps Left to 1,
        ' Right to 2 and Middle to 4.
        COMMUN.DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click

        xcmd("QUITTER")

    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        ' Clicking the same column again flips the direction, while a new column keeps the current
        ' one. LastSortColumn starts at 0, so a first click on column 0 sorts Descending.
        If LastSortColumn = eventArgs.Column Then
            ' Reverse the current sort direction for this column.
            If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                SortOrder = System.Windows.Forms.SortOrder.Descending
            ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then
                SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If

        LastSortColumn = eventArgs.Column
        ' Assigning Sorting already triggers a sort. The comparer is then replaced and Sort is
        ' called so that the clicked column drives the order.
        ListView1.Sorting = SortOrder ' l'affectation de valeur le déclenche !

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the
        ' ListView using the ListViewItemComparer object.
        ListView1.ListViewItemSorter = New COMMUN.ListViewItemComparer(eventArgs.Column)

        ListView1.Sort()


    End Sub

    ''' <summary>
    ''' Logs every command except INIT through his. SELEC_MODIF, MODIFIER, ALL_MODIF and
    ''' "MODIFIER.n" fill Selec and then fall through to the MX_PRO_FNT dialog. The prefix commands
    ''' apply their change directly and jump to fin, skipping the dialog. A command that matches
    ''' nothing, such as SUPPRIMER, only gets logged and reaches fin.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        Dim full_MODE As Boolean
        Dim numB As Integer
        If cmd <> "INIT" Then
            COMMUN.his("  " & cmd, False, False)
        End If

        ExitSub = False
        Select Case cmd
            Case "SELEC_MODIF", "MODIFIER"
                Call ListViewSelected_2_selec(ListView1, 0)
            Case "ALL_MODIF"
                Call ListViewALL_2_selec(ListView1, 0)
            Case "OPT_TAB"
                OPT_TAB.ShowDialog()
                Call Tab_Ini_Opt(ListView1)
                GoTo fin
            Case "QUITTER"
                ExitSub = True
                Me.Close()
                Exit Sub
            Case "INIT"
                GoTo fin
            Case Else
                ' "MODIFIER.n" edits exactly one entry: n must lie within 0..nFNT, Selec is
                ' cleared, and only entry n is set to -1 (True).
                If StrLeft(cmd, "MODIFIER.", False) Then
                    numB = StrRight_GetInt(cmd)
                    If (numB < 0) Or (numB > nFNT) Then Exit Sub
                    Call Mat_raz(Selec, 0)
                    Selec(numB) = -1
                Else

                    ' 19 Nov 04 ajout
                    If StrLeft(cmd, "ALL_T", False) Then
                        Call ListViewALL_2_selec(ListView1, 0)
                    ElseIf StrLeft(cmd, "SEL_T", False) Then
                        Call ListViewSelected_2_selec(ListView1, 0)
                    Else
                        GoTo nextColor
                    End If

                    ' The selection has already been filled before the number is parsed, so a bad
                    ' suffix leaves Selec changed but no entry modified. For example, "SEL_T3"
                    ' passes 3 to chgThickness.
                    numB = StrRight_GetInt(cmd)
                    If numB < 0 Then Exit Sub
                    chgThickness(CShort(numB))
                    GoTo fin

nextColor:
                    ' Tested only after the thickness prefixes fail. The suffix is an OLE color
                    ' integer built by AjMnu_C, so "ALL_C255" passes 255 to chgCOLOR.
                    If StrLeft(cmd, "ALL_C", False) Then
                        Call ListViewALL_2_selec(ListView1, 0)
                    ElseIf StrLeft(cmd, "SEL_C", False) Then
                        Call ListViewSelected_2_selec(ListView1, 0)
                    Else
                        GoTo nextHeight
                    End If
                    numB = StrRight_GetInt(cmd)
                    If numB < 0 Then Exit Sub
                    chgCOLOR(numB)
                    GoTo fin

                    ' Modif pour Height and Ratio
nextHeight:
                    If StrLeft(cmd, "ALL_HEIGHT", False) Then
                        Call ListViewALL_2_selec(ListView1, 0)
                    ElseIf StrLeft(cmd, "SEL_HEIGHT", False) Then
                        Call ListViewSelected_2_selec(ListView1, 0)
                    Else
                        GoTo nextRatio
                    End If
                    numB = StrRight_GetInt(cmd)

                    ' The suffix must be a valid index into arrStandardHeights (0..7 here). For
                    ' example, "ALL_HEIGHT4" applies 1.25.
                    If (numB < 0) Or (numB > UBound(arrStandardHeights)) Then Exit Sub
                    chgHeight(arrStandardHeights(numB))

                    GoTo fin

nextRatio:
                    ' This is the last prefix family; anything that fails it goes straight to fin.
                    If StrLeft(cmd, "ALL_RATIO", False) Then
                        Call ListViewALL_2_selec(ListView1, 0)
                    ElseIf StrLeft(cmd, "SEL_RATIO", False) Then
                        Call ListViewSelected_2_selec(ListView1, 0)
                    Else
                        GoTo fin
                    End If
                    numB = StrRight_GetInt(cmd)

                    ' The index must lie within arrStandardRatios (0..4). For example,
                    ' "SEL_RATIO4" applies 1.4.
                    If (numB < 0) Or (numB > UBound(arrStandardRatios)) Then Exit Sub
                    chgRatio(arrStandardRatios(numB))
                    GoTo fin
                End If
        End Select

        ' Reached only by the edit commands. The table is rebuilt after the dialog closes so that
        ' the rows show its changes.
        MX_PRO_FNT.ShowDialog()
        Aff_TabFNT()

fin:
        ' et pour toutes les commandes
        full_MODE = (derFNT > 0)
        ' Runs for every command that reaches fin. imgPROP is shown only once a row has been
        ' clicked.
        imgPROP.Visible = full_MODE
        Exit Sub

    End Sub

    ''' <summary>
    ''' Walks entries 0..nFNT and updates only the selected ones whose color differs, saving each
    ''' through FNT_Wcfg. redess and Aff_TabFNT run once, and only if something changed, so a no-op
    ''' selection causes no redraw.
    ''' </summary>
    Public Sub chgCOLOR(ByVal c As Integer)
        Dim numB As Short
        Dim change As Boolean

        For numB = 0 To nFNT
            If Selec(numB) Then
                With FNT_tab(numB)
                    If .Color <> c Then
                        .Color = c
                        change = True
                        COMMUN.FNT_Wcfg(numB)
                    End If
                End With
            End If
        Next

        If change Then
            Call redess()
            Aff_TabFNT()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as chgCOLOR, applied to Width.
    ''' </summary>
    Public Sub chgThickness(ByVal t As Short)
        Dim numB As Short
        Dim change As Boolean

        For numB = 0 To nFNT
            If Selec(numB) Then
                With FNT_tab(numB)
                    If .Width <> t Then
                        .Width = t
                        change = True
                        COMMUN.FNT_Wcfg(numB)
                    End If
                End With
            End If
        Next

        If change Then
            Call redess()
            Aff_TabFNT()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern applied to CSize, which is stored as Single. All the standard heights are
    ''' multiples of 0.25.
    ''' </summary>
    Public Sub chgHeight(ByVal h As Double)
        Dim numB As Short
        Dim change As Boolean


        For numB = 0 To nFNT
            If Selec(numB) Then
                With FNT_tab(numB)
                    If .CSize <> h Then
                        .CSize = CSng(h)
                        change = True
                        COMMUN.FNT_Wcfg(numB)
                    End If
                End With
            End If
        Next

        If change Then
            Call redess()
            Aff_TabFNT()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern applied to RSize, stored as Single.
    ''' </summary>
    Public Sub chgRatio(ByVal r As Double)
        Dim numB As Short
        Dim change As Boolean

        For numB = 0 To nFNT
            If Selec(numB) Then
                With FNT_tab(numB)
                    If .RSize <> r Then
                        .RSize = CSng(r)
                        change = True
                        COMMUN.FNT_Wcfg(numB)
                    End If
                End With
            End If
        Next

        If change Then
            Call redess()
            Aff_TabFNT()
        End If
    End Sub

	
	
	Private Sub TabFNT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		
		' Keys.Return and Keys.Escape equal the character codes 13 and 27, so the key code
		' comparison also works on characters.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return
				' Enter opens the dialog for the last clicked entry, the same as a double-click.
				If derFNT > 0 Then xcmd("MODIFIER" & "." & CStr(derFNT))
				
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
				
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	''' <summary>
	''' i is passed ByRef and incremented, so repeated calls fill consecutive positions in the
	''' submenu. IndeX is overwritten with the position used.
	''' </summary>
	Public Sub Aj_MnuAll_T(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		
		' s'il vaut zéro, alors on va travailler sur un vrai index à ajouter, sinon sur
		' un mini menu existant
		IndeX = i
		'UPGRADE_WARNING: Méthode _mnuALL_T_0.Add a été mise à niveau vers mnusALL_THICKNESS.DropDownItems. Cliquez ICI pour en savoir plus.
		createFormMenuItems(mnusALL_THICKNESS, i, caption, COMMANDE)
		i = i + 1
	End Sub
	
	Public Sub Aj_MnuSel_T(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
		
		' s'il vaut zéro, alors on va travailler sur un vrai index à ajouter, sinon sur
		' un mini menu existant
		IndeX = i
		'UPGRADE_WARNING: Méthode _mnuSEL_T_0.Add a été mise à niveau vers mnusSel_THICKNESS.DropDownItems. Cliquez ICI pour en savoir plus.
		createFormMenuItems(mnusSel_THICKNESS, i, caption, COMMANDE)
		i = i + 1
	End Sub


    ''' <summary>
    ''' Adds one color item to the "all" color submenu at position i and advances i for the next
    ''' call.
    ''' </summary>
    Public Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnusALL_COLOR, i, caption, COMMANDE)
        i = i + 1
    End Sub


    Public Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnusSEL_COLOR, i, caption, COMMANDE)
        i = i + 1
    End Sub

    'Used for adding indexed commands at runtime..
    Public Sub createFormMenuItems(ByRef parentItem As ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
        Dim NewItem As ToolStripItem
        Dim MustSetEventHandler As Boolean = False

        If caption = "-" Then
            Dim SeparatorBar As New ToolStripSeparator
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, SeparatorBar)
            MustSetEventHandler = True
        Else
            Dim SeparatorBar As New ToolStripMenuItem
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, SeparatorBar)
        End If

        ' Guards against an empty submenu when i = 0. In that case nothing is created or set.
        If parentItem.DropDownItems.Count > i + InsertingPos Then
            'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet txt(i). Cliquez ICI pour en savoir plus.
            NewItem = parentItem.DropDownItems.Item(i + InsertingPos)
            NewItem.Text = MsgNum1(caption)
            NewItem.Tag = COMMANDE
            NewItem.Visible = True

            If Not MustSetEventHandler Then
                RemoveHandler NewItem.Click, AddressOf mnuItem_Click
                AddHandler NewItem.Click, AddressOf mnuItem_Click
            End If

            NewItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The order matters: column indexes and headers must exist before Aff_TabFNT fills rows, and
    ''' the menus are built before the final INIT hides imgPROP.
    ''' </summary>
    Private Sub TabFNT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim tab As Short
        Dim ItmX As ColumnHeader

        Dim xcols As Integer
        Dim xcolsTot As Integer


        Call SetupFormRead(Me, "")

        'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet Form001.Tool().ImgQUITTER... Cliquez ICI pour en savoir plus.
        barOutilsInit(ImgQuitter, ICO.ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
        barOutilsAjout(Me.imgPROP, ICO.imgPROP, True, "")

        ' on scanne les colonnes pour extraire les entetes

        col_name = 0

        xcolsTot = 0
        ' With col_name starting at 0, the chain gives 1 through 6, and xcolsTot becomes 7 columns
        ' (0..6).
        col_name = col_name + 1
        col_title = col_name + 1
        col_width = col_title + 1
        col_Color = col_width + 1
        col_Csize = col_Color + 1
        col_Rsize = col_Csize + 1
        xcolsTot = col_Rsize + 1

        ' Une colonne "pour rien"
        For xcols = 1 To xcolsTot
            'UPGRADE_ISSUE: La méthode Add du contrôle ListView s'applique à un objet Column. Cliquez ICI pour en savoir plus.
            ItmX = Me.ListView1.Columns.Add("")
        Next xcols

        ' Called once the columns exist; the OPT_TAB command calls it again after the options
        ' dialog.
        Call Tab_Ini_Opt(ListView1)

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
            .Columns(col_Color).Text = "Couleurs"
            .Columns(col_Csize).Text = "Hauteur"
            .Columns(col_Rsize).Text = "B/H"

        End With

        Aff_TabFNT()

        ' la position d'insertiion varie
        Dim x As Short = 0
        ' x tracks positions in the "selected" submenus and z in the "all" ones. Both are reset
        ' before each family so that every submenu starts at 0 and reuses its first item.
        Dim z As Short = 0


        'UPGRADE_WARNING: Le tableau BasicColors possède un nouveau comportement. Cliquez ICI pour en savoir plus.

        ' #### Modif pour faire du menu contextuel ###
        For tab = 1 To 4
            ' Builds thickness items "=1" through "=4" with commands SEL_T1..SEL_T4 and
            ' ALL_T1..ALL_T4.
            Call Aj_MnuSel_T(x, "=" & tab, "SEL_T" & tab)
            Call Aj_MnuAll_T(z, "=" & tab, "ALL_T" & tab)
        Next

        x = 0
        z = 0
        For tab = 1 To nBasicColors
            ' Adds one color item per BasicColors entry from 1 to nBasicColors.
            Call AjMnu_C(x, z, BasicColors(tab))
        Next

        x = 0
        z = 0
        For tab = 0 To UBound(arrStandardHeights)
            Call AjMnu_Height(x, z, tab)
        Next


        x = 0
        z = 0
        For tab = 0 To UBound(arrStandardRatios)
            Call AjMnu_Ratio(x, z, tab)
        Next
        ' ### FIN MODIF Menu contextuel ###


        Call xcmd("INIT")

    End Sub

#Region "Modif Menus Hauteur Ratio"
    '
    Public Sub AjMnu_Height(ByRef js As Short, ByRef ja As Short, ByVal h As Integer)
        ' The caption shows the value with two decimals in the current culture, for example "=
        ' 1.25", but the command carries the array index.
        Call Aj_MnuSel_Height(js, "= " & arrStandardHeights(h).ToString("F2"), "SEL_HEIGHT" & h)
        Call Aj_MnuAll_Height(ja, "= " & arrStandardHeights(h).ToString("F2"), "ALL_HEIGHT" & h)
    End Sub

    Public Sub Aj_MnuSel_Height(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnuSel_Height, i, caption, COMMANDE)
        i = CShort(i + 1)
    End Sub

    Public Sub Aj_MnuAll_Height(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnuAll_Height, i, caption, COMMANDE)
        i = CShort(i + 1)
    End Sub

    Public Sub AjMnu_Ratio(ByRef js As Short, ByRef ja As Short, ByVal r As Integer)
        Call Aj_MnuSel_Ratio(js, "= " & arrStandardRatios(r).ToString("F1"), "SEL_RATIO" & r)
        Call Aj_MnuAll_Ratio(ja, "= " & arrStandardRatios(r).ToString("F1"), "ALL_RATIO" & r)
    End Sub
    '
    Public Sub Aj_MnuSel_Ratio(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnuSel_Ratio, i, caption, COMMANDE)
        i = CShort(i + 1)
    End Sub

    Public Sub Aj_MnuAll_Ratio(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        createFormMenuItems(Me.mnuAll_Ratio, i, caption, COMMANDE)
        i = CShort(i + 1)
    End Sub
#End Region

    Public Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As Color)
        ' The OLE integer is what is stored in FNT_tab().Color, and Aff_TabFNT turns it back into
        ' a Color with FromOle.
        Dim cOle As Integer = ColorTranslator.ToOle(c)
        Dim cName As String = Color_2_name(cOle)

        
        Call Aj_MnuSel_C(js, cName, "SEL_C" & cOle)
        Call Aj_MnuAll_C(ja, cName, "ALL_C" & cOle)

    End Sub


    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' Uses derFNT, which the Click handler has already set from the focused row.
        If derFNT > 0 Then xcmd("MODIFIER" & "." & CStr(derFNT))

    End Sub

    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        ' Val reads the number shown in column 0 of the focused row. INIT then refreshes imgPROP's
        ' visibility.
        derFNT = CShort(VB.Val(eventSender.FocusedItem.Text))
        xcmd("INIT")
    End Sub

    Private Sub TabFNT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                ' SUPPRIMER matches no branch of xcmd, so it is only logged.
                xcmd("SUPPRIMER")

        End Select
    End Sub
    ''' <summary>
    ''' First copies the current ListView selection into Selec so that the rebuild can restore it.
    ''' It then lists only entries 1..nFNT for which FNT_Visible is true, so entry 0 is never shown
    ''' even though the change loops cover it.
    ''' </summary>
    Public Sub Aff_TabFNT()

        Dim col As Integer
        Dim Height As Single
        Dim o, nom, width As String
        Dim title As String
        Dim Ratio As Single
        Dim I As Short


        Call ListViewSelected_2_selec(ListView1, 0)

        Dim itmx As ListViewItem
        With ListView1
            .Items.Clear()

            For I = 1 To nFNT
                If FNT_Visible(I) Then

                    With FNT_tab(I)
                        nom = .Name
                        width = CStr(.Width)
                        col = .Color

                        o = Color_2_name(col)

                        title = .Title
                        Height = .CSize
                        Ratio = .RSize
                        itmx = ListView1.Items.Add("")
                        With itmx
                            ' Restores the selection captured by ListViewSelected_2_selec before
                            ' the list was cleared.
                            .Selected = COMMUN.Selec(I)
                            .Text = COMMUN.frmtBUF(I, "###0", 4)
                            ' Each row is drawn in the entry's own color, converted from its
                            ' stored OLE value.
                            .ForeColor = ColorTranslator.FromOle(col)

                        End With
                        Call COMMUN.ListView_AddSubItem(itmx, col_name, nom)
                        Call COMMUN.ListView_AddSubItem(itmx, col_title, title)
                        Call COMMUN.ListView_AddSubItem(itmx, col_width, width)
                        Call COMMUN.ListView_AddSubItem(itmx, col_Color, o)
                        Call COMMUN.ListView_AddSubItem(itmx, col_Csize, CStr(Height))
                        Call COMMUN.ListView_AddSubItem(itmx, col_Rsize, CStr(Ratio))
                    End With
                End If
            Next I
        End With

    End Sub


    ''' <summary>
    ''' Routes the designer menu item to the same dispatcher as the runtime items.
    ''' </summary>
    Sub mnuSELEC_Modifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_Modifier.Click
        Dim cmd As String

        cmd = "SELEC_MODIF"
        xcmd(cmd)

    End Sub

    ''' <summary>
    ''' Opens the table options dialog and reapplies the options to ListView1.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim cmd As String
        cmd = "OPT_TAB"
        xcmd(cmd)


    End Sub


    ''' <summary>
    ''' Edits every entry, the same as right-clicking imgPROP.
    ''' </summary>
    Private Sub mnuAll_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAll_Modify.Click
        Dim cmd As String
        cmd = "ALL_MODIF"
        xcmd(cmd)
    End Sub

    ''' <summary>
    ''' Closes the form through the QUITTER command, which also stops the Activated loop.
    ''' </summary>
    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        Dim cmd As String
        cmd = "QUITTER"
        xcmd(cmd)
    End Sub
End Class
#End Region
