' Writes a table of rows and columns to one of several outputs chosen by a numeric device code:
' 700 builds an RTF table, 90 draws on the main form's graphic, 10 pastes lines into Excel through
' the clipboard, and 2 and 1 go through COMMUN's printer and title routines. GDoc_Edit_TableXXX
' emits, in order, the title, the optional filter detail, the column headers, an optional units
' row, each visible data row, the summary rows flagged in TabTab, and a closing step. Each cell
' goes through prn_gosub, which builds up the shared ligne buffer, and each line is finished by
' cr_gosub or fin_ligne_gosub. export_line_excel and clipboarddelay do the Excel pasting.
' TrouveBlocTable leaves a resource file open just past a named block, and
' Table_OnClick_ICmbHeader records the action chosen for header clicks.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module tables
	
	''' <summary>
	''' Columns in col are used from index 1 to Ncol. The sign of nbX picks the row rule: positive
	''' means only rows whose cmn entry exists, negative means every row up to Abs(nbX). Rows that
	''' an active filter rejects are skipped either way.
	''' </summary>
	Public Sub GDoc_Edit_TableXXX(ByRef Ncol As Short, ByRef col() As t_Column_table, ByRef nbX As Short, ByRef cmn() As cmn_ml_jv.t_cmn, Optional ByVal periph As Short = 1, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		Dim affiche, isRtf, notRtf As Boolean
		' The per-column arrays below are indexed by column number and sized for column numbers up
		' to 30.
		Dim numColRtf(30) As Short
		Dim ligne As String
		Dim affMax, affMaxAbs, affMin, affMinNonNul As Boolean
		Dim nbLignes As Short
		Dim largeur(30) As Short
		ligne = ""
		Dim nbColRtf As Short
		Dim affNbr, affNbrNonNul, affNbrNul, affNbrTxt As Boolean
		Dim iLig As Short
		Dim affNumMax, affNumMaxAbs, affNumMin, affNumMinNonNul As Boolean
		Dim iCol As Short
		Dim alignRtf(30) As String
		Dim titreRtf(30) As String
		Dim largeurRtf(30) As Single
		Dim uniteRtf(30) As String
		
		' Only code 700 builds a real RTF table. Every other device writes text line by line
		' through the shared ligne buffer.
		isRtf = (periph = 700)
		notRtf = Not isRtf
		' When nbX is zero there are no rows, so the method returns before writing anything, even
		' the title.
		nbLignes = Math.Abs(nbX)
		If nbLignes = 0 Then Exit Sub
		
		Table_Ini_bas()
		
		Dim affSom As Boolean
		Dim affUnites As Boolean
		Dim buf As String
		Dim nomFiltre As String
		Dim pos As Short
		
		' A blank title suppresses the whole title block. When a filter is active and has a file
		' name, that name is appended after " Filtre=".
		If Trim(Table_Titre) > "" Then
			buf = Table_Titre
			If Ftr_Actif Then
				nomFiltre = COMMUN.ExtractNameFile(FTR_NomFic)
				If nomFiltre > "" Then
					buf = buf & " Filtre=" & nomFiltre
				End If
			End If
			Select Case periph
				Case 700
					RTF_module.rtfPtitre(rtf, buf, "", False, False, False, False, False, False)
				Case 90
					COMMUN.DrawTextEx(My.Forms.MainForm.GRAPH.BackgroundImage, My.Forms.MainForm.GRAPH.Font, My.Forms.MainForm.GRAPH.ForeColor, buf, True, 0)
				Case 10
					export_line_excel(buf)
					export_line_excel("")
				Case 2
					COMMUN.Imprime_Titre(buf)
					COMMUN.Printer.Print()
				Case 1
					COMMUN.ptitre(buf, False, True)
			End Select
		End If
		
		' The filter conditions are listed only when the filter has a file, is active, has at
		' least one condition, and GDoc_DetailFiltre is set.
		If FTR_NomFic > "" And Ftr_Actif And FTR_NbCond > 0 AndAlso COMMUN.GDoc_DetailFiltre Then
			Filtre_Editer(False)
		End If
		
		' titres des colonnes
		nbColRtf = 0
		For iCol = 1 To Ncol
			' The header uses the title, or falls back to the column name when the title is empty.
			buf = IIf(col(iCol).Title > "", col(iCol).Title, col(iCol).Name)
			' A datatype above 9 marks a column that carries a unit, so the units row will be
			' written.
			If col(iCol).datatype > 9 Then affUnites = True
			' A column with zero width or zero length gets no header and no RTF column, and its
			' numColRtf entry stays 0.
			If col(iCol).Width > 0 And col(iCol).length > 0 Then
				' A header such as "Long {mm}" is cut to "Long" here, while the units pass further
				' down extracts "mm" from the same text.
				pos = InStr(buf, "{")
				If pos > 0 Then
					buf = Left(buf, pos - 1)
					affUnites = True
				End If
				buf = Trim(COMMUN.NoBlanc(buf))
				' For Excel the width is just the header length. Other devices take the larger
				' value, so a 4-character header on a column of length 10 gets width 10.
				If periph = 10 Then
					largeur(iCol) = Len(buf)
				Else
					largeur(iCol) = Math2d.maxi(Len(buf), col(iCol).length)
				End If
				If isRtf Then
					' RTF columns are numbered only among visible columns. If columns 1 and 3 are
					' visible, they map to RTF columns 1 and 2.
					nbColRtf = nbColRtf + 1
					numColRtf(iCol) = nbColRtf
					titreRtf(nbColRtf) = buf
					largeurRtf(nbColRtf) = col(iCol).Width
					' Alignment becomes a letter: D for right, G for left, C for center. Any other
					' alignment leaves buf holding the header text.
					Select Case col(iCol).alignment
						Case CONSTANT.e_alignt_horiz.right
							buf = "D"
						Case CONSTANT.e_alignt_horiz.left
							buf = "G"
						Case CONSTANT.e_alignt_horiz.center
							buf = "C"
					End Select
					alignRtf(nbColRtf) = buf
				Else
					prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
				End If
			End If
		Next
		' For non-RTF devices the header line is flushed here. For RTF, the headers are only
		' stored and are passed later in RTFtab_inicol.
		If notRtf Then
			cr_gosub(periph, ligne, rtf, COMMUN.Printer)
		End If
		
		' unités
		If affUnites And Not (COMMUN.TableOption_AffUnités = 1) Then
			For iCol = 1 To Ncol
				If col(iCol).Width > 0 And col(iCol).length > 0 Then
					' Unit-typed columns get their text from UnitType2str with the column's coef.
					' Other columns use the text after "{" with a trailing "}" removed, or an
					' empty string when there is no brace.
					If col(iCol).datatype > 9 Then
						buf = UnitType2str(col(iCol).datatype, col(iCol).coef)
					Else
						buf = IIf(col(iCol).Title > "", col(iCol).Title, col(iCol).Name)
						pos = InStr(buf, "{")
						If pos > 0 Then
							buf = Mid(buf, pos + 1)
							If COMMUN.StrRight(buf, "}", False) Then
								buf = Left(buf, Len(buf) - 1)
							End If
						Else
							buf = ""
						End If
					End If
					If isRtf Then
						uniteRtf(numColRtf(iCol)) = buf
					Else
						prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
					End If
				End If
			Next
			If notRtf Then
				cr_gosub(periph, ligne, rtf, COMMUN.Printer)
			End If
		End If
		
		' The RTF table is declared only after both passes have filled titles, widths, units and
		' alignments. Each width is divided by 650 and 0.5 is added, so a width of 1300 gives 2.5.
		If isRtf Then
			RTF_module.RTFtab_Raz()
			For iLig = 1 To nbColRtf
				RTF_module.RTFtab_inicol(iLig, titreRtf(iLig), largeurRtf(iLig) / 650 + 0.5, uniteRtf(iLig), "", 1, alignRtf(iLig), 5)
			Next
			RTF_module.RTFtab_Start(rtf, "", False, True, True, 0)
		End If
		
		' boucle sur les lignes
		For iLig = 1 To nbLignes
			affiche = True
			' When nbX is negative, the exist check is skipped and only the filter can hide a row.
			If nbX > 0 Then affiche = cmn(iLig).exist
			If affiche Then
				If Ftr_Actif Then
					affiche = FTR_AffObj(iLig)
				Else
					affiche = True
				End If
				If affiche Then
					If isRtf Then RTF_module.RTFtab_init_Text()
					For iCol = 1 To Ncol
						' The text of every cell comes from ValPropXXX for the row and column.
						' Hidden columns are still passed to prn_gosub, which decides what to
						' print.
						buf = ValPropXXX(iLig, iCol, 0, "", "", False)
						prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
					Next
					fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
				End If
			End If
		Next
		
		' lignes de synthèse
		For iCol = 2 To NbTab
			If TabTab(iCol).Som Then affSom = True
			If TabTab(iCol).max Then affMax = True
			If TabTab(iCol).Min Then affMin = True
			If TabTab(iCol).MinNonNul Then affMinNonNul = True
			If TabTab(iCol).MaxAbs Then affMaxAbs = True
			If TabTab(iCol).NumMax Then affNumMax = True
			If TabTab(iCol).NumMin Then affNumMin = True
			If TabTab(iCol).NumMaxAbs Then affNumMaxAbs = True
			If TabTab(iCol).NumMinNonNul Then affNumMinNonNul = True
			If TabTab(iCol).Nbr Then affNbr = True
			If TabTab(iCol).NbrNul Then affNbrNul = True
			If TabTab(iCol).NbrTxt Then affNbrTxt = True
			If TabTab(iCol).NbrNonNul Then affNbrNonNul = True
		Next
		
		If affSom Then
			iCol = 1
			buf = "SOM"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				' A stored value of -2147484.0F is treated as no value, so the cell stays blank.
				' Otherwise the sum is formatted with the column's Forma.
				If TabTab(iCol).Som And Not (TabSom(iCol) = -2147484.0F) Then
					buf = VB6.Format(TabSom(iCol), TabTab(iCol).Forma)
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affMax Then
			iCol = 1
			buf = "MAX"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).max And Not (TabMax(iCol) = -2147484.0F) Then
					buf = VB6.Format(TabMax(iCol), TabTab(iCol).Forma)
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNumMax Then
			iCol = 1
			buf = "NUMMAX"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NumMax And Not (TabNumMax(iCol) = -2147484.0F) Then
					' NUM rows and count rows are printed with CStr instead of the column format.
					buf = CStr(TabNumMax(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affMaxAbs Then
			iCol = 1
			buf = "MAXABS"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).MaxAbs And Not (TabMaxAbs(iCol) = -2147484.0F) Then
					buf = VB6.Format(TabMaxAbs(iCol), TabTab(iCol).Forma)
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNumMaxAbs Then
			iCol = 1
			buf = "NUMMAXABS"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NumMaxAbs And Not (TabNumMaxAbs(iCol) = -2147484.0F) Then
					buf = CStr(TabNumMaxAbs(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affMin Then
			iCol = 1
			buf = "MIN"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).Min And Not (TabMin(iCol) = -2147484.0F) Then
					buf = VB6.Format(TabMin(iCol), TabTab(iCol).Forma)
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNumMin Then
			iCol = 1
			buf = "NUMMIN"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NumMin And Not (TabNumMin(iCol) = -2147484.0F) Then
					buf = CStr(TabNumMin(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affMinNonNul Then
			iCol = 1
			buf = "MINNONNUL"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).MinNonNul And Not (TabMinNonNul(iCol) = -2147484.0F) Then
					buf = VB6.Format(TabMinNonNul(iCol), TabTab(iCol).Forma)
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNumMinNonNul Then
			iCol = 1
			buf = "NUMMINNONNUL"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NumMinNonNul And Not (TabNumMinNonNul(iCol) = -2147484.0F) Then
					buf = CStr(TabNumMinNonNul(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNbr Then
			iCol = 1
			buf = "NBR"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).Nbr And Not (TabNbr(iCol) = -2147484.0F) Then
					buf = CStr(TabNbr(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNbrNul Then
			iCol = 1
			buf = "NBRNUL"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NbrNul And Not (TabNbrNul(iCol) = -2147484.0F) Then
					buf = CStr(TabNbrNul(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNbrTxt Then
			iCol = 1
			buf = "NBRTXT"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NbrTxt And Not (TabNbrTxt(iCol) = -2147484.0F) Then
					buf = CStr(TabNbrTxt(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		If affNbrNonNul Then
			iCol = 1
			buf = "NBRNONNUL"
			prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			For iCol = 2 To NbTab
				buf = ""
				If TabTab(iCol).NbrNonNul And Not (TabNbrNonNul(iCol) = -2147484.0F) Then
					buf = CStr(TabNbrNonNul(iCol))
				End If
				prn_gosub(col, iCol, periph, numColRtf, ligne, largeur, buf, COMMUN.Printer)
			Next
			fin_ligne_gosub(isRtf, periph, ligne, rtf, COMMUN.Printer)
		End If
		
		' RTF output ends by closing the table. The other devices end with a blank line, a print
		' or a stl call, depending on the code.
		If isRtf Then
			RTF_module.RTFtab_end(rtf, False)
		Else
			Select Case periph
				Case 700
					RTF_module.rtfSTL(rtf, 1)
				Case 90
					COMMUN.DrawTextEx(My.Forms.MainForm.GRAPH.BackgroundImage, My.Forms.MainForm.GRAPH.Font, My.Forms.MainForm.GRAPH.ForeColor, "", False, 0)
				Case 10
					export_line_excel("")
				Case 2
					COMMUN.Printer.Print()
				Case 1
					COMMUN.stl()
			End Select
		End If
	End Sub
	
	''' <summary>
	''' A non-empty line is put on the clipboard and pasted into the focused window with
	''' Shift+Insert. Down is sent in every case, so an empty or Nothing line leaves a blank row in
	''' the sheet.
	''' </summary>
	Public Sub export_line_excel(ByRef buf As String)
		If Not IsNothing(buf) AndAlso buf.Length > 0 Then
			' A delay is placed between each clipboard and keystroke step.
			clipboarddelay()
			My.Computer.Clipboard.Clear()
			clipboarddelay()
			My.Computer.Clipboard.SetText(buf)
			clipboarddelay()
			System.Windows.Forms.SendKeys.SendWait("+{INSERT}")
			clipboarddelay()
		End If
		System.Windows.Forms.SendKeys.SendWait("{DOWN}")
		clipboarddelay()
	End Sub
	
	''' <summary>
	''' This is a busy-wait of 130000 empty iterations, so how long it lasts depends on the
	''' machine's speed.
	''' </summary>
	Public Sub clipboarddelay()
		For compteur As Double = 130000 To 1 Step -1
		Next
	End Sub
	
	''' <summary>
	''' The table file is Tables.MXX when table_obj is CBA, and otherwise is built from COMMUN.rac.
	''' Lines are compared to bloc after trimming, ignoring case. On success the file stays open on
	''' nufic, positioned just after the block line, and the caller must read from it and close it.
	''' On failure the function returns False and the file is closed.
	''' </summary>
	Public Function TrouveBlocTable(ByRef nufic As Short, ByVal bloc As String, Optional ByRef NoMsg As Boolean = False) As Boolean
		Dim fichier As String
		Dim ligne As String
		Dim trouve As Boolean = False
		
		Select Case UCase(table_obj)
			Case "CBA"
				fichier = COMMUN.dRESOURCE & "Tables.MXX"
			Case Else
				fichier = COMMUN.dRESOURCE & "Tables." & COMMUN.rac & "X"
		End Select
		
		If Dir(fichier, FileAttribute.Normal) > "" Then
			bloc = UCase(bloc)
			nufic = COMMUN.FreeFile()
			COMMUN.FileOpen(nufic, fichier, OpenMode.Input, OpenAccess.Default, OpenShare.Shared, -1)
			Do While Not EOF(nufic)
				ligne = LineInput(nufic)
				trouve = (UCase(Trim(ligne)) = bloc)
				If trouve Then Exit Do
			Loop
			If Not trouve Then
				' NoMsg silences only the block-not-found message. A missing file is always
				' reported.
				If Not NoMsg Then COMMUN.affmsg(-74, fichier, bloc, "", "")
				COMMUN.FileClose(nufic)
			End If
		Else
			COMMUN.affmsg(-1, fichier, "", "", "")
		End If
		Return trouve
	End Function
	
	Public Sub Table_OnClick_ICmbHeader(ByRef ICmbHeader As AxMSComctlLib.AxImageCombo)
		Dim msg As String = ""
		' The selected item index is stored as the header-click mode that other code reads.
		Table_ModeClicHeader = ICmbHeader.SelectedItem.Index
		Select Case Table_ModeClicHeader
			Case 1
				msg = "Trier"
			Case 2
				' Cases 2 and 3 pass numeric strings to MsgNum, while the other cases pass plain
				' text. An index outside 1 to 11 leaves msg empty.
				msg = CStr(-495)
			Case 3
				msg = CStr(-387)
			Case 4
				msg = "Déplacer à gauche"
			Case 5
				msg = "Déplacer à droite"
			Case 6
				msg = "Déplacer en deuxième"
			Case 7
				msg = "Déplacer en dernière"
			Case 8
				msg = "Mettre/Enlever Somme"
			Case 9
				msg = "Mettre/Enlever Maximum"
			Case 10
				msg = "Mettre/Enlever Minimum"
			Case 11
				msg = "Mettre/Enlever MaximumAbsolu"
		End Select
		COMMUN.addTooltipToControl(ICmbHeader, "Clic sur colonne=" & COMMUN.MsgNum(msg, False))
	End Sub
End Module
