''' <summary>
''' Dialog for the CAD export options: the export directory, the SDNF extension, an exit flag, and
''' the profile and material conversion files picked from lists built from dprg. Load copies the
''' shared globals into the controls, and Activated then runs the input loop, sending each answered
''' field to its checkbox, combo, button or text handler. Buttons, Escape and loop commands all go
''' through xcmd, which on VALIDER copies the controls back into the globals, writes them to the
''' configuration with WCfgStr and closes the form. FormClosed saves the form layout and disposes
''' the form.
''' </summary>
Friend Class OPT_EXPORT_CAD
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set True by xcmd when the form closes, so the Activated loop stops reading input from a
	''' closed form; any unknown command resets it to False.
	''' </summary>
	Dim ExitSub As Boolean

	Private Sub OPT_EXPORT_CAD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		SetupFormRead(Me, "")
		barOutilsInit(ImgQuitter, ICO.ImgQUITTER, "", 1, 0)
		barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")

		' A string compares greater than "" only when it is non-empty, so an empty saved path
		' leaves the text box as the designer set it.
		If Export_CAD_Path > "" Then
			txtExportCAD_Directory.Text = Export_CAD_Path
		End If
		txtExtensionSDNF.Text = extensionSDNF
		chkExitMLW_MLCAD.CheckState = ExitMLW_MLCAD
		Cmb_Ini_FileNames(cmbCVPRF_ADM, dprg & "*.cv_prf", Fic_CvPrf_ExportADV, 0, True)
		Cmb_Ini_FileNames(cmbCVMAT_ADM, dprg & "*.cv_mat", Fic_CvMat_ExportADV, 0, True)

	End Sub

	Private Sub OPT_EXPORT_CAD_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		'-------- Gestion des réponses ------>>
		xaX = 5
		Call inisaisie()

		' While NbNivmac stays positive, each answer with xi > 0 is routed by the field kind in
		' xac(1); for a button, xac(2) holds the command name.
		Do While NbNivmac > 0
			Dim Oblig As Boolean = False
			Call saisieDon(Oblig)
			If xi > 0 Then
				Select Case xac(1)

					Case "CHK" 'le saisi est une case à choix
						chk_activate(Me)
					Case "CMB" 'le saisi est un combo 
						cmb_activate(Me)
					Case "CMD" ' le saisi est un bouton de commande
						Call xcmd(xac(2))
						' Leaves the loop because the command has just closed the form.
						If ExitSub Then Exit Sub
					Case "TXT" 'le saisi est une zone de texte 
						txt_activate(Me)
				End Select
			End If
		Loop

	End Sub

	Private Sub OPT_EXPORT_CAD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Escape behaves exactly like the Quit button.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then Call xcmd("QUITTER")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub OPT_EXPORT_CAD_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' The layout is saved before Dispose while the controls still exist.
		SetupFormSave(Me, "")
		Me.Dispose()
	End Sub

	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click

		Call xcmd("AIDE")

	End Sub

	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click

		Call xcmd("QUITTER")

	End Sub

	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click

		Call xcmd("VALIDER")

	End Sub

	Private Sub txtExportCAD_Directory_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExportCAD_Directory.Leave

		Dim ExportCAD_Path As String

		Call hisTXT(txtExportCAD_Directory)
		ExportCAD_Path = txtExportCAD_Directory.Text

		If ExportCAD_Path > "" Then
			' An empty path is accepted; otherwise a path that DirectoryOK rejects sends focus
			' back to the box.
			If Not DirectoryOK(ExportCAD_Path, True) Then
				txtExportCAD_Directory.Focus()
			End If
		End If

	End Sub

	Private Sub xcmd(ByRef c As String)
		Dim ExportCAD_Path As String
		Dim l As Boolean

		Call his("CMD " & c, l, False)
		Select Case c
			Case "AIDE"
				Call AppelAide("ENVIRON", "")
			Case "QUITTER"
				Me.Close()
				ExitSub = True
			Case "VALIDER"
				ExportCAD_Path = txtExportCAD_Directory.Text
				' An empty directory is not checked and is stored as empty.
				If ExportCAD_Path > "" Then
					l = True
					If Not DirectoryOK(ExportCAD_Path, l) Then
						txtExportCAD_Directory.Focus()
						' Returning here stores nothing, so the form stays open with the old
						' values.
						Exit Sub
					End If
				End If

				Export_CAD_Path = ExportCAD_Path
				Call WCfgStr("MELODY", "EXPORT_CAD_PATH", Export_CAD_Path, False)

				Fic_CvPrf_ExportADV = cmbCVPRF_ADM.Items(cmbCVPRF_ADM.SelectedIndex).ToString
				Call WCfgStr("MELODY", "FIC_CVPRF_EXPORT_ADV", Fic_CvPrf_ExportADV, False)
				Fic_CvMat_ExportADV = cmbCVMAT_ADM.Items(cmbCVMAT_ADM.SelectedIndex).ToString
				Call WCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", Fic_CvMat_ExportADV, False)

				extensionSDNF = txtExtensionSDNF.Text
				ExitMLW_MLCAD = chkExitMLW_MLCAD.CheckState
				' The extension and the exit flag go into one entry, joined by a single space.
				Call WCfgStr(Prog, "OPT_EXPORT_SDNF", extensionSDNF & " " & ExitMLW_MLCAD, False)
				' ExitSub is set before Close so the Activated loop sees it as soon as xcmd
				' returns.
				ExitSub = True
				Me.Close()
			Case Else
				ExitSub = False
		End Select
	End Sub

End Class
