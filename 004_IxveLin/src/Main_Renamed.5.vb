' Helpers on the main form load per-kind default files, build a file-type filter, write and route
' the bolt listing, reopen recent-file menu entries and replay batch commands. They do not call
' each other. They share form-level state: Nued and NomFicEdit for the listing file,
' OpenData_OnMnuNew and CalculerFicDer for whether a reopened file is calculated or shown in its
' form, and nuficbatch, ficlia and retourUTI for batch and UTI handling. Each reopen path ends
' with a redraw and a menu refresh.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Load_DefaultFile is cleared first, so callers get False when slot nuDefaut is disabled or
	''' its file is missing. It becomes True only after BL05_Load has run on the file name held in
	''' that slot.
	''' </summary>
	Private Sub Tube_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)
		Dim Fic As String
		'*** ReInitialiste le chargement par defaut
		Load_DefaultFile = False
		If (O5_UseDefaultFile(nuDefaut) <> 0) Then
			Fic = O5_DefaultFileName(nuDefaut)
			If (FichierExiste(Fic, False)) Then
				Call BL05_Load(O5_DefaultFileName(nuDefaut), False, False)
				Load_DefaultFile = True
			End If
		End If
		
	End Sub

	''' <summary>
	''' Builds description|pattern pairs in file-dialog filter form, starting with a catch-all pair.
	''' Each attachment type from typatt_enc to 20 whose OptAffAtt entry exists adds one pair. For
	''' example, an existing type of value 3 appends "|&lt;its name&gt;|*.BLF03". The Do ... Loop
	''' Until runs its body at least once, even if typatt_enc were above 20.
	''' </summary>
	Private Sub ListTypeFic_gosub(ByRef w As String)
		Dim Att As e_TypAtt
		w = "Tous les types d'attaches (*.BLF*)|*.BLF*"
		Att = e_TypAtt.typatt_enc
		Do 
			If OptAffAtt(Att).exist Then
				w = w & "|" & NomTypAtt(Att) & "|*.BLF" & VB6.Format(Att, "00")
			End If
			Att = Att + 1
		Loop Until Att > 20
	End Sub
	
	''' <summary>
	''' Works like the tube variant but uses the O2 slots and BL02_Load.
	''' </summary>
	Private Sub Pied_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)
		Dim Fic As String
		'*** ReInitialiste le chargement par defaut
		Load_DefaultFile = False
		If (O2_UseDefaultFile(nuDefaut) <> 0) Then
			Fic = O2_DefaultFileName(nuDefaut)
			If (FichierExiste(Fic, False)) Then
				Call BL02_Load(O2_DefaultFileName(nuDefaut), False, False, False)
				Load_DefaultFile = True
			End If
		End If
		' ATT_typ is set to the foot type even when no default file was loaded.
		ATT_typ = e_TypAtt.typatt_pied
	End Sub
	
	''' <summary>
	''' Works like the other default loaders, using the O1 slots and BL01_Load with the checked path
	''' Fic.
	''' </summary>
	Private Sub Enca_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)
		Dim Fic As String
		'*** ReInitialiste le chargement par defaut
		Load_DefaultFile = False
		If (O1_UseDefaultFile(nuDefaut) <> 0) Then
			Fic = O1_DefaultFileName(nuDefaut)
			If (FichierExiste(Fic, False)) Then
				Call BL01_Load(Fic, False)
				Load_DefaultFile = True
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Writes the bolt listing to the printer file name and then hands it on according to sys(9). A
	''' wait cursor is shown while the file is built.
	''' </summary>
	Private Sub EditFicBou(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		
		SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
		
		NomFicEdit = NomFicPrinter
		
		LireFicBou(ficbou, False)

		' FreeFile gives an unused file number. It is kept in the form field Nued, which stays
		' open for output while PrnFicBou runs.
		Nued = CShort(FreeFile())
		Call FileOpen(Nued, NomFicEdit, OpenMode.Output)
		
		PrnFicBou(rtf)
		
		' The file is closed before the sys(9) dispatch, so the viewer, printer, copy or clipboard
		' step works on a complete file. A sys(9) value outside 0 to 3 leaves the file written but
		' does nothing else with it.
		Call FileClose(Nued)
		
		SetCurrentCursor(System.Windows.Forms.Cursors.Default)
		
		Select Case sys(9)
			Case 0
				'* edition du fichier boulonnerie
				Call VB6.ShowForm(EDITION, 1, Nothing)
			Case 1
				Call Imprime()
			Case 2
				Call CopyFile(0, NomFicEdit)
			Case 3
				Call CopyClipBoard(NomFicEdit, 0, 0)
		End Select
		
	End Sub
	
	
	Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ficSansExt, ficder As String
		Dim didder As Short
		Dim extder As String
		Dim brepder As String
		Dim fict As String = ""
		' The clicked item's position is taken relative to _FicDer_0. The third item after it
		' gives 3, which indexes NomDer(3). Anything outside 1 to Nder, including _FicDer_0
		' itself, is ignored.
		didder = CShort((mnuFic.DropDownItems.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem)) - mnuFic.DropDownItems.IndexOf(_FicDer_0)))
		ficSansExt = ""
		extder = ""
		brepder = ""
		If (didder > 0) And (didder <= Nder) Then
			ficder = NomDer(didder)
			
			' An entry ending in a backslash is a folder. It becomes the current disc path and is
			' saved. This branch skips the redraw and menu refresh done after file loads.
			If StrRight(ficder, "\") Then
				
				
				disc = ficder
				saveder((ficder))
				
				Call savDisc("")
			Else
				'* decomposition de ficder en ficSansExt et extder
				
				Call DecompNomFic(ficder, fict, ficSansExt, extder, brepder)
				' Dispatch is on the upper-cased brepder part returned by DecompNomFic. BLGnn
				' loads graphic options and redraws. BLFnn loads data and, when OpenData_OnMnuNew
				' is nonzero, usually calculates, redraws and opens that kind's form modally.
				Select Case UCase(brepder)
					Case "XML"
						
						Call Liaison_AdvanceMétal(ficder)
						
					Case "BLG03"
						Call BL03_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG04"
						Call BL04_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG07"
						Call BL07_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG09"
						Call BL09_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG10"
						Call BL10_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG11"
						Call BL11_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG12"
						Call BL12_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG13"
						Call BL13_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG14"
						Call BL14_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG15"
						Call BL15_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG16"
						Call BL16_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG17"
						Call BL17_OPTGRA_Load(ficder)
						Call redess()
					Case "BLG"
						Call OPTGRA_Load(ficder, 999)
						Call redess()
					Case "RTF"
						Call OpenNoteRTF(ficder)
					Case "BLF03"
						Call BL03_Load(ficder, True, False, False)
						If OpenData_OnMnuNew <> 0 Then
							Call redess()
							OuvreOnglet = 4
							Call VB6.ShowForm(BL03, 1, Nothing)
						End If
					Case "BLF04"
						Call BL04_load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL04_calcul()
							Call redess()
							Call VB6.ShowForm(BL04, 1, Nothing)
						End If
					Case "BLF05"
						Call BL05_Load(ficder, True, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL05_calcul(Nothing)
							Call redess()
							Call VB6.ShowForm(BL5_att, 1, Nothing)
						End If
					Case "BLF06"
						Call BL06_load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL06_calcul()
							Call redess()
							Call VB6.ShowForm(BL06, 1, Nothing)
						End If
					Case "BLF07"
						Call BL07_Load(ficder, True, False, False)
						Call recadre()
						If OpenData_OnMnuNew <> 0 Then
							Call BL07_calcul()
							Call redess()
							Call VB6.ShowForm(BL07, 1, Nothing)
						End If
					Case "BLF09"
						Call BL09_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL09_calcul()
							Call redess()
							Call VB6.ShowForm(BL09, 1, Nothing)
						End If
					Case "BLF10"
						Call BL10_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL10_calcul(Nothing)
							Call redess()
							Call VB6.ShowForm(BL10, 1, Nothing)
						End If
					Case "BLF11"
						Call BL11_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL11_calcul()
							Call redess()
							Call VB6.ShowForm(BL11, 1, Nothing)
						End If
					Case "BLF12"
						Call BL12_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL12_calcul()
							Call redess()
							Call VB6.ShowForm(BL12, 1, Nothing)
						End If
					Case "BLF13"
						Call BL13_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL13_calcul()
							Call redess()
							Call VB6.ShowForm(BL13, 1, Nothing)
						End If
					Case "BLF14"
						Call BL14_Load(ficder, True, False, False)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL14_calcul()
							Call redess()
							' BLF14 shows a message box here instead of opening a form.
							Call MsgBox("BL14.Show MODAL")
						End If
					Case "BLF15"
						Call BL15_Load(ficder)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL15_calcul()
							Call redess()
							Call VB6.ShowForm(BL15, 1, Nothing)
						End If
					Case "BLF16"
						Call BL16_Load(ficder)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL16_calcul()
							Call redess()
							Call VB6.ShowForm(BL16, 1, Nothing)
						End If
					Case "BLF17"
						Call BL17_Load(ficder)
						Call redess()
						If OpenData_OnMnuNew <> 0 Then
							Call BL17_calcul()
							Call redess()
							Call VB6.ShowForm(BL17, 1, Nothing)
						End If
					' An enclosure file that test_Open01by07 accepts is converted to kind 07,
					' calculated and shown in BL07. Otherwise, with CalculerFicDer set, the left
					' calculation runs only when trag.H is positive and the type is ENC1_POTPOU.
					' Failing that, the right calculation runs when trad.H is positive.
					Case "BLF01"
						Call BL01_Load(ficder, True)
						If test_Open01by07() Then
							Call BL01_to_BL07()
							Call BL07_calcul()
							Call recadre()
							BL07.Show()
						Else
							If CalculerFicDer Then
								If (trag.H > 0) And (typ_enc1 = e_typ_enc1.ENC1_POTPOU) Then
									Call cmd("CALCUL.G")
								ElseIf trad.H > 0 Then 
									Call cmd("CALCUL.D")
								End If
							End If
						End If
					Case "BLF02"
						Call BL02_Load(ficder, True, False, False)
						If CalculerFicDer Then
							Call cmd("CALCUL.PIED")
						ElseIf OpenData_OnMnuNew <> 0 Then 
							Call redess()
							Call VB6.ShowForm(BL02, 1, Nothing)
						End If
					Case "DER"
						' Only the DER case looks at extder, the other part produced by
						' DecompNomFic.
						Select Case extder
							Case "CAL_PIED"
								Call BL02_Load(ficder, True, False, False)
								If CalculerFicDer Then
									Call cmd("CALCUL.PIED")
								ElseIf OpenData_OnMnuNew <> 0 Then 
									Call redess()
									Call VB6.ShowForm(BL02, 1, Nothing)
								End If
							Case "CAL_ENCA"
								Call BL01_Load(ficder, True)
								If CalculerFicDer Then
									' Unlike BLF01, CAL_ENCA picks the left calculation on trag.H
									' alone, without checking the enclosure type.
									If trag.H > 0 Then
										Call cmd("CALCUL.G")
									ElseIf trad.H > 0 Then 
										Call cmd("CALCUL.D")
									End If
								End If
							Case "CAL_ARTI"
								Call BL03_Load(ficder, True, False, False)
								If OpenData_OnMnuNew <> 0 Then
									Call redess()
									Call VB6.ShowForm(BL03, 1, Nothing)
								End If
								
							Case "CAL_NOEL"
								Call BL04_load(ficder, True, False, False)
								If OpenData_OnMnuNew <> 0 Then
									Call redess()
									Call VB6.ShowForm(BL04, 1, Nothing)
								End If
								
							Case "CAL_NOET"
								Call BL05_Load(ficder, True, False)
								If OpenData_OnMnuNew <> 0 Then
									Call redess()
									Call VB6.ShowForm(BL05, 1, Nothing)
								End If
						End Select
						
					Case "UTI"
						Call openUTI(ficder)
				End Select
				
				' Every file branch ends here, so even branches that already redrew get a final
				' redraw and menu refresh.
				Call redess()
				Call refreshmnu()
				
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' While a batch file is open and sys(20) is 0, lines are read and logged one at a time. UTI
	''' opens ficlia. After the batch, a retourUTI of 3 with a non-blank ficlia reopens UTI;
	''' otherwise the menu is refreshed.
	''' </summary>
	Public Sub Main_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim ficx As String
		ficx = ""
		If (nuficbatch > 0) And (sys(20) = 0) Then
			Do While Not EOF(nuficbatch)
				Input(nuficbatch, ficx)
				his(Prog & "...BATCH:" & ficx, False)
				Select Case ficx
					Case "CALCUL.G", "CALCUL.D"
						Call cmd(ficx)
						' Leaving right after a calculation command skips CloseF and the retourUTI
						' check. The batch file stays open, so the next activation resumes at the
						' following line.
						Exit Sub 
					Case "UTI"
						Call openUTI(ficlia)
				End Select
				' A command may have closed the batch file and reset its number to 0. In that case
				' reading stops instead of calling EOF on a closed file.
				If nuficbatch = 0 Then Exit Do
			Loop 
			Call CloseF(nuficbatch)
			
		End If
		If (retourUTI = 3) And (Trim(ficlia) > "") Then
			Call openUTI(ficlia)
		Else
			Call refreshmnu()
		End If
		
	End Sub
End Class
