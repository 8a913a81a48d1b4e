' Builds and mirrors WinForms menus for the main form, and holds small conversion helpers.
' Ini_MnuSupTech and SeqDraw_AddMnuDevice fill MainForm.mnuHotLine and MainForm.mnusTracerChq one
' entry at a time through createMenuItems, passing a ByRef position counter that each adder
' increments. SeqDraw_GetDevice turns a drawing-output keyword into the shared SeqDraw_device,
' SeqDraw_Page and SeqDraw_Orientation values and writes them with wcfgInt. SeqDraw_RefreshMnu
' reads the same values to set check marks at fixed offsets from indexMnuDrawEachToDevice, which
' SeqDraw_AddMnuDevice records. transformMenuToCtxMenu copies a drop-down menu into a
' ContextMenuStrip whose items forward clicks to the originals, and getContextMenuItemWithName
' searches such a tree by name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Windows.Forms

Partial Module COMMUN



  ''' <summary>
  ''' Fills MainForm.mnuHotLine. i starts at 0 and every Aj_MnuSupTech call advances it, so an
  ''' entry's position is its rank among the entries actually added. Several entries depend on rac,
  ''' so later positions shift from one rac to another; rac "ML" is the one value that adds every
  ''' conditional entry.
  ''' </summary>
  Public Sub Ini_MnuSupTech()
    Dim i As Short

    Dim srCaption As String = "réinitialiser Melody"
    Dim srCommand As String = "MELODY.INI_SUPPRIMER"

    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "-1104"
    srCommand = "REMOTE_CONTROL.BAT"
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-544# " & FicWinIni
    srCommand = "MELODY.INI_EDITER"
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "Récupérer fichier ini précédent"
    srCommand = "MELODY.INI_PRECEDENT"
    Aj_MnuSupTech(i, srCaption, srCommand)
    ' Each "-" entry is given an empty command, unlike every other entry in this menu.
    srCaption = "-"
    srCommand = ""
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "Purger étude"
    srCommand = "CLEAN_PROJECT"
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-1006# #-1007#"
    srCommand = "SENDTO"
    Aj_MnuSupTech(i, srCaption, srCommand)

    srCaption = "-"
    srCommand = ""
    Aj_MnuSupTech(i, srCaption, srCommand)

    ' The HASP_INFO entry is left out only for rac "MX"; the Windows system-information entry
    ' after it is added for every rac.
    If rac <> "MX" Then
      srCaption = "#-592# #-614#"
      srCommand = "HASP_INFO"
      Aj_MnuSupTech(i, srCaption, srCommand)
    End If
    srCaption = "Informations système Windows"
    srCommand = "SYSTEM_INFO"
    Aj_MnuSupTech(i, srCaption, srCommand)

    ' The caption names the per-rac file when it exists in dprg, otherwise HASP.MLX. For example,
    ' rac "RL" shows HASP.RLX if Dir finds it and HASP.MLX if Dir returns "". The command is
    ' HASP.CFG_EDITER either way.
    Dim ficgen As String = "HASP." & rac & "X"
    If Dir(dprg & ficgen) = "" Then ficgen = "HASP.MLX"
    srCaption = "#-544# " & ficgen
    srCommand = "HASP.CFG_EDITER"
    Aj_MnuSupTech(i, srCaption, srCommand)

    srCaption = "-"
    srCommand = ""
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-876# #-544#"
    srCommand = "HIS.SESSION_EDIT"
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-876# #-387#"
    srCommand = "HIS.SESSION_SUPPRIMER"
    Aj_MnuSupTech(i, srCaption, srCommand)
    ' TAB_HIS is added only for these three rac codes.
    Select Case rac
      Case "ML", "JV", "MB"
        srCaption = "#-876# #-710#"
        srCommand = "TAB_HIS"
        Aj_MnuSupTech(i, srCaption, srCommand)
    End Select
    srCaption = "-"
    srCommand = ""
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-544# Session Précédente"
    srCommand = "HIS.SESSION.BAK_EDIT"
    Aj_MnuSupTech(i, srCaption, srCommand)

    ' For rac "RL" this "-" entry is skipped, and so are the SEQ.TRACAGE and table-default entries
    ' below. An RL menu therefore goes straight from the previous-session entry into the deletion
    ' entries.
    If rac <> "RL" Then
      srCaption = "-"
      srCommand = ""
      Aj_MnuSupTech(i, srCaption, srCommand)
    End If
    If rac = "ML" Then
      srCaption = "Vider variables (assistants)"
      srCommand = "RESET_FIC_PARA"
      Aj_MnuSupTech(i, srCaption, srCommand)
    End If
    srCaption = "#-387# tous fichiers d'affichage DEFAUT"
    srCommand = "SUPPR.OPTGRA.DEFAUTS"
    Aj_MnuSupTech(i, srCaption, srCommand)
    srCaption = "#-387# tous les matériaux associés aux profilés"
    srCommand = "SUPPR.MAT_PROF"
    Aj_MnuSupTech(i, srCaption, srCommand)
    If rac <> "RL" Then
      srCaption = "#-387# tous les fichiers d'affichage SEQ.TRACAGE"
      srCommand = "SUPPR.OPTGRA.SEQ"
      Aj_MnuSupTech(i, srCaption, srCommand)

      srCaption = "#-387# tous fichiers de tables DEFAUT"
      srCommand = "SUPPR.TAB.DEFAUTS"
      Aj_MnuSupTech(i, srCaption, srCommand)
    End If
    srCaption = "#-387# Tous les fichiers RTF"
    srCommand = "DEL_ALL_RTF"
    Aj_MnuSupTech(i, srCaption, srCommand)

    ' Only rac "ML" gets the DLL-location group, preceded by its own "-" entry.
    If rac = "ML" Then
      srCaption = "-"
      srCommand = ""
      Aj_MnuSupTech(i, srCaption, srCommand)
      srCaption = "Localisation DLL EC1"
      srCommand = "DLLPATH_EC1"
      Aj_MnuSupTech(i, srCaption, srCommand)
      srCaption = "Localisation DLL EC3"
      srCommand = "DLLPATH_EC3"
      Aj_MnuSupTech(i, srCaption, srCommand)
      srCaption = "Localisation DLL RTF"
      srCommand = "DLLPATH_RTF"
      Aj_MnuSupTech(i, srCaption, srCommand)
      srCaption = "Localisation ADSC"
      srCommand = "DLLPATH_ADSC"
      Aj_MnuSupTech(i, srCaption, srCommand)
    End If

  End Sub

  ''' <summary>
  ''' Adds one entry to MainForm.mnuHotLine at position i, then increments i through the ByRef
  ''' parameter, so a caller keeping one counter gets consecutive positions. caption and COMMANDE
  ''' are ByRef but are only passed on, never written.
  ''' </summary>
  Public Sub Aj_MnuSupTech(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
    createMenuItems(MainForm.mnuHotLine, i, caption, COMMANDE, 0)
    i += 1
  End Sub

  ''' <summary>
  ''' Maps a VB6 MousePointer constant to a WinForms cursor. Values with no Case, such as 4,
  ''' negatives or anything above 15, return Cursors.Default, and both 5 and 15 give
  ''' Cursors.SizeAll.
  ''' </summary>
  Public Function getCursorFromVB6MouseConstant(VB6MouseConstant As Integer) As Cursor

    Dim resultCursor As Cursor

    resultCursor = Cursors.Default
    Select Case VB6MouseConstant
      Case 0 'ICON_DEFAULT                                  ' Default
        resultCursor = Cursors.Default
      Case 1 'ICON_ARROW                                    ' Arrow
        resultCursor = Cursors.Arrow
      Case 2 'ICON_CROSS                                    ' Cross
        resultCursor = Cursors.Cross
      Case 3 'ICON_IBEAM                                    ' I - Beam 
        resultCursor = Cursors.IBeam
      Case 5 'ICON_SIZE                                     ' Size
        resultCursor = Cursors.SizeAll
      Case 6 'ICON_SIZENESW                                 ' Size NE SW 
        resultCursor = Cursors.SizeNESW
      Case 7 'ICON_SIZENS                                   ' Size N S 
        resultCursor = Cursors.SizeNS
      Case 8 'ICON_SIZENWSE                                 ' Size NW SE 
        resultCursor = Cursors.SizeNWSE
      Case 9 'ICON_SIZEWE                                   ' Size W E 
        resultCursor = Cursors.SizeWE
      Case 10 'ICON_UPARROW                                 ' Up Arrow 
        resultCursor = Cursors.UpArrow
      Case 11 'ICON_HOURGLASS                               ' Hourglass / wait
        resultCursor = Cursors.WaitCursor
      Case 12 'ICON_NODROP                                  ' No Drop (drag and drop)
        resultCursor = Cursors.No
      Case 13 'ICON_ARROWHOURGLASS                          ' Arrow and hourglass
        resultCursor = Cursors.AppStarting
      Case 14 'ICON_ARROWQUESTION                           ' Arrow and question mark
        resultCursor = Cursors.Help
      Case 15 'ICON_SIZEALL                                 ' Size all
        resultCursor = Cursors.SizeAll
    End Select

    Return resultCursor

  End Function

  ''' <summary>
  ''' Compares code and region in upper case, and only code "N2000" gives a value. Regions 1A/1B
  ''' give 27/21 ≈ 1.2857, 2A/2B give 55/45 ≈ 1.2222, 3 gives 65/55 ≈ 1.1818 and 4 gives 90/80 =
  ''' 1.125. Any other code or region leaves the function unassigned, so it returns 0.
  ''' </summary>
  Public Function CoefNN_ETATLIMIT(ByVal SnowCode As String, ByVal SnowRegion As String) As Single
    Select Case UCase(SnowCode)
      Case "N2000"
        Select Case UCase(SnowRegion)
          Case "1A", "1B" : CoefNN_ETATLIMIT = 27 / 21
          Case "2A", "2B" : CoefNN_ETATLIMIT = 55 / 45
          Case "3" : CoefNN_ETATLIMIT = 65 / 55
          Case "4" : CoefNN_ETATLIMIT = 90 / 80
        End Select
    End Select
  End Function

  ''' <summary>
  ''' Same lookup shape as CoefNN_ETATLIMIT. Region 1A returns 0, regions 1B, 2A, 2B, 3 and 4 all
  ''' return 1.25, and an unknown code or region also returns 0. A result of 0 therefore cannot tell
  ''' 1A from no match.
  ''' </summary>
  Public Function CoefNA_ETATLIMIT(ByVal SnowCode As String, ByVal SnowRegion As String) As Single
    Select Case UCase(SnowCode)
      Case "N2000"
        Select Case UCase(SnowRegion)
          Case "1A" : CoefNA_ETATLIMIT = 0
          Case "1B", "2A" : CoefNA_ETATLIMIT = 1.250
          Case "2B", "3" : CoefNA_ETATLIMIT = 1.250
          Case "4" : CoefNA_ETATLIMIT = 1.250
        End Select
    End Select
  End Function

  ''' <summary>
  ''' CInt(True) is -1, so Math.Abs gives 1 (Checked), while False gives 0 (Unchecked).
  ''' Indeterminate is never set. Option Strict Off lets the Integer be assigned to the CheckState
  ''' property.
  ''' </summary>
  Public Sub iniCHK(chk As CheckBox, Optional v As Boolean = True)
    chk.CheckState = Math.Abs(CInt(v))
  End Sub

  Public Function left1(s As String) As String
    left1 = Left(s, 1)
  End Function

  ''' <summary>
  ''' Mirrors the drop-down items of srcMnu into a new ContextMenuStrip, recursing through
  ''' addAllChildDropDownItemsFromMenuToCtxMenu for submenus. The copy shares no items with the
  ''' source; it only forwards clicks.
  ''' </summary>
  Public Function transformMenuToCtxMenu(ByRef srcMnu As ToolStripMenuItem) As ContextMenuStrip
    Dim ctxMenu As New ContextMenuStrip
    Dim idx As Integer
    Dim ctxItem As ToolStripItem

    For idx = 0 To srcMnu.DropDownItems.Count - 1
      Dim srcItem As ToolStripItem = srcMnu.DropDownItems(idx)
      If TypeOf srcItem Is ToolStripMenuItem Then
        ' In a ContextMenuStrip, adding by text creates a ToolStripMenuItem, which the casts below
        ' depend on.
        ctxMenu.Items.Add(srcItem.Text)
      Else
        ' Any item that is not a ToolStripMenuItem becomes a separator in the copy, not only
        ' separators.
        ctxMenu.Items.Add(New ToolStripSeparator)
      End If
      ' The item just added is the last one, so it is fetched at Count - 1.
      ctxItem = ctxMenu.Items(ctxMenu.Items.Count - 1)
      ' Clicks are forwarded to the source item with PerformClick, so the original menu's Click
      ' handlers do the work. srcItem is declared inside the loop body, so each lambda keeps its
      ' own item.
      AddHandler ctxItem.Click, Sub(sender As Object, e As EventArgs) srcItem.PerformClick()
      ' Enabled, Name, Tag and Checked are copied once, so later changes to the source are not
      ' seen. Visible is forced True even for hidden source items. Copying Name is what lets
      ' getContextMenuItemWithName find items in the copy.
      ctxItem.Enabled = srcItem.Enabled
      ctxItem.Name = srcItem.Name
      ctxItem.Tag = srcItem.Tag
      ctxItem.Visible = True
      If TypeOf srcItem Is ToolStripMenuItem Then
        CType(ctxItem, ToolStripMenuItem).Checked = CType(srcItem, ToolStripMenuItem).Checked
        addAllChildDropDownItemsFromMenuToCtxMenu(CType(srcItem, ToolStripMenuItem), ctxItem)
      End If
    Next

    Return ctxMenu
  End Function

  ''' <summary>
  ''' Repeats the per-item copy one level down, adding to ctxMenuItem.DropDownItems and recursing,
  ''' so the whole subtree is mirrored depth-first. Under Option Strict Off the ToolStripItem passed
  ''' by the caller binds to this ToolStripMenuItem parameter.
  ''' </summary>
  Public Sub addAllChildDropDownItemsFromMenuToCtxMenu(srcMenuItem As ToolStripMenuItem, ByRef ctxMenuItem As ToolStripMenuItem)
    Dim idx As Integer

    If srcMenuItem.DropDownItems.Count > 0 Then
      Dim ctxItem As ToolStripItem
      For idx = 0 To srcMenuItem.DropDownItems.Count - 1
        Dim srcItem As ToolStripItem = srcMenuItem.DropDownItems(idx)
        If TypeOf srcItem Is ToolStripMenuItem Then
          ctxMenuItem.DropDownItems.Add(srcItem.Text)
        Else
          ctxMenuItem.DropDownItems.Add(New ToolStripSeparator)
        End If
        ctxItem = ctxMenuItem.DropDownItems(ctxMenuItem.DropDownItems.Count - 1)
        AddHandler ctxItem.Click, Sub(sender As Object, e As EventArgs) srcItem.PerformClick()
        ctxItem.Enabled = srcItem.Enabled
        ctxItem.Name = srcItem.Name
        ctxItem.Tag = srcItem.Tag
        ctxItem.Visible = True
        If TypeOf srcItem Is ToolStripMenuItem Then
          CType(ctxItem, ToolStripMenuItem).Checked = CType(srcItem, ToolStripMenuItem).Checked
          addAllChildDropDownItemsFromMenuToCtxMenu(CType(srcItem, ToolStripMenuItem), ctxItem)
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Searches depth-first in pre-order, comparing names after ToUpper so case is ignored. Each item
  ''' is tested before its descendants, and the first match ends the search. Returns Nothing when no
  ''' item matches.
  ''' </summary>
  Public Function getContextMenuItemWithName(srcCtxMenu As ContextMenuStrip, childName As String) As ToolStripItem
    Dim bFound As Boolean
    Dim resultItem As ToolStripItem = Nothing

    bFound = False
    For Each item As ToolStripItem In srcCtxMenu.Items
      If item.Name.ToUpper() = childName.ToUpper() Then
        resultItem = item
        bFound = True
        Exit For
      End If
      If TypeOf item Is ToolStripMenuItem Then
        ' resultItem takes the sub-search result, which is Nothing when bFound stays False, so a
        ' miss in one branch leaves no stale value for the next.
        resultItem = locateContextMenuSubItemWithName(CType(item, ToolStripMenuItem), childName, bFound)
        If bFound Then Exit For
      End If
    Next

    Return resultItem
  End Function

  ''' <summary>
  ''' Resets bFoundSubItem on entry and sets it only on a match, so the flag passed up through each
  ''' ByRef level tells the caller whether resultItem is a real hit.
  ''' </summary>
  Public Function locateContextMenuSubItemWithName(srcCtxMenu As ToolStripMenuItem, childName As String, ByRef bFoundSubItem As Boolean) As ToolStripItem
    Dim resultItem As ToolStripItem = Nothing

    bFoundSubItem = False
    For Each item As ToolStripItem In srcCtxMenu.DropDownItems
      If item.Name.ToUpper() = childName.ToUpper() Then
        resultItem = item
        bFoundSubItem = True
        Exit For
      End If
      If TypeOf item Is ToolStripMenuItem Then
        resultItem = locateContextMenuSubItemWithName(CType(item, ToolStripMenuItem), childName, bFoundSubItem)
        If bFoundSubItem Then Exit For
      End If
    Next

    Return resultItem
  End Function

  ''' <summary>
  ''' Sets the shared drawing output from a keyword compared after UCase. Keywords without a
  ''' portrait or landscape form change only SeqDraw_device and keep the current SeqDraw_Page. For
  ''' example, "rtf_p" gives RTF with a half page, and a later "RTF" keeps that half page.
  ''' </summary>
  Public Sub SeqDraw_GetDevice(ByVal nom As String)

    Select Case UCase(nom)
      Case "SCR_PAUSE", "SCR", "SCREEN", "PAUSE", 0
        SeqDraw_device = e_SeqDraw_device.ScreenWithPause
      Case "SCR_TEMPO", "TEMPO", 1
        SeqDraw_device = e_SeqDraw_device.ScreenWithTempo
      Case "PRN", "PRINTER", 2 : SeqDraw_device = e_SeqDraw_device.Printer
      Case "RTF", "DOC", 3 : SeqDraw_device = e_SeqDraw_device.RTF
      Case "RTF_P", "PORTRAIT"
        SeqDraw_device = e_SeqDraw_device.RTF
        SeqDraw_Page = e_SeqDraw_Page.Half
      Case "RTF_L", "LANDSCAPE"
        SeqDraw_device = e_SeqDraw_device.RTF
        SeqDraw_Page = e_SeqDraw_Page.Full
      Case "PDF"
        SeqDraw_device = e_SeqDraw_device.PDF
      Case "PDF_P", "PDF_PORTRAIT"
        SeqDraw_device = e_SeqDraw_device.PDF
        SeqDraw_Page = e_SeqDraw_Page.Half
      Case "PDF_L", "PDF_LANDSCAPE"
        SeqDraw_device = e_SeqDraw_device.PDF
        SeqDraw_Page = e_SeqDraw_Page.Full
      Case Else
        If wStrLeft(nom, "PAGE=") Then
          SeqDraw_Page = Val(nom)
        ElseIf wStrLeft(nom, "ORIENTATION=") Then
          SeqDraw_Orientation = Val(nom)
        End If
    End Select
    ' All three values are written after every call, whichever one changed, under SEQDRAW.DEVICE,
    ' SEQDRAW.PAGE and SEQDRAW.ORIENTATION.
    Dim sec As String = "SEQDRAW."
    wcfgInt(Prog, sec & "DEVICE", CShort(SeqDraw_device))
    wcfgInt(Prog, sec & "PAGE", CShort(SeqDraw_Page))
    wcfgInt(Prog, sec & "ORIENTATION", CShort(SeqDraw_Orientation))
  End Sub

  ''' <summary>
  ''' The offsets follow the order in which SeqDraw_AddMnuDevice adds entries from
  ''' indexMnuDrawEachToDevice. Offsets 3, 6 and 9 are its "-" entries and are skipped, so adding or
  ''' moving an entry there means changing these offsets too. Each check is an equality test, so at
  ''' most one device, one page and one orientation item end up checked.
  ''' </summary>
  Public Sub SeqDraw_RefreshMnu()

    With MainForm.mnusTracerChq.DropDownItems
      CType(.Item(indexMnuDrawEachToDevice + 0), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.ScreenWithPause
      CType(.Item(indexMnuDrawEachToDevice + 1), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.ScreenWithTempo
      CType(.Item(indexMnuDrawEachToDevice + 2), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.Printer
      CType(.Item(indexMnuDrawEachToDevice + 4), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.RTF
      CType(.Item(indexMnuDrawEachToDevice + 5), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.PDF

      CType(.Item(indexMnuDrawEachToDevice + 7), ToolStripMenuItem).Checked = SeqDraw_Page = e_SeqDraw_Page.Half
      CType(.Item(indexMnuDrawEachToDevice + 8), ToolStripMenuItem).Checked = SeqDraw_Page = e_SeqDraw_Page.Full

      CType(.Item(indexMnuDrawEachToDevice + 10), ToolStripMenuItem).Checked = SeqDraw_Orientation = e_SeqDraw_Orientation.Portrait
      CType(.Item(indexMnuDrawEachToDevice + 11), ToolStripMenuItem).Checked = SeqDraw_Orientation = e_SeqDraw_Orientation.Landscape

    End With

  End Sub

  ''' <summary>
  ''' Appends a leading "-" entry, then the device, page and orientation entries, each with a
  ''' command starting "DEV.SEQDRAW=". Only the first device entry passes indexMnuDrawEachToDevice,
  ''' so that variable receives its position.
  ''' </summary>
  Public Sub SeqDraw_AddMnuDevice(ByRef i As Short)

    SeqDraw_AddMnu(i, "-")

    Dim prefixe As String = "DEV.SEQDRAW="

    SeqDraw_AddMnu(i, "#-969# #-658#+#-971#", prefixe & "SCR_PAUSE", indexMnuDrawEachToDevice)
    SeqDraw_AddMnu(i, "#-969# #-658#+#-972#", prefixe & "SCR_TEMPO")
    SeqDraw_AddMnu(i, "#-969# #-970#", prefixe & "PRN")
    SeqDraw_AddMnu(i, "-")
    SeqDraw_AddMnu(i, "#-969# #-695# RTF", prefixe & "RTF")
    SeqDraw_AddMnu(i, "#-969# #-695# PDF", prefixe & "PDF")
    SeqDraw_AddMnu(i, "-")
    Dim prgPAGE As String = prefixe & "PAGE="
    ' Page and orientation commands carry the enum value as a number after "PAGE=" or
    ' "ORIENTATION=".
    SeqDraw_AddMnu(i, "demi-page", prgPAGE & CInt(e_SeqDraw_Page.Half))
    SeqDraw_AddMnu(i, "pleine-page", prgPAGE & CInt(e_SeqDraw_Page.Full))
    SeqDraw_AddMnu(i, "-")
    Dim prgOrientation As String = prefixe & "ORIENTATION="
    SeqDraw_AddMnu(i, "portrait", prgOrientation & CInt(e_SeqDraw_Orientation.Portrait))
    SeqDraw_AddMnu(i, "paysage", prgOrientation & CInt(e_SeqDraw_Orientation.Landscape))

  End Sub

  ''' <summary>
  ''' Stores the current position in IndeX before adding, then increments i. Because IndeX is ByRef,
  ''' a caller passing a variable gets the position back, while calls that omit it discard it. IndeX
  ''' is a Byte, so i must stay within 0 to 255 here.
  ''' </summary>
  Public Sub SeqDraw_AddMnu(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)

    IndeX = i
    createMenuItems(MainForm.mnusTracerChq, i, caption, COMMANDE, 0)
    i += 1

  End Sub

  Public Function getNormalizedName(strItemName As String) As String
    ' Strip the leading underscore ("_") and the trailing "_<index>" from a name such as "_Name_12"
    Dim idx As Integer
    Dim idxBis As Integer
    Dim strIdx As String
    Dim asInteger As Integer

    getNormalizedName = strItemName
    idx = InStr(getNormalizedName, "_")
    idxBis = InStrRev(getNormalizedName, "_")
    ' The suffix may be at most three characters long. A suffix that is empty or not numeric leaves
    ' the name unchanged.
    If idx = 1 And idxBis >= getNormalizedName.Length - 3 Then
      ' Worked example "_Name_12": idx = 1, idxBis = 6 and the length is 8, so 6 >= 5 passes,
      ' strIdx is "12" and the result is Mid(s, 2, 4) = "Name". For "_Name_1234" the bound is 7,
      ' so the name is returned unchanged.
      strIdx = Right(getNormalizedName, getNormalizedName.Length - idxBis)
      Integer.TryParse(strIdx, asInteger)

      ' Comparing the text with the parsed number's ToString rejects suffixes that TryParse would
      ' accept or reshape, such as "012", "+1" or " 1".
      If strIdx = asInteger.ToString() Then
        getNormalizedName = Mid(getNormalizedName, idx + 1, idxBis - idx - 1)
      End If
    End If

  End Function

  ''' <summary>
  ''' Applies the same underscore and suffix tests as getNormalizedName. "_Name_12" gives 12, while
  ''' "Name_12" (no leading underscore, so idx is 5) and "_Name_012" both give -1.
  ''' </summary>
  Public Function getNormalizedNameIndex(strItemName As String) As Integer
    ' Return the trailing index of a name such as "_Name_12", or -1
    Dim idx As Integer
    Dim idxBis As Integer
    Dim strIdx As String

    Dim resultIdx As Integer = -1
    Dim asInteger As Integer
    idx = InStr(strItemName, "_", CompareMethod.Binary)
    idxBis = InStrRev(strItemName, "_", , CompareMethod.Binary)
    If idx = 1 And idxBis >= strItemName.Length - 3 Then
      strIdx = Right(strItemName, strItemName.Length - idxBis)
      Integer.TryParse(strIdx, asInteger)

      If strIdx = asInteger.ToString() Then
        resultIdx = asInteger
      End If
    End If

    Return resultIdx
  End Function

End Module
