' Keeps a list of up to nine recently opened table files, shows it in the File menu and saves it
' in the program configuration. It also builds the unit row and the statistics rows at the bottom
' of a table ListView. Table_loadDer reads the saved list into ListTabDer/NTabDer, Table_SaveDer
' moves a file to the top and writes all nine slots back, and Tables_AffMnuDer shows the list in
' the menu items that follow _ficder_0. Table_Ini_bas sets every per-column statistic to the
' sentinel -2147484.0F, and Table_Aff_bas shows only values that differ from it. UnitType2str
' turns a column's datatype and coefficient into the unit label that Table_Aff_unit displays.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module tables
	'AJOUT CAL


	'Utiliser dans la Table
	'UPGRADE_WARNING: Lower bound of array ListTabDer was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE9-D3F4-404D-A994-744638CC17EA"'

    'UPGRADE_WARNING: Couldn't resolve default property of object table_obj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'

    'tableau de structures

    'tableaux pour les stats

	Public Sub Tables_AffMnuDer(ByRef frmTable As Object)
		' affichage du menu des derniers tableaux
		Dim i, j, k As Short
		Dim td As String
		' Buffer for the path pieces. The code reads pieces tsp(1) to tsp(j) as the segments of
		' the path.
		Dim tsp(100) As String

		' The anchor item is hidden first, so an empty list leaves it hidden and the loop at the
		' end hides all nine slots.
		frmTable._ficder_0.Visible = False

		If NTabDer > 0 Then

			frmTable._ficder_0.Visible = True

			For i = 1 To NTabDer

				' The nine items at offsets 1 to 9 after _ficder_0 are the recent-file slots, and
				' offset i shows entry i of ListTabDer.
				frmTable.mnuFichier.DropDownItems(i + frmTable.mnuFichier.DropDownItems.IndexOf(frmTable._ficder_0)).Visible = True

				'décomposition du nom complet
				td = ListTabDer(i)
				' Paths longer than 40 characters keep their first piece and last two pieces, and
				' each middle piece becomes "..". For example, six pieces give tsp(1), then "\.."
				' three times, then "\" & tsp(5) & "\" & tsp(6).
				If Len(td) > 40 Then
					COMMUN.DecompString(td, "\", 1000, tsp, j, False)
					If j > 0 Then
						td = tsp(1)
						' Runs only when there are four or more pieces. With three pieces, only
						' the first and the last two are joined.
						For k = 2 To j - 2
							td = td & "\.."
						Next 
						For k = j - 1 To j
							td = td & "\" & tsp(k)
						Next 
					End If
				End If

				'UPGRADE_WARNING: Couldn't resolve default property of object frmTable.mnuFichier.DropDownItems(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				frmTable.mnuFichier.DropDownItems(i + frmTable.mnuFichier.DropDownItems.IndexOf(frmTable._ficder_0)).Text = "&" & Chr(48 + i) & " " & td

			Next 
		End If
		' Hides the slots past the list. When NTabDer is 9 this loop does not run.
		For i = NTabDer + 1 To 9
			frmTable.mnuFichier.DropDownItems(i + frmTable.mnuFichier.DropDownItems.IndexOf(frmTable._ficder_0)).Visible = False
		Next 
	End Sub

	''' <summary>
	''' Moves f1 to the head of the recent list, drops older copies of it and keeps at most nine
	''' entries. For example, with the list A, B, C, saving B gives B, A, C and NTabDer = 3.
	''' </summary>
	Public Sub Table_SaveDer(ByVal f1 As String)
		Dim i, Inext, mnu As Short
		Dim s As String
		Dim tl(9) As String

		'on met le fichier en tête, et on décale tous les autres
		mnu = 1
		' The stored entry keeps the caller's casing. Only the comparison uses the upper-cased f1.
		tl(1) = f1
		f1 = UCase(f1)
		For i = 1 To NTabDer
			' Entries equal to f1 apart from case are skipped, so a file never appears twice.
			If f1 <> UCase(ListTabDer(i)) Then
				mnu = mnu + 1
				tl(mnu) = ListTabDer(i)
				' Stops once nine entries are collected, because tl and the menu have nine slots.
				If mnu = 9 Then
					Exit For
				End If
			End If
		Next 
		' NTabDer is set before the write loop. The loop still writes all nine slots.
		NTabDer = mnu

		'enregistrement en Config
		For i = 1 To 9
			' Slots past mnu take tl's unset entries. This overwrites older keys, so
			' Table_loadDer, which stops at the first empty value, does not bring back stale
			' files.
			ListTabDer(i) = tl(i)
			' The key is "TAB", then table_obj, then "_Dernier", then the slot digit.
			' Table_loadDer builds the same key, so the two must stay in step.
			s = "TAB" & table_obj & "_Dernier" & Chr(48 + i)
			COMMUN.WCfgStr(COMMUN.Prog, s, ListTabDer(i), False)
		Next 
	End Sub

	''' <summary>
	''' Rebuilds ListTabDer from the configuration and packs it so that entries 1 to NTabDer are all
	''' valid.
	''' </summary>
	Public Sub Table_loadDer()
		Dim s, tmp As String
		Dim i As Short
		NTabDer = 0
		For i = 1 To 9
			' The handler is set again on each pass, so an error while reading one slot jumps to
			' L0 and the loop goes on with the next slot.
			On Error GoTo L0
			s = "TAB" & table_obj & "_Dernier" & Chr(48 + i)
            tmp = COMMUN.GCfgStr(COMMUN.Prog, s, "", False)
            ' The first empty value ends the list, which matches how Table_SaveDer blanks the
            ' unused slots.
            If tmp = "" Then Exit For
            ' Paths on drives A: and B: are neither checked nor kept.
            Select Case UCase(Left(tmp, 2))
                Case "A:"
                Case "B:"
                Case Else
                    ' Only files that exist are kept. NTabDer counts only kept files, so a missing
                    ' file leaves no gap in ListTabDer.
                    If COMMUN.FichierExiste(tmp, False) Then
                        NTabDer = NTabDer + 1
                        ListTabDer(NTabDer) = tmp
                    End If
            End Select
L0:
            ' Clears the current error so that the next On Error GoTo L0 can catch a new one.
            ' Without this, a second error would not be handled.
            On Error GoTo -1
        Next
        ' Turns the error handler off after the loop.
        On Error GoTo 0
    End Sub
	''' <summary>
	''' Gives the French display name of a datatype. Any value not listed returns a single space.
	''' </summary>
	Public Function datatype2str(ByRef datatype As COMMUN.e_datatype) As String
        Select Case datatype
            Case COMMUN.e_datatype._enum
                datatype2str = "Enumération"
            Case COMMUN.e_datatype._boolean
                datatype2str = "Booléen"
            Case COMMUN.e_datatype._text
                datatype2str = "Texte"
            Case COMMUN.e_datatype._single
                datatype2str = "Réel"
            Case COMMUN.e_datatype._integer
                datatype2str = "Entier"
            Case COMMUN.e_datatype._dim
                datatype2str = "Dimension"
            Case COMMUN.e_datatype._dim2
                datatype2str = "Surface"
            Case COMMUN.e_datatype._dim3
                datatype2str = "Dim^3"
            Case COMMUN.e_datatype._dim4
                datatype2str = "Dim^4"
            Case COMMUN.e_datatype._depl
                datatype2str = "Déplacement"
            Case COMMUN.e_datatype._distance
                datatype2str = "Longueur"
            Case COMMUN.e_datatype._contrainte
                datatype2str = "Contrainte"
            Case COMMUN.e_datatype._effort
                datatype2str = "Effort"
            Case COMMUN.e_datatype._moment
                datatype2str = "Moment"
            Case COMMUN.e_datatype._volume
                datatype2str = "Volume"
            Case Else
                datatype2str = " "
        End Select
	End Function

	''' <summary>
	''' Resets the per-column statistics before they are computed again. The first step is the call
	''' to table_ini_selec.
	''' </summary>
	Public Sub Table_Ini_bas()
		Dim i As Short
		table_ini_selec()
		For i = 1 To NbTab
			' -2147484.0F is the "no value" sentinel. Table_Aff_bas leaves a cell blank when it
			' finds this value, so every array must start with it.
			TabSom(i) = -2147484.0F
			TabMax(i) = -2147484.0F
			TabMin(i) = -2147484.0F
			TabMinNonNul(i) = -2147484.0F
			TabMaxAbs(i) = -2147484.0F
			TabNumMax(i) = -2147484.0F
			TabNumMin(i) = -2147484.0F
			TabNumMaxAbs(i) = -2147484.0F
			TabNumMinNonNul(i) = -2147484.0F
			TabNbr(i) = -2147484.0F
			TabNbrNul(i) = -2147484.0F
			TabNbrTxt(i) = -2147484.0F
			TabNbrNonNul(i) = -2147484.0F
		Next 
	End Sub


	''' <summary>
	''' Adds one "unités" row when at least one column from 2 to NbTab has a datatype after _integer
	''' in the enum. Nothing is added when TableOption_AffUnités is 2.
	''' </summary>
	Public Sub Table_Aff_unit(ByRef lvw As System.Windows.Forms.ListView)

        Dim i, j As Short
        Dim o As System.Windows.Forms.ListViewItem
        Dim t As COMMUN.e_datatype
        Dim u As Boolean

        If COMMUN.TableOption_AffUnités = 2 Then Exit Sub

        For i = 2 To NbTab
            j = i
            ' This is an ordinal comparison: every datatype declared after _integer counts as
            ' having a unit.
            If TabTab(j).datatype > COMMUN.e_datatype._integer Then
                u = True
                Exit For
            End If
        Next

        If u Then
            o = lvw.Items.Add("")
            With o
                .Text = "unités"

                For i = 2 To NbTab
                    t = TabTab(i).datatype
                    If t > COMMUN.e_datatype._integer Then
                        ' The subitem goes to position i - 1, which lines it up under column i.
                        ' Columns without a unit get no subitem here.
                        COMMUN.ListView_AddSubItem(o, (i - 1), UnitType2str(t, TabTab(i).coef))
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds a unit label from the datatype and the absolute value of coefficient c0. A
    ''' coefficient that is not recognised is shown as its number, and a negative c0 adds a leading
    ''' "-".
    ''' </summary>
    Public Function UnitType2str(ByRef UnitTyp As COMMUN.e_datatype, ByRef c0 As Single) As String

        Dim c, cc As Single
        'UPGRADE_NOTE: unit_linear a été mis à niveau vers unit_linear_Renamed. Cliquez ici pour en savoir plus sur fonctions de recherche et extensions.
        Dim unit_linear_Renamed As Boolean

        ' The label is chosen on the magnitude only. The sign is added back at the end.
        c = System.Math.Abs(c0)
        UnitType2str = " "
        Select Case UnitTyp
            Case COMMUN.e_datatype._moment
                Select Case c
                    Case 1000
                        UnitType2str = "kg.m"
                    Case 1
                        UnitType2str = "t.m"
                    ' Ranges accept a band of values instead of one exact Single, whereas values
                    ' like 1000 or 1 must match exactly.
                    Case 1019 To 1020
                        UnitType2str = "daN.m"
                    Case 10.19 To 10.2
                        UnitType2str = "kN.m"
                    Case 10193 To 10194
                        UnitType2str = "N.m"
                    Case Else
                        UnitType2str = CStr(c)
                End Select
            Case COMMUN.e_datatype._effort
                Select Case c
                    Case 1000
                        UnitType2str = "kg"
                    Case 1
                        UnitType2str = "t"
                    Case 1019 To 1020
                        UnitType2str = "daN"
                    Case 10.19 To 10.2
                        UnitType2str = "kN"
                    Case 10193 To 10194
                        UnitType2str = "N"
                    Case Else
                        UnitType2str = CStr(c)
                End Select
                ' udim
            Case COMMUN.e_datatype._dim, COMMUN.e_datatype._depl, COMMUN.e_datatype._distance
                cc = c
                udim_gosub(c, cc, UnitType2str)
            Case COMMUN.e_datatype._dim2
                ' Surfaces are checked against the linear units through their square root. For
                ' example, c = 10000 gives cc = 100, which becomes "cm", then "cm2".
                cc = System.Math.Sqrt(c)
                udim_gosub(c, cc, UnitType2str, unit_linear_Renamed)
                ' The exponent is added only when udim_gosub recognised the linear unit. A raw
                ' number gets no suffix.
                If unit_linear_Renamed = False Then UnitType2str = UnitType2str & "2"
            Case COMMUN.e_datatype._dim3, COMMUN.e_datatype._volume
                ' Cube root for volumes. A result that is not exactly 1, 100 or 1000 falls through
                ' to the raw number.
                cc = c ^ (1 / 3)
                udim_gosub(c, cc, UnitType2str, unit_linear_Renamed)
                If unit_linear_Renamed = False Then UnitType2str = UnitType2str & "3"
            Case COMMUN.e_datatype._dim4
                cc = c ^ (1 / 4)
                udim_gosub(c, cc, UnitType2str, unit_linear_Renamed)
                If unit_linear_Renamed = False Then UnitType2str = UnitType2str & "4"
            Case COMMUN.e_datatype._contrainte
                Select Case c
                    Case 1
                        UnitType2str = "kg/mm2"
                    Case 100
                        UnitType2str = "kg/cm2"
                    ' Stress labels are matched on the coefficient itself, not on a root.
                    Case 1000000.0#
                        UnitType2str = "kg/m2"
                    Case 1000
                        UnitType2str = "t/m2"
                    Case 1.019 To 1.02
                        UnitType2str = "daN/mm2"
                    Case 10.19 To 10.2
                        UnitType2str = "MPa"
                    Case 101.9 To 102
                        UnitType2str = "daN/cm2"
                    Case 10190000.0# To 10200000.0#
                        UnitType2str = "Pa"
                    Case Else
                        UnitType2str = CStr(c)
                End Select
        End Select
        ' Also applies to the " " default, which becomes "- ".
        If c0 < 0 Then
            UnitType2str = "-" & UnitType2str
        End If

    End Function
    'UPGRADE_NOTE: unknown est mis à niveau vers unknown_Renamed. Cliquez ici pour en savoir plus sur fonctions de recherche et extensions.
    Private Sub udim_gosub(ByRef c As Single, ByRef cc As Single, ByRef w As String, Optional ByRef unknown_Renamed As Boolean = False)
        ' The flag is cleared first, so callers see True only for an unrecognised scale.
        unknown_Renamed = False
        Select Case cc
            Case 1
                w = "m"
            Case 100
                w = "cm"
            Case 1000
                w = "mm"
            Case Else
                unknown_Renamed = True
                ' Writes the full coefficient c, not the root cc. That is why callers skip the
                ' exponent suffix in this case.
                w = CStr(c)
        End Select
    End Sub

	''' <summary>
	''' Adds up to thirteen statistic rows below the table. Each row appears when at least one
	''' column asks for that statistic.
	''' </summary>
	Public Sub Table_Aff_bas(ByRef lvw As System.Windows.Forms.ListView)
		'affiche les stats en bas de la table
		Dim i, j As Short
		Dim Li2 As System.Windows.Forms.ListViewItem
		Dim xsom As Boolean
		Dim xmax, xmaxabs, xmin, xminnonnul As Boolean
		Dim xnbr, xnbrnon, xnbrnul, xnbrtxt As Boolean
		Dim xnummin, xnummax, xnummaxabs, xnumminnonnul As Boolean
		Dim t As String
		Dim v As Single

		'recherche des résultats à afficher
        For i = 2 To NbTab
            With TabTab(i)
                If .Som Then xsom = True
                If .max Then xmax = True
                If .Min Then xmin = True
                If .MinNonNul Then xminnonnul = True
                If .MaxAbs Then xmaxabs = True
                If .NumMax Then xnummax = True
                If .NumMin Then xnummin = True
                If .NumMaxAbs Then xnummaxabs = True
                If .NumMinNonNul Then xnumminnonnul = True
                If .Nbr Then xnbr = True
                If .NbrNul Then xnbrnul = True
                If .NbrTxt Then xnbrtxt = True
                If .NbrNonNul Then xnbrnon = True
            End With
        Next

		If xsom Then
			'Case 3 'somme
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Somme" : .Name = "SOM"
                For j = 2 To NbTab
                    t = ""
                    ' A cell is filled only when its column asks for the statistic and the value
                    ' is not the sentinel. Otherwise it gets an empty string.
                    If TabTab(j).Som And TabSom(j) <> -2147484.0F Then
                        v = TabSom(j)
                        Forma_gosub(j, v, t)
                    End If
                    ' A subitem is added for every column, even an empty one, so later cells stay
                    ' under the right column.
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xmax Then
			'Case 4 'max
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Max" : .Name = "MAX"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).max And TabMax(j) <> -2147484.0F Then
                        v = TabMax(j)
                        Forma_gosub(j, v, t)
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnummax Then
			'Case 6 'max de numero
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "NumMax" : .Name = "NUMMAX"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NumMax And TabNumMax(j) <> -2147484.0F Then
                        ' Num and count statistics are shown with CStr, without the column's
                        ' Forma.
                        t = CStr(TabNumMax(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xmaxabs Then
			'Case 7 'max en abolu
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "MaxAbs" : .Name = "MAXABS"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).MaxAbs And TabMaxAbs(j) <> -2147484.0F Then
                        v = TabMaxAbs(j)
                        Forma_gosub(j, v, t)
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnummaxabs Then
			'Case 7 'max en abolu
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "NumMaxAbs" : .Name = "NUMMAXABS"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NumMaxAbs And TabNumMaxAbs(j) <> -2147484.0F Then
                        t = CStr(TabNumMaxAbs(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xmin Then
			'Case 8 'min
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Min" : .Name = "MIN"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).Min And TabMin(j) <> -2147484.0F Then
                        v = TabMin(j)
                        Forma_gosub(j, v, t)
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnummin Then
			'Case 10 'min de numero
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "NumMin" : .Name = "NUMMIN"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NumMin And TabNumMin(j) <> -2147484.0F Then
                        t = CStr(TabNumMin(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xminnonnul Then
			'Case 11 'min sauf zero
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "MinNonNul" : .Name = "MINNONNUL"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).MinNonNul And TabMinNonNul(j) <> -2147484.0F Then
                        v = TabMinNonNul(j)
                        Forma_gosub(j, v, t)
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnumminnonnul Then
			'Case 10 'min de numero
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "NumMinNonNul" : .Name = "NUMMINNONNUL"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NumMinNonNul And TabNumMinNonNul(j) <> -2147484.0F Then
                        t = CStr(TabNumMinNonNul(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnbr Then
			'Case 13 'Nombre
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Nombre" : .Name = "NBR"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).Nbr And TabNbr(j) <> -2147484.0F Then
                        t = CStr(TabNbr(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnbrnul Then
			'Case 14 'Nombre de Nuls
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Nombre de Nuls" : .Name = "NBRNUL"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NbrNul And TabNbrNul(j) <> -2147484.0F Then
                        t = CStr(TabNbrNul(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnbrtxt Then
			'Case 15 'Nombre
			Li2 = lvw.Items.Add("")
			' Shares the text "Nombre" with the NBR row and is told apart by its Name "NBRTXT".
			With Li2 : .Text = "Nombre" : .Name = "NBRTXT"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NbrTxt And TabNbrTxt(j) <> -2147484.0F Then
                        t = CStr(TabNbrTxt(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
		End If
		If xnbrnon Then
			'Case 16 'Nombre de Non Nuls
			Li2 = lvw.Items.Add("")
			With Li2 : .Text = "Nombre de Non Nuls" : .Name = "NBRNONNUL"
                For j = 2 To NbTab
                    t = ""
                    If TabTab(j).NbrNonNul And TabNbrNonNul(j) <> -2147484.0F Then
                        t = CStr(TabNbrNonNul(j))
                    End If
                    COMMUN.ListView_AddSubItem(Li2, (j - 1), t)
                Next
            End With
        End If
		With lvw
			'sort by previously selected column
			'UPGRADE_WARNING: Couldn't resolve default property of object lvw. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If .Items.Count = 0 Then Exit Sub
            ' Sorts again only when the saved column index is inside the current column range.
            ' Otherwise sorting is turned off.
            If (0 <= Table_LastSortColumn) And (Table_LastSortColumn < .Columns.Count) Then
                'UPGRADE_WARNING: Couldn't resolve default property of object Table_SortOrder. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                .Sorting = Table_SortOrder + 1
                .ListViewItemSorter = New COMMUN.ListViewItemComparer(Table_LastSortColumn)
                ' The sort covers every item in the list, including the statistic rows just added.
                .Sort()
            Else
                .Sorting = System.Windows.Forms.SortOrder.None
            End If
            .Refresh()
        End With
	End Sub

	''' <summary>
	''' Formats v with the column's Forma. A format starting with "1/" is applied without its first
	''' two characters and "1/" is put in front; the value itself is not inverted.
	''' </summary>
	Private Sub Forma_gosub(ByRef nucol As Short, ByRef v As Single, ByRef t As String)
		If COMMUN.StrLeft(TabTab(nucol).Forma, "1/", False) Then
			' For example, Forma "1/0.00" and v = 250 give "1/" & Format(250, "0.00"), which is
			' "1/250.00".
			t = "1/" & VB6.Format(v, Mid(TabTab(nucol).Forma, 3))
		Else
			t = VB6.Format(v, TabTab(nucol).Forma)
		End If
	End Sub
End Module
