' Drives a form that checks a TIG record against a BET record under the efforts efN and efV, and
' shows the result as an RTF report in ED_rtf. Load reads defaults and stored settings, and
' VTIG_aff pushes the records into the controls. Almost every control change calls calcul, which
' reads the controls back through VTIG_Get, initialises and checks the data, and rebuilds the
' report. The shared iniLoadForm flag blocks calcul while controls are being filled, so a batch of
' changes gives one report instead of one per control. xcmd routes toolbar and Escape commands to
' save, load, print, open in a note editor and close, and FormClosed writes the current values
' back to the settings.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class BL95_VerifTIG
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Values match the item indices of cmbCALCUL, because calcul assigns its SelectedIndex
	''' straight to modeCALCUL.
	''' </summary>
	Private Enum e_modeCALCUL
        vérif = 0
        optim_cls = 1
        optim_dia = 2
	End Enum

    ''' <summary>
    ''' nprg is both the settings section read and written by Load and FormClosed and the filter
    ''' label in the file dialogs.
    ''' </summary>
    Const nprg As String = "ML_ATT95" ' nom du programme
    Const eprg As String = "BLF95" ' extension des fichiers de données

    ''' <summary>
    ''' Used as the default name in the save dialog; set only after a load or save has finished.
    ''' </summary>
    Dim fic As String ' nom du fichier en cours
    Dim titre As String 'titre pour fichier

    Dim TIG As t_PiedTige = New t_PiedTige(0)
    Dim BET As t_PiedBeton

    ''' <summary>
    ''' The two efforts are kept between sessions in the settings and are refreshed from txtN and
    ''' txtV at each calcul.
    ''' </summary>
    Dim efN, efV As Single
    Dim IsInitializing As Boolean
    Dim modeCALCUL As e_modeCALCUL
	
	
	Private Sub chk_Ed_Don_BET_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Ed_Don_BET.CheckStateChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub chk_Ed_Don_Tig_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Ed_Don_Tig.CheckStateChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub chk_Ed_Res_Détails_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Ed_Res_Détails.CheckStateChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub cmbSML_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSML_mat.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
		calcul()
	End Sub
	
	Private Sub cmbTIG_ADHERENCE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_ADHERENCE.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
		calcul()
	End Sub
	
	Private Sub cmbTIG_CLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_CLS.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
		calcul()
	End Sub
	
	Private Sub cmbTIG_DIA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_DIA.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' Keeps the up-down on the same index as the combo. The up-down handler reacts to MouseUp,
        ' not to value changes, so this assignment does not loop back into the combo.
        upDown_BoltDiameter.Value = (cmbTIG_DIA.SelectedIndex)
        calcul()
	End Sub
	
    Private Sub cmbTIG_TYP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_TYP.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        calcul()
    End Sub

    Private Sub ED_rtf_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ED_rtf.DoubleClick
        ' Double-clicking the report does the same as the EDITER command: rebuild, then open the
        ' file in the note editor.
        calcul(1, False)
    End Sub
	
	Private Sub BL95_VerifTIG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape ' sortie
				xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub BL95_VerifTIG_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet Me. Cliquez pour obtenir plus d'informations.
		SetupFormRead(Me, nprg)
			
		' barre outils
		With ICO
			Call barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(imgNOTE, .imgNOTE, True, "")
            Call barOutilsAjout(imgIMPR, .imgIMPR, False, "")
            Call barOutilsAjout(imgLOAD, .imgOUVRIR, True, "")
            Call barOutilsAjout(imgSAVE, .imgSAUVE, False, "")
            Call barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With
		
		' While iniLoadForm is True, every calcul triggered by filling controls returns at once.
		iniLoadForm = True
		Call TIG_Data_Def(TIG, 95)
		Call BET_Data_Def(BET, 95)
		Call TIG_FormLoad(Me, True)
		titre = GCfgStr(nprg, "Titre", "", False)
		
		efN = GcfgSng(nprg, "EffortN", 0)
		efV = GcfgSng(nprg, "EffortV", 0)
		
		TIG.exc = GcfgSng(nprg, "Exc", 0)
		TIG.d1 = GcfgSng(nprg, "Dparoi", 0)
		
		chk_Ed_Don_BET.CheckState = GCfgInt(nprg, "ED_DON_BET", 0)
		chk_Ed_Don_Tig.CheckState = GCfgInt(nprg, "ED_DON_TIG", 1)
		chk_Ed_Res_Détails.CheckState = GCfgInt(nprg, "ED_RES_DETAIL", 1)
		' Defaults to 2; calcul later overwrites modeCALCUL from cmbCALCUL.
		modeCALCUL = GCfgInt(nprg, "Calcul", 2)
		
		' VTIG_aff saves iniLoadForm (True here) and restores it, so its own closing calcul is
		' suppressed. The single report is built by the calcul after the flag is cleared.
		VTIG_aff()
		iniLoadForm = False
		calcul()
	End Sub
	
	''' <summary>
	''' Copies TIG, BET, the title, the efforts, exc and d1 into the controls, then recalculates
	''' once. The caller's iniLoadForm value is restored, so a caller that is itself loading still
	''' suppresses that calcul.
	''' </summary>
	Sub VTIG_aff()
		Dim X_iniLoadForm As Boolean
		
		X_iniLoadForm = iniLoadForm
		iniLoadForm = True
		
		'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet Me. Cliquez pour obtenir plus d'informations.
		Call TIG_affi_val(Me, TIG, True)
		'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet Me. Cliquez pour obtenir plus d'informations.
		Call BET_affi_val(Me, BET)
		
		txtTITRE.Text = titre
		
		txtN.Text = valEFP(efN, False)
		txtV.Text = valEFP(efV, False)
		txtEXC.Text = valDIM(TIG.exc, False, False)
		txtD1.Text = valDIM(TIG.d1, False, False)
        ' The up-down range mirrors the combo's items, so index 0 to Count-1 can be set in either
        ' control.
        upDown_BoltDiameter.Minimum = 0
        upDown_BoltDiameter.Maximum = cmbTIG_DIA.Items.Count - 1

        upDown_BoltDiameter.Value = (cmbTIG_DIA.SelectedIndex)

		iniLoadForm = X_iniLoadForm
		calcul()
	End Sub
	
	''' <summary>
	''' Reads the form back into TIG, BET, titre, exc and d1. The efforts are not read here but in
	''' calcul.
	''' </summary>
	Sub VTIG_Get(Optional ByRef dia As Short = 0, Optional ByRef cls As Single = 0)
		Call TIG_lire_val(Me, TIG, 95, True)
		Call BET_lire_val(Me, BET, 95)
		
		titre = txtTITRE.Text
		
		TIG.exc = Get_DIM(txtEXC.Text, False, False)
		TIG.d1 = Get_DIM(txtD1.Text, False, False)
	End Sub
	
    ''' <summary>
    ''' Rebuilds the report from the current controls. periph 0 only refreshes the preview, 1 also
    ''' opens the file in the note editor, 2 also prints it. Errors after the report engine starts
    ''' are rethrown to the caller after the global state is restored.
    ''' </summary>
    Sub calcul(Optional ByRef periph As Short = 0, Optional ByRef Aperçu As Boolean = True)
        '  periph
        ' 0=sans delai
        ' 1=ouverture du fichier dans note pad
        ' 2=impression du fichier

        Dim msg(20) As String

        If iniLoadForm Then
            Exit Sub
        End If

        Dim RE As New RTFENGINECOMLib.GrRtfDocumentEngine
        Dim X_uRTF, X_RTF_AutoNumFile As Short
        Dim errEx As Exception = Nothing
        Dim docFerme As Boolean


        ' uRTF is forced on while the report is built and restored at end_calcul, which the Init_EdRTF
        ' error path also reaches through Resume. Later errors restore it at end_err.
        X_uRTF = uRTF
        uRTF = True

        Nued = 0
        X_RTF_AutoNumFile = RTF_AutoNumFile
        RTF_AutoNumFile = False
        ' Only Init_EdRTF is reported here. After the next line, errors from reading, checking or
        ' editing restore the state at end_err and go up to the caller.
        On Error GoTo L1

        Call Init_EdRTF(RE, disc & "CalculTige.RTF", "")
        On Error GoTo L2
        RTF_AutoNumFile = X_RTF_AutoNumFile

        ' The mode follows the combo on each run, so the value read from the settings in Load is
        ' replaced here.
        modeCALCUL = cmbCALCUL.SelectedIndex

        Call VTIG_Get()

        ' ajustement des données
        Call BET_ini_nfo(BET, TIG.coefadh)
        ' TIG_ini_nfo takes BET, so it must run after BET_ini_nfo has adjusted BET with
        ' TIG.coefadh taken from the freshly read controls.
        Call TIG_ini_nfo(TIG, BET)

        ' The efforts are parsed from their text boxes on each run, and efN and efV then hold the
        ' last values checked.
        efN = Get_EFP(txtN.Text)
        efV = Get_EFP(txtV.Text)
        Call TIG_verif(TIG, BET, efN, efV, "")

        Select Case modeCALCUL
            Case e_modeCALCUL.vérif
            Case e_modeCALCUL.optim_cls
            Case e_modeCALCUL.optim_dia
        End Select


        If chk_Ed_Don_BET.CheckState = System.Windows.Forms.CheckState.Checked Then
            Call BET_Ed(BET, RE)
        End If

        Call TIG_Ed(TIG, BET, RE, True, (chk_Ed_Don_Tig.CheckState = System.Windows.Forms.CheckState.Checked), (chk_Ed_Res_Détails.CheckState = System.Windows.Forms.CheckState.Checked), 0, 0)


        ' The document is closed before ED_rtf loads RTFoutputFILE, so the preview reads the
        ' finished file. docFerme stops end_err from closing it a second time.
        RE.CloseDocument(False)
        docFerme = True

        Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)

        'visu RTF
        ED_rtf.LoadFile(RTFoutputFILE)

        ' Any other periph value, including 0, leaves only the preview.
        Select Case periph
            Case 1
                Call MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                OpenNoteRTF(RTFoutputFILE)
            Case 2
                'periph print
                Call SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
                Call MainMESSAGE("Début de l'impression de " & RTFoutputFILE, False)

                RE.PrintDocument(RTFoutputFILE)

                Call MainMESSAGE("Impression finie de " & RTFoutputFILE, False)
                Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        End Select

        If RTF_SavDerMnu Then Call saveder(RTFoutputFILE)

end_calcul:
        uRTF = X_uRTF
        RTF_AutoNumFile = X_RTF_AutoNumFile
        Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub
' Reached only for a failure in Init_EdRTF. The user is told, and the sub ends normally through
' end_calcul without throwing.
L1:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Note au format RTF impossible", MsgBoxStyle.OkOnly, "Edition au format RTF")
        Resume end_calcul
L2:
        ' The exception is captured before Resume, because Resume clears Err and its details would
        ' be lost.
        errEx = Err.GetException()
        Resume end_err
end_err:
        ' Failures during cleanup are ignored, so the exception thrown below is still the original
        ' one.
        On Error Resume Next
        uRTF = X_uRTF
        If Not docFerme Then RE.CloseDocument(False)
        On Error GoTo 0
        Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        Throw errEx
    End Sub
	
	
	Private Sub BL95_VerifTIG_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim l As Single
		Dim H As Single
		
        If IsInitializing Then Exit Sub

		' Sizes ED_rtf to fill the form from its top-left corner. For example, a form 9000 twips
		' wide with the control at 1500 gives a width of 7500. The 100-twip floor stops a zero or
		' negative size when the form shrinks past the control.
		l = VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(ED_rtf.Left)
        H = VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(ED_rtf.Top)

		If l > 100 Then ED_rtf.Width = VB6.TwipsToPixelsX(l)
		If H > 100 Then ED_rtf.Height = VB6.TwipsToPixelsY(H)
	End Sub
	
	Private Sub BL95_VerifTIG_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet Me. Cliquez pour obtenir plus d'informations.
		SetupFormSave(Me, nprg)
		
        ' sauver les données 
        Call WCfgStr(nprg, "Titre", titre, False)
        ' These values are the ones from the last calcul, VTIG_Get or load, not a fresh read of
        ' the controls.
        Call WcfgSng(nprg, "EffortN", efN)
        Call WcfgSng(nprg, "EffortV", efV)
        Call WcfgSng(nprg, "Exc", TIG.exc)
        Call WcfgSng(nprg, "Dparoi", TIG.d1)
        Call wcfgInt(nprg, "ED_DON_BET", chk_Ed_Don_BET.CheckState)
        Call wcfgInt(nprg, "ED_DON_TIG", chk_Ed_Don_Tig.CheckState)
        Call wcfgInt(nprg, "ED_RES_DETAIL", chk_Ed_Res_Détails.CheckState)

		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call CHM("att95_verifTIG", "FRA_MEL_ATT_tools")
	End Sub
	
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		Call xcmd("IMPRIMER")
	End Sub
	
	Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
		Call xcmd("OUVRIR")
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		Call xcmd("EDITER")
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		Call xcmd("QUITTER")
	End Sub
	
	''' <summary>
	''' Single entry point for toolbar clicks and Escape. Unknown command strings are ignored.
	''' </summary>
	Sub xcmd(ByRef c As String)
		Dim rc As String
		
		Select Case c
			Case "ENREG_SOUS"
                rc = Main_ShowSave(fic, nprg & "|*." & eprg, eprg, "", "")
                ' rc > "" is true only for a non-empty name, so cancelling the dialog does
                ' nothing.
                If rc > "" Then TOOL95_Save(rc)
			Case "OUVRIR"
                rc = Main_ShowOpen(nprg & "|*." & eprg, eprg, "", "", disc, "", False, False)
				If rc > "" Then
                    TOOL95_Load(rc)
					' After a load, VTIG_aff shows the new data and recalculates.
					VTIG_aff()
				End If
            Case "IMPRIMER"
                calcul(2, False)
            Case "EDITER"
                calcul(1, False)
            Case "QUITTER"
                Me.Close()
		End Select
	End Sub
	
	''' <summary>
	''' Reads the format written by TOOL95_Save. The first line is skipped, the second is the title,
	''' and each later line is decoded into xac and xas. Keys starting with TIG. or BET. go to those
	''' records' loaders, and the four scalar keys set the efforts, exc and d1.
	''' </summary>
	Sub TOOL95_Load(ByRef f As String)
		Dim l As String
		Dim Res As Short
		Dim t(10) As String
		Dim v(10) As Single
		
		Res = FreeFile()
        FileOpen(Res, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try
		l = LineInput(Res) ' identificateur
        titre = LineInput(Res)
		Do While Not EOF(Res)
            Call LectDecode(Res, True, False)
            ' Lines whose first field starts with an apostrophe are skipped.
            If Not StrLeft(xac(1), "'", False) Then
                If wStrLeft(xac(1), "TIG.") Then
                    Call TIG_Load(TIG)
                ElseIf wStrLeft(xac(1), "BET.") Then
                    Call BET_Load(BET)
                Else
                    ' Empty and unknown keys fall through without effect, so extra lines in a file
                    ' are tolerated.
                    Select Case xac(1)
                        Case ""
                        Case "EFFN" : efN = xas(2)
                        Case "EFFV" : efV = xas(2)
                        Case "EXC" : TIG.exc = xas(2)
                        Case "DPAROI" : TIG.d1 = xas(2)
                    End Select
                End If
            End If
        Loop
        Finally
		' The file is closed even when decoding fails. In that case fic keeps its old value,
		' because the assignment below is skipped.
		FileClose(Res)
        End Try
		
		fic = f
	End Sub
	
	''' <summary>
	''' Writes the header, the title, the four scalar values with labels that TOOL95_Load matches,
	''' then the TIG and BET records, in that order.
	''' </summary>
	Sub TOOL95_Save(ByRef f As String)
		Dim Res As Short
		
		Res = FreeFile()
		FileOpen(Res, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		Call WriteHeader(Res, "")
		' The title must be the second line, since TOOL95_Load reads it there by position.
		PrintLine(Res, titre) ' titre (test numeric)
		PrintLine(Res, "EffN   " & ChgComma(CStr(efN), "", "", "", "", "", ""))
		
		PrintLine(Res, "EffV   " & ChgComma(CStr(efV), "", "", "", "", "", ""))
		
		PrintLine(Res, "EXC    " & ChgComma(CStr(TIG.exc), "", "", "", "", "", ""))
		
		PrintLine(Res, "DPAROI " & ChgComma(CStr(TIG.d1), "", "", "", "", "", ""))
		
		Call TIG_save(Res, TIG)
		Call BET_save(Res, BET)
		
		FileClose(Res)
		
		fic = f
	End Sub
	
	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		Call xcmd("ENREG_SOUS")
	End Sub
	
	Private Sub txtD1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtD1.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtEXC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEXC.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtN.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtTIG_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTIG_H.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtTITRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTITRE.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtV_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtV.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub

    ''' <summary>
    ''' Only a mouse release on the up-down pushes its value to the combo. Setting SelectedIndex
    ''' then runs cmbTIG_DIA_SelectedIndexChanged, which recalculates.
    ''' </summary>
    Private Sub upDown_BoltDiameter_ValueChanged(sender As Object, e As EventArgs) Handles upDown_BoltDiameter.MouseUp
        If IsInitializing Then Exit Sub
        cmbTIG_DIA.SelectedIndex = upDown_BoltDiameter.Value
    End Sub
End Class
