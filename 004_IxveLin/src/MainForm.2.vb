' Fills several drop-down menus of the main form with one clickable entry per standard file name.
' Each menu is fed from its own slot k of the shared tables nFicStd, which holds the count for
' slot k, and LstFicStd, which holds the names in LstFicStd(k, 1) through LstFicStd(k,
' nFicStd(k)). Slots 1, 2, 4, 5 and 6 insert at a fixed position in their menu, while slots 7 to
' 10 insert right after a separator field declared here, located by its current index. When a slot
' holds no names, its routine hides one existing item and adds nothing. Every entry of a slot
' shares that slot's single click handler, and both tables must be filled before any of these
' routines runs.
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents _FicDer_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuNewAtt1_std_0 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' _mnuGen07_0, _mnuGen08_0, _mnuGen09_0 and _mnuGen10_0 act as anchors for BL07 to BL10: new
    ''' entries go directly below them, and each one is hidden when its slot has no names.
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
    Public WithEvents Dia1Color As System.Windows.Forms.ColorDialog

    ''' <summary>
    ''' Adds slot 1's names to mnuNewEnc starting at position 4, in list order, so the four existing
    ''' items at positions 0 to 3 stay above them. For example, with nFicStd(1) = 2, the names
    ''' LstFicStd(1, 1) and LstFicStd(1, 2) land at positions 4 and 5.
    ''' </summary>
    Public Sub BL01_Ini_MnuFicSTD()
        ' With an empty slot, item 3, which would sit directly above the list, is hidden so no
        ' orphan item shows.
        If nFicStd(1) = 0 Then
            mnuNewEnc.DropDownItems(3).Visible = False
            Exit Sub
        End If
        Dim i As Short
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(1)
            mnuItem = New ToolStripMenuItem
            With mnuNewEnc.DropDownItems
                ' Each insert goes one position further down, so every name follows the one
                ' inserted before it and the list keeps its original order.
                .Insert(i + 3, mnuItem)
                With .Item(i + 3)
                    .Text = LstFicStd(1, i)
                    .Visible = True
                    ' Removing the handler before adding it leaves at most one subscription of
                    ' mnuNewAtt1_std_Click on the item, so a click fires it once.
                    RemoveHandler .Click, AddressOf mnuNewAtt1_std_Click
                    AddHandler .Click, AddressOf mnuNewAtt1_std_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Same pattern as BL01 for slot 2 in mnuNewPied, but with offset 2: entries start at position
    ''' 3 and item 2 is the one hidden when the slot is empty.
    ''' </summary>
    Public Sub BL02_Ini_MnuFicSTD()
        If nFicStd(2) = 0 Then
            mnuNewPied.DropDownItems(2).Visible = False
            Exit Sub
        End If
        Dim i As Short
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(2)
            mnuItem = New ToolStripMenuItem
            With mnuNewPied.DropDownItems
                .Insert(i + 2, mnuItem)
                With .Item(i + 2)
                    .Text = LstFicStd(2, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnuNewAtt2_std_Click
                    AddHandler .Click, AddressOf mnuNewAtt2_std_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Slot 4 into mnuNewT_L, with offset 2 as in BL02. Entries of this slot all route to
    ''' mnuNewAtt4_std_Click.
    ''' </summary>
    Public Sub BL04_Ini_MnuFicSTD()
        If nFicStd(4) = 0 Then
            mnuNewT_L.DropDownItems(2).Visible = False
            Exit Sub
        End If
        Dim i As Short
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(4)
            mnuItem = New ToolStripMenuItem
            With mnuNewT_L.DropDownItems
                .Insert(i + 2, mnuItem)
                With .Item(i + 2)
                    .Text = LstFicStd(4, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnuNewAtt4_std_Click
                    AddHandler .Click, AddressOf mnuNewAtt4_std_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Slot 5 into mnuNewAtt5, with offset 2. Item 2 is hidden when nFicStd(5) is 0.
    ''' </summary>
    Public Sub BL05_Ini_MnuFicSTD()
        If nFicStd(5) = 0 Then
            mnuNewAtt5.DropDownItems(2).Visible = False
            Exit Sub
        End If
        Dim i As Short
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(5)
            mnuItem = New ToolStripMenuItem
            With mnuNewAtt5.DropDownItems
                .Insert(i + 2, mnuItem)
                With .Item(i + 2)
                    .Text = LstFicStd(5, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnuNewAtt5_std_Click
                    AddHandler .Click, AddressOf mnuNewAtt5_std_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Slot 6 into mnuNouveau_Eclisse, with offset 1. With three names they occupy positions 2, 3
    ''' and 4 below the existing items 0 and 1, and item 1 is the one hidden when the slot is empty.
    ''' </summary>
    Public Sub BL06_Ini_MnuFicSTD()
        If nFicStd(6) = 0 Then
            mnuNouveau_Eclisse.DropDownItems(1).Visible = False
            Exit Sub
        End If
        Dim i As Short
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(6)
            mnuItem = New ToolStripMenuItem
            With mnuNouveau_Eclisse.DropDownItems
                .Insert(i + 1, mnuItem)
                With .Item(i + 1)
                    .Text = LstFicStd(6, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnuNewAtt6_std_Click
                    AddHandler .Click, AddressOf mnuNewAtt6_std_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Unlike BL01 to BL06, the insertion point is not a fixed number. It is taken from wherever
    ''' _mnuGen07_0 currently sits in mnusENCAS_PouPou, so items added or removed above it do not
    ''' shift where the list lands.
    ''' </summary>
    Public Sub BL07_Ini_MnuFicSTD()
        Dim i As Short
        Dim idx As Integer = mnusENCAS_PouPou.DropDownItems.IndexOf(_mnuGen07_0)
        If nFicStd(7) = 0 Then
            _mnuGen07_0.Visible = False
            Exit Sub
        End If
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(7)
            mnuItem = New ToolStripMenuItem
            With mnusENCAS_PouPou.DropDownItems
                ' If the separator sits at idx = 5 and nFicStd(7) = 3, the names go to positions
                ' 6, 7 and 8, each one directly below the previous.
                .Insert(idx + i, mnuItem)
                With .Item(idx + i)
                    .Text = LstFicStd(7, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnugen07_Click
                    AddHandler .Click, AddressOf mnugen07_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Same as BL07 for slot 8, anchored on _mnuGen08_0 in mnusENCAS_PouPot, with clicks routed to
    ''' mnuGen08_Click.
    ''' </summary>
    Public Sub BL08_Ini_MnuFicSTD()
        Dim i As Short
        Dim idx As Integer = mnusENCAS_PouPot.DropDownItems.IndexOf(_mnuGen08_0)
        If nFicStd(8) = 0 Then
            _mnuGen08_0.Visible = False
            Exit Sub
        End If
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(8)
            mnuItem = New ToolStripMenuItem
            With mnusENCAS_PouPot.DropDownItems
                .Insert(idx + i, mnuItem)
                With .Item(idx + i)
                    .Text = LstFicStd(8, i)
                    .Visible = True
                    RemoveHandler .Click, AddressOf mnuGen08_Click
                    AddHandler .Click, AddressOf mnuGen08_Click
                End With
            End With
        Next
    End Sub

    ''' <summary>
    ''' Slot 9, anchored on _mnuGen09_0 in mnusAtt09. It reaches the new entry through
    ''' DropDownItems(idx + i) on each statement instead of a With block, which has the same effect
    ''' as the other routines.
    ''' </summary>
    Public Sub BL09_Ini_MnuFicSTD()
        Dim i As Short
        Dim idx As Integer = mnusAtt09.DropDownItems.IndexOf(_mnuGen09_0)
        If nFicStd(9) = 0 Then
            _mnuGen09_0.Visible = False
            Exit Sub
        End If
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(9)
            mnuItem = New ToolStripMenuItem
            mnusAtt09.DropDownItems.Insert(idx + i, mnuItem)
            mnusAtt09.DropDownItems(idx + i).Text = LstFicStd(9, i)
            mnusAtt09.DropDownItems(idx + i).Visible = True
            ' The handler is attached through the collection item at idx + i, which is the entry
            ' just inserted.
            RemoveHandler mnusAtt09.DropDownItems(idx + i).Click, AddressOf mnuGen09_Click
            AddHandler mnusAtt09.DropDownItems(idx + i).Click, AddressOf mnuGen09_Click
        Next
    End Sub

    ''' <summary>
    ''' Slot 10, anchored on _mnuGen10_0 in mnusAtt10. It follows BL09's form exactly, with clicks
    ''' routed to mnuGen10_Click.
    ''' </summary>
    Public Sub BL10_Ini_MnuFicSTD()
        Dim i As Short
        Dim idx As Integer = mnusAtt10.DropDownItems.IndexOf(_mnuGen10_0)
        If nFicStd(10) = 0 Then
            _mnuGen10_0.Visible = False
            Exit Sub
        End If
        Dim mnuItem As ToolStripMenuItem
        For i = 1 To nFicStd(10)
            mnuItem = New ToolStripMenuItem
            mnusAtt10.DropDownItems.Insert(idx + i, mnuItem)
            mnusAtt10.DropDownItems(idx + i).Text = LstFicStd(10, i)
            mnusAtt10.DropDownItems(idx + i).Visible = True
            RemoveHandler mnusAtt10.DropDownItems(idx + i).Click, AddressOf mnuGen10_Click
            AddHandler mnusAtt10.DropDownItems(idx + i).Click, AddressOf mnuGen10_Click
        Next
    End Sub

End Class
