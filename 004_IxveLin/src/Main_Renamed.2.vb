' Fills several of the form's drop-down menus with one entry per standard file name, one category
' at a time. Each BLxx method reads its category's entry count from nFicStd and the names from
' LstFicStd. In both arrays the category number is the first index, and LstFicStd's second index
' is the entry's 1-based position. New items go into a fixed parent menu, either after a fixed
' position (categories 1, 2, 4, 5 and 6) or after a separator field whose index is looked up at
' call time (categories 7 to 11). All items of one category share one Click handler, and an empty
' category hides the item that would sit just above its list. Both arrays must be filled before
' these methods run, and each call inserts a fresh set of items without removing any added
' earlier.
Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form
#Region "Composants Windows Form"

    Public WithEvents _FicDer_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuNewAtt1_std_0 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' _mnuGen07_0 marks where BL07_Ini_MnuFicSTD inserts its entries in mnusENCAS_PouPou and is
    ''' hidden when category 7 is empty; _mnuGen08_0 to _mnuGen11_0 play the same part for BL08 to
    ''' BL11 in their own menus.
    ''' </summary>
    Public WithEvents _mnuGen07_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuNewAtt2_std_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen13_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen03_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuNewAtt4_std_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen09_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen10_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnu2Gen13_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuNewAtt6_std_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen08_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen12_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen14_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuGen11_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnu2Gen14_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAffichages As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff1_all As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOptAff_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff_nul1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOptAff_Load As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff_Save As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptCouleurs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAffTpl As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoomMaxi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoomAvant As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoomArriere As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

#End Region

	''' <summary>
	''' Adds category 1 entries to mnuNewEnc from index 4 onward, so the existing item at index 3
	''' stays directly above them. With nFicStd(1) = 0 that item is hidden and nothing is added.
	''' Example: with 2 names, they land at indexes 4 and 5 in list order.
	''' </summary>
	Public Sub BL01_Ini_MnuFicSTD()
		Dim n01 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		If nFicStd(1) = 0 Then
			mnuNewEnc.DropDownItems.Item(3).Visible = False
		Else
			' The Short counter runs from 1 to nFicStd(1) inclusive, matching the 1-based second
			' index of LstFicStd.
			For n01 = 1 To Me.nFicStd(1)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				' Each insert at n01 + 3 lands just after the previous one, which keeps list
				' order. Insert needs the index to be no greater than the current count, so
				' mnuNewEnc must already hold at least four items before the first pass.
				mnuNewEnc.DropDownItems.Insert(n01 + 3, mnuFicStd)
				mnuNewEnc.DropDownItems.Item(n01 + 3).Text = Me.LstFicStd(1, n01)
				mnuNewEnc.DropDownItems.Item(n01 + 3).Visible = True
				' RemoveHandler on a newly created item has nothing to detach, so the pair leaves
				' exactly one subscription to mnuNewAtt1_std_Click.
				RemoveHandler mnuNewEnc.DropDownItems.Item(n01 + 3).Click, AddressOf Me.mnuNewAtt1_std_Click
				AddHandler mnuNewEnc.DropDownItems.Item(n01 + 3).Click, AddressOf Me.mnuNewAtt1_std_Click
			Next n01
		End If
	End Sub
	''' <summary>
	''' Follows the BL01_Ini_MnuFicSTD pattern for category 2 in mnuNewPied, but entries start at
	''' index 3, and the item at index 2 is the one hidden when the category is empty.
	''' </summary>
	Public Sub BL02_Ini_MnuFicSTD()
		Dim n02 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		If nFicStd(2) = 0 Then
			mnuNewPied.DropDownItems.Item(2).Visible = False
		Else
			For n02 = 1 To Me.nFicStd(2)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnuNewPied.DropDownItems.Insert(n02 + 2, mnuFicStd)
				mnuNewPied.DropDownItems.Item(n02 + 2).Text = Me.LstFicStd(2, n02)
				mnuNewPied.DropDownItems.Item(n02 + 2).Visible = True
				RemoveHandler mnuNewPied.DropDownItems.Item(n02 + 2).Click, AddressOf Me.mnuNewAtt2_std_Click
				AddHandler mnuNewPied.DropDownItems.Item(n02 + 2).Click, AddressOf Me.mnuNewAtt2_std_Click
			Next n02
		End If
	End Sub
	''' <summary>
	''' Category 4 in mnuNewT_L, using the same offsets as BL02_Ini_MnuFicSTD: entries from index 3,
	''' with index 2 hidden when nFicStd(4) is 0.
	''' </summary>
	Public Sub BL04_Ini_MnuFicSTD()
		Dim n04 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		If nFicStd(4) = 0 Then
			mnuNewT_L.DropDownItems.Item(2).Visible = False
		Else
			For n04 = 1 To Me.nFicStd(4)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnuNewT_L.DropDownItems.Insert(n04 + 2, mnuFicStd)
				mnuNewT_L.DropDownItems.Item(n04 + 2).Text = Me.LstFicStd(4, n04)
				mnuNewT_L.DropDownItems.Item(n04 + 2).Visible = True
				RemoveHandler mnuNewT_L.DropDownItems.Item(n04 + 2).Click, AddressOf Me.mnuNewAtt4_std_Click
				AddHandler mnuNewT_L.DropDownItems.Item(n04 + 2).Click, AddressOf Me.mnuNewAtt4_std_Click
			Next n04
		End If
	End Sub
	''' <summary>
	''' Category 5 in mnuNewAtt5, with entries from index 3 and index 2 hidden when empty, wired to
	''' mnuNewAtt5_std_Click.
	''' </summary>
	Public Sub BL05_Ini_MnuFicSTD()
		Dim n05 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		If nFicStd(5) = 0 Then
			mnuNewAtt5.DropDownItems.Item(2).Visible = False
		Else
			For n05 = 1 To Me.nFicStd(5)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnuNewAtt5.DropDownItems.Insert(n05 + 2, mnuFicStd)
				mnuNewAtt5.DropDownItems.Item(n05 + 2).Text = Me.LstFicStd(5, n05)
				mnuNewAtt5.DropDownItems.Item(n05 + 2).Visible = True
				RemoveHandler mnuNewAtt5.DropDownItems.Item(n05 + 2).Click, AddressOf Me.mnuNewAtt5_std_Click
				AddHandler mnuNewAtt5.DropDownItems.Item(n05 + 2).Click, AddressOf Me.mnuNewAtt5_std_Click
			Next n05
		End If
	End Sub
	''' <summary>
	''' Category 6 in mnuNouveau_Eclisse starts one slot earlier than the others. Entries begin at
	''' index 2, and the item at index 1 is hidden when nFicStd(6) is 0.
	''' </summary>
	Public Sub BL06_Ini_MnuFicSTD()
		Dim n06 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		If nFicStd(6) = 0 Then
			mnuNouveau_Eclisse.DropDownItems.Item(1).Visible = False
		Else
			For n06 = 1 To Me.nFicStd(6)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnuNouveau_Eclisse.DropDownItems.Insert(n06 + 1, mnuFicStd)
				mnuNouveau_Eclisse.DropDownItems.Item(n06 + 1).Text = Me.LstFicStd(6, n06)
				mnuNouveau_Eclisse.DropDownItems.Item(n06 + 1).Visible = True
				RemoveHandler mnuNouveau_Eclisse.DropDownItems.Item(n06 + 1).Click, AddressOf Me.mnuNewAtt6_std_Click
				AddHandler mnuNouveau_Eclisse.DropDownItems.Item(n06 + 1).Click, AddressOf Me.mnuNewAtt6_std_Click
			Next n06
		End If
	End Sub
	''' <summary>
	''' Unlike the fixed-offset methods, the start point comes from the current position of
	''' _mnuGen07_0 in mnusENCAS_PouPou, so items placed above that separator do not shift the list
	''' off target. Example: with the separator at index 5 and nFicStd(7) = 3, the names land at 6,
	''' 7 and 8. With 0 names, the separator itself is hidden.
	''' </summary>
	Public Sub BL07_Ini_MnuFicSTD()
		Dim n07 As System.Int16
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		Dim index_gen07 As Integer
		' IndexOf returns -1 when the separator is not in this dropdown, which would send the
		' first entry to index 0.
		index_gen07 = Me.mnusENCAS_PouPou.DropDownItems.IndexOf(Me._mnuGen07_0)
		If nFicStd(7) = 0 Then
			Me._mnuGen07_0.Visible = False
		Else
			For n07 = 1 To Me.nFicStd(7)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				' index_gen07 is read only once, before the loop. That holds because every insert
				' lands below the separator and leaves its index unchanged.
				mnusENCAS_PouPou.DropDownItems.Insert(index_gen07 + n07, mnuFicStd)
				mnusENCAS_PouPou.DropDownItems.Item(index_gen07 + n07).Text = Me.LstFicStd(7, n07)
				mnusENCAS_PouPou.DropDownItems.Item(index_gen07 + n07).Visible = True
				RemoveHandler mnusENCAS_PouPou.DropDownItems.Item(index_gen07 + n07).Click, AddressOf Me.mnugen07_Click
				AddHandler mnusENCAS_PouPou.DropDownItems.Item(index_gen07 + n07).Click, AddressOf Me.mnugen07_Click
			Next n07
		End If
	End Sub
	''' <summary>
	''' Same as BL07_Ini_MnuFicSTD for category 8, anchored on _mnuGen08_0 inside mnusENCAS_PouPot
	''' and wired to mnuGen08_Click.
	''' </summary>
	Public Sub BL08_Ini_MnuFicSTD()
		Dim n08 As System.Int16
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		Dim index_gen08 As Integer
		index_gen08 = Me.mnusENCAS_PouPot.DropDownItems.IndexOf(Me._mnuGen08_0)
		If nFicStd(8) = 0 Then
			Me._mnuGen08_0.Visible = False
		Else
			For n08 = 1 To Me.nFicStd(8)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnusENCAS_PouPot.DropDownItems.Insert(index_gen08 + n08, mnuFicStd)
				mnusENCAS_PouPot.DropDownItems.Item(index_gen08 + n08).Text = Me.LstFicStd(8, n08)
				mnusENCAS_PouPot.DropDownItems.Item(index_gen08 + n08).Visible = True
				RemoveHandler mnusENCAS_PouPot.DropDownItems.Item(index_gen08 + n08).Click, AddressOf Me.mnuGen08_Click
				AddHandler mnusENCAS_PouPot.DropDownItems.Item(index_gen08 + n08).Click, AddressOf Me.mnuGen08_Click
			Next n08
		End If
	End Sub
	''' <summary>
	''' Category 9 version of the separator-anchored pattern, inserting after _mnuGen09_0 in
	''' mnusAtt09 and wiring each entry to mnuGen09_Click.
	''' </summary>
	Public Sub BL09_Ini_MnuFicSTD()
		Dim n09 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		Dim index_gen09 As Integer
		index_gen09 = Me.mnusAtt09.DropDownItems.IndexOf(Me._mnuGen09_0)
		If nFicStd(9) = 0 Then
			Me._mnuGen09_0.Visible = False
		Else
			For n09 = 1 To Me.nFicStd(9)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnusAtt09.DropDownItems.Insert(index_gen09 + n09, mnuFicStd)
				mnusAtt09.DropDownItems.Item(index_gen09 + n09).Text = Me.LstFicStd(9, n09)
				mnusAtt09.DropDownItems.Item(index_gen09 + n09).Visible = True
				RemoveHandler mnusAtt09.DropDownItems.Item(index_gen09 + n09).Click, AddressOf Me.mnuGen09_Click
				AddHandler mnusAtt09.DropDownItems.Item(index_gen09 + n09).Click, AddressOf Me.mnuGen09_Click
			Next n09
		End If
	End Sub
	''' <summary>
	''' Category 10 version, inserting after _mnuGen10_0 in mnusAtt10. The separator is hidden when
	''' nFicStd(10) is 0.
	''' </summary>
	Public Sub BL10_Ini_MnuFicSTD()
		Dim n10 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		Dim index_gen10 As Integer
		index_gen10 = Me.mnusAtt10.DropDownItems.IndexOf(Me._mnuGen10_0)
		If nFicStd(10) = 0 Then
			Me._mnuGen10_0.Visible = False
		Else
			For n10 = 1 To Me.nFicStd(10)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnusAtt10.DropDownItems.Insert(index_gen10 + n10, mnuFicStd)
				mnusAtt10.DropDownItems.Item(index_gen10 + n10).Text = Me.LstFicStd(10, n10)
				mnusAtt10.DropDownItems.Item(index_gen10 + n10).Visible = True
				RemoveHandler mnusAtt10.DropDownItems.Item(index_gen10 + n10).Click, AddressOf Me.mnuGen10_Click
				AddHandler mnusAtt10.DropDownItems.Item(index_gen10 + n10).Click, AddressOf Me.mnuGen10_Click
			Next n10
		End If
	End Sub
	''' <summary>
	''' Category 11 version, inserting after _mnuGen11_0 in mnusAtt11 and wiring each entry to
	''' mnuGen11_Click.
	''' </summary>
	Public Sub BL11_Ini_MnuFicSTD()
		Dim n11 As Short
		Dim mnuFicStd As System.Windows.Forms.ToolStripMenuItem
		Dim index_gen11 As Integer
		index_gen11 = Me.mnusAtt11.DropDownItems.IndexOf(Me._mnuGen11_0)
		If nFicStd(11) = 0 Then
			Me._mnuGen11_0.Visible = False
		Else
			For n11 = 1 To Me.nFicStd(11)
				mnuFicStd = New System.Windows.Forms.ToolStripMenuItem
				mnusAtt11.DropDownItems.Insert(index_gen11 + n11, mnuFicStd)
				mnusAtt11.DropDownItems.Item(index_gen11 + n11).Text = Me.LstFicStd(11, n11)
				mnusAtt11.DropDownItems.Item(index_gen11 + n11).Visible = True
				RemoveHandler mnusAtt11.DropDownItems.Item(index_gen11 + n11).Click, AddressOf Me.mnuGen11_Click
				AddHandler mnusAtt11.DropDownItems.Item(index_gen11 + n11).Click, AddressOf Me.mnuGen11_Click
			Next n11
		End If
	End Sub
End Class
