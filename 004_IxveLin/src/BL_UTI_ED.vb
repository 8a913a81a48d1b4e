' Edit-options dialog: at Load it copies the global edition options into check boxes and a combo,
' and it restores the form's saved setup. Toolbar clicks send string commands to xcmd. The edit,
' print, PDF and Excel commands call valide, which copies the controls back into the globals and
' writes them to configuration, then store the choice in xai(50) and close the form. Each
' MouseDown handler stores the pressed button in DerButtonMouse, and the matching Click handler
' reads it to choose between the left-click and right-click action.
Option Strict Off
Option Explicit On
Friend Class BL_UTI_ED
	Inherits System.Windows.Forms.Form
	'--- apparence du formulaire
	
	Dim IsInitializing As Boolean
	''' <summary>
	''' Tag number of the option panel that aff_frmopt is showing, or 0 when every panel is hidden.
	''' </summary>
	Private kv As Short
	
	''' <summary>
	''' Sets the combo index and each listed check box to va, so 1 (MAXI) checks them all and picks
	''' the second combo entry, while 0 (MINI) clears them and picks the first; chk_RTF is not in
	''' the list, so the output format is left alone.
	''' </summary>
	Private Sub chg(ByRef va As Short)
		cmbDrawPortal.SelectedIndex = va
		chkASS.CheckState = va
		chkRECAP_TriType.CheckState = va
		chkRECAP_colTYP.CheckState = va
		chkRECAP_colGRP.CheckState = va
		chkRECAP_colCAL.CheckState = va
		chkRECAP_colSEC.CheckState = va
		chkRECAP_colBOU.CheckState = va
		chk_Lieux.CheckState = va
		chkMTRBOU.CheckState = va
		chkMTRPLA.CheckState = va
		chkUTI_LstCmbRdm.CheckState = va
		chkUTI_DecCAS.CheckState = va
		
	End Sub
	
	Private Sub xcmd(ByRef c As String)
		Select Case c
			Case "CFG.EDITION/2"
				Cfg_Ed.ShowDialog()
				'====> 
			Case "PDF"
				' With no PDF printer configured, a message is shown and the edition configuration
				' opens on tab 2; if the printer is still empty after that dialog, the command
				' stops and the form stays open.
				If PrinterPDF = "" Then
					affmsg((-1063), "", "", "", "")
					OuvreOnglet = 2
					Cfg_Ed.ShowDialog()
					If PrinterPDF = "" Then Exit Sub
				End If
				'----- forcer PDF
				' xai(50) records the chosen output: 0 cancel, 1 edit, 2 print, 3 PDF, 4 Excel.
				' For PDF it is set before valide, and for Excel after.
				xai(50) = 3
				Me.valide()
				' valide takes the box's choice; the PDF run forces RTF, and the study window puts
				' the box's choice back after it.
				uRTF = True
				'-
				Me.Close()
			Case "OPTIONS_EDITION"
				RTF_Options.ShowDialog()
			Case "CFG_IMPR"
				Call cfg_impr()
				' The printer settings may have changed, so the print icon is rebuilt.
				Ini_imgIMPR(Me.imgIMPR)
			Case "MAXI"
				Me.chg(1)
				'====> 
			Case "MINI"
				Me.chg(0)
				'====> 
			Case "ANNULER"
				xai(50) = 0
				Me.Close()
				'-
			Case "EXCEL"
				Me.valide()
				xai(50) = 4
				Me.Close()
				'-
			Case "AIDE"
			Case "IMPRIMER"
				xai(50) = 2
				Me.valide()
				Me.Close()
				'-
			Case "EDIT"
				xai(50) = 1
				Me.valide()
				Me.Close()
				'-
		End Select
	End Sub
	
	Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        ' Skips the visibility update while IsInitializing is set.
        If IsInitializing Then Exit Sub
        Dim B As Boolean
        Call hisCHK(Me.chk_RTF)
        ' CheckState 1 is Checked: RTF output hides the Excel icon and shows the DecCAS box, and
        ' plain output does the reverse.
        B = Me.chk_RTF.CheckState = 1
        Me.imgEXCEL.Visible = Not B
        Me.chkUTI_DecCAS.Visible = B
    End Sub
	
    Private Sub cmd_Détails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Détails.Click
        ' The button's Tag holds the panel number; Val of an empty Tag gives 0, which only hides
        ' all panels.
        Dim Index As Short = Me.cmd_Détails.GetIndex(eventSender)
        Me.aff_frmopt(Val(Me.cmd_Détails(Index).Tag))
    End Sub
	
	''' <summary>
	''' Hides every panel in frmOpt (indexed from 1) and marks the button whose Tag equals nufrm
	''' with "&lt;--". Clicking the open panel's button closes it: with kv=2, nufrm=2 hides
	''' everything and sets kv to 0, while nufrm=3 shows panel 3 and sets kv to 3.
	''' </summary>
	Sub aff_frmopt(ByRef nufrm As Short)
		Dim j As Short
		For j = 1 To Me.frmOpt.Count()
			Me.frmOpt(j).Visible = False
		Next 
		For j = 0 To Me.cmd_Détails.Count() - 1
            With Me.cmd_Détails(j)
                .Text = IIf(CDbl(.Tag) = nufrm, "<--", "-->")
            End With
		Next 
		If (kv > 0 And kv = nufrm) Or nufrm = 0 Then
			kv = 0
		Else
			Me.frmOpt(nufrm).Visible = True
			kv = nufrm
		End If
	End Sub
	
    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        Call xcmd("OPTIONS_EDITION")
	End Sub
	
    Private Sub BL_UTI_ED_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape cancels like the quit icon.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Call xcmd("ANNULER")
		eventArgs.KeyChar = Chr(KeyAscii)
        ' KeyAscii is only changed if it is 0, and only then is the key marked handled.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL_UTI_ED_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        With ICO
            barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)

            barOutilsAjout(Me.imgEDIT, .imgEDIT, True, "")
            barOutilsAjout(Me.imgIMPR, .imgIMPR, False, "")
            Ini_imgIMPR(Me.imgIMPR)
            barOutilsAjout(Me.imgPDF, .imgPDF, True, "pdf: #-603#=#-410# #-607#=#-1064#")
            barOutilsAjout(Me.imgEXCEL, .imgEXCEL, False, "")

            barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(Me.imgMINI, .imgMINI, False, "")
        End With

        Call Ini_lblOptEd(Me, False)
        '---

        Call iniCHK(Me.chkASS, edUTI_Recap)
        With Me.cmbDrawPortal
            ' Three entries are added, so the stored index, like chg's 0 or 1, must be 0, 1 or 2.
            Call Cmb_AddLstItem(Me.cmbDrawPortal, -673, -1024, -1025, "", "")

        End With
        Me.cmbDrawPortal.SelectedIndex = UTI_Note_DrawPortal
        '---
        Call iniCHK(Me.chkRECAP_TriType, edUTI_Recap_triTYP)
        Call iniCHK(Me.chkRECAP_colTYP, edUTI_recap_colTYP)
        Call iniCHK(Me.chkRECAP_colGRP, edUTI_Recap_colGRP)
        Call iniCHK(Me.chkRECAP_colCAL, edUTI_Recap_colCAL)
        Call iniCHK(Me.chkRECAP_colSEC, edUTI_Recap_colSEC)
        Call iniCHK(Me.chkRECAP_colBOU, edUTI_Recap_colBOU)
        '--- coché ou pas ?
        Call iniCHK(Me.chkMTRBOU, EdUTImtrBOU)
        Call iniCHK(Me.chkMTRPLA, EdUTImtrPLA)
        ' If this changes chk_RTF's state, its CheckStateChanged handler sets the Excel icon and
        ' DecCAS box visibility to match.
        Call iniCHK(Me.chk_RTF, uRTF)
        Call iniCHK(Me.chkUTI_LstCmbRdm, edUTI_LstCmbRdm)
        Call iniCHK(Me.chkUTI_DecCAS, edUTI_DecCAS)
        Call iniCHK(Me.chk_Lieux, edUTI_lieux)

        '-
        Call SetupFormRead(Me, "")
        '-
    End Sub

    Private Sub BL_UTI_ED_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stores the form's setup before the form is disposed.
        Call SetupFormSave(Me, "")
        Me.Dispose()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call xcmd("AIDE")
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        Call xcmd("EDIT")
    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' MouseDown runs before Click, so DerButtonMouse already holds this click's button; a
        ' right click calls ExportExcel_CHG instead of exporting.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            Call ExportExcel_CHG()
        Else
            Call xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        ' MouseButtons uses Left=&H100000, Right=&H200000 and Middle=&H400000, so integer division
        ' gives 1, 2 or 4.
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ExportExcel_MSG()
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Select Case DerButtonMouse

            Case e_MouseButton.LEFT : Call xcmd("IMPRIMER")
            Case e_MouseButton.RIGHT : Call xcmd("CFG_IMPR")
            ' Code 3 and the middle button do nothing.
            Case 3, e_MouseButton.MIDDLE
        End Select
    End Sub
	
    Private Sub imgIMPR_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call xcmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        Call xcmd("ANNULER")
    End Sub

    '--
    Private Sub valide()
        '--- coché ou pas
        uRTF = (Me.chk_RTF.CheckState = 1)
        ' Only the RTF flag goes to the Prog configuration; the other options go to ML_ATT.UTI
        ' below.
        wcfgInt(Prog, "FORMAT_RTF", uRTF)
        edUTI_Recap = Me.chkASS.CheckState = 1
        edUTI_Recap_triTYP = Me.chkRECAP_TriType.CheckState = 1
        ' Unlike its neighbours, this option takes the CheckState value itself, not a comparison
        ' with 1.
        edUTI_recap_colTYP = Me.chkRECAP_colTYP.CheckState
        edUTI_Recap_colGRP = Me.chkRECAP_colGRP.CheckState = 1
        edUTI_Recap_colCAL = Me.chkRECAP_colCAL.CheckState = 1
        edUTI_Recap_colSEC = Me.chkRECAP_colSEC.CheckState = 1
        edUTI_Recap_colBOU = Me.chkRECAP_colBOU.CheckState = 1
        EdUTImtrBOU = (Me.chkMTRBOU.CheckState = 1)
        EdUTImtrPLA = (Me.chkMTRPLA.CheckState = 1)
        edUTI_LstCmbRdm = Me.chkUTI_LstCmbRdm.CheckState = 1
        edUTI_DecCAS = Me.chkUTI_DecCAS.CheckState = 1
        edUTI_lieux = Me.chk_Lieux.CheckState = 1
        '- 
        Dim ufile, Item As String
        ufile = "ML_ATT.UTI"
        ' OPT.ED1 is one space-separated line with seven fields in fixed order: Recap, mtrBOU,
        ' mtrPLA, a constant 0, LstCmbRdm, DecCAS and lieux; anything that splits it depends on
        ' this order.
        wcfgStr(ufile, "OPT.ED1", _
                        CStr(edUTI_Recap) & " " & EdUTImtrBOU.ToString & " " & EdUTImtrPLA.ToString & " 0 " & edUTI_LstCmbRdm.ToString & " " & edUTI_DecCAS.ToString & " " & edUTI_lieux, False)
        ufile = "ML_ATT.UTI"
        ' OPT.ED2 holds six fields in order: triTYP, colTYP, colGRP, colCAL, colSEC and colBOU.
        wcfgStr(ufile, "OPT.ED2", _
                        CStr(edUTI_Recap_triTYP) & " " & CStr(edUTI_recap_colTYP) & " " & CStr(edUTI_Recap_colGRP) & " " & CStr(edUTI_Recap_colCAL) & " " & edUTI_Recap_colSEC & " " & edUTI_Recap_colBOU, False)

        UTI_Note_DrawPortal = Me.cmbDrawPortal.SelectedIndex
        ' The combo index is kept in the global and saved under OPT.ED.PRNSCR; Load selects it
        ' again from the global.
        wcfgInt("ML_ATT.UTI", "OPT.ED.PRNSCR", UTI_Note_DrawPortal)
    End Sub
    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' Opens the edition configuration on tab 2, then refreshes the label from the new
        ' settings.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog() : Ini_lblOptEd(Me, False)
    End Sub

    Private Sub imgPDF_Click(sender As Object, e As EventArgs) Handles imgPDF.Click
        ' A left click makes the PDF and a right click opens the edition configuration; other
        ' buttons are ignored.
        Select Case DerButtonMouse
            Case e_MouseButton.LEFT : Call xcmd("PDF")
            Case e_MouseButton.RIGHT : Call xcmd("CFG.EDITION/2")
        End Select
    End Sub

    Private Sub imgPDF_MouseDown(sender As Object, e As MouseEventArgs) Handles imgPDF.MouseDown
        ' Same button-code conversion as the other MouseDown handlers: Left gives 1 and Right
        ' gives 2.
        COMMUN.DerButtonMouse = e.Button \ &H100000
    End Sub
End Class
