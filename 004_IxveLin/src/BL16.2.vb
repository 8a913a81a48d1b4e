' Edits a tool made of up to three groups, each with an X/Z position, an alignment along each
' axis, and a spacing, edge value and count along X and Z, together with a diameter, loads and X/Z
' symmetry, all held in the shared tool16 structure. On load the form restores its settings,
' builds its toolbar, fills the alignment combos, then calls redess, affi_val and
' chkAutoVerif_Click in that order. Toolbar icons, buttons and Escape all send command strings to
' xcmd, which loads, saves, verifies or closes. On close, tool16, not the controls, is written to
' the configuration section named by nprg.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL16
	Inherits System.Windows.Forms.Form
	'=========================================================
	Private Const nprg As String = "ML_ATT16"
	Private Const eprg As String = "BLF16"
	'=========================================================
	
	Public WithEvents _upd_txtNZ_3 As System.Windows.Forms.NumericUpDown
	Public WithEvents _upd_txtNX_3 As System.Windows.Forms.NumericUpDown
	Public WithEvents _upd_txtNZ_2 As System.Windows.Forms.NumericUpDown
	Public WithEvents _upd_txtNX_2 As System.Windows.Forms.NumericUpDown
	Public WithEvents _upd_txtNZ_1 As System.Windows.Forms.NumericUpDown
	Public WithEvents _upd_txtNX_1 As System.Windows.Forms.NumericUpDown
	
	'---------------------------------------------------------------
	Sub affi_val()
		Dim i As Short
		Dim OKinit As Boolean
		
		OKinit = iniLoadForm
		iniLoadForm = True
		
		txtBOU_DIA.Text = valDIM(tool16.dia, False, False)
		
		iniIndexCmbVal(cmbBOU_nbgrp, tool16.NbGrp, -1)
		
		txtEff_Tx.Text = valEFP(tool16.effTX, False)
		txtEFF_Tz.Text = valEFP(tool16.effTZ, False)
		
		txtEFF_My.Text = valMOM(tool16.effMY, False)
		
		' CInt of True is -1, so Abs maps True to 1 (Checked) and False to 0 (Unchecked).
		chk_SymX.CheckState = System.Math.Abs(CInt(tool16.symX))
		chk_symZ.CheckState = System.Math.Abs(CInt(tool16.symZ))
		
		' Only groups 1 to NbGrp are written; controls of higher groups keep whatever they showed
		' before.
		For i = 1 To tool16.NbGrp
			
			txt_X(i).Text = valDIM(tool16.GRP(i).X, False, False)
			txt_Z(i).Text = valDIM(tool16.GRP(i).Z, False, False)
			
			' Stored directions are shifted by one to reach a combo index; for example a sensx of
			' -1 selects index 0, the first item added in FormLoad, and 0 selects the middle
			' entry.
			cmbAlignX(i).SelectedIndex = tool16.GRP(i).sensx + 1
			cmbAlignZ(i).SelectedIndex = tool16.GRP(i).SensZ + 1
			
			txtDX(i).Text = valDIM(tool16.GRP(i).BOUdx, False, False)
			txtEX(i).Text = valDIM(tool16.GRP(i).BOUex, False, False)
			txtNX(i).Text = CStr(tool16.GRP(i).BOUnx)
			
			txtDZ(i).Text = valDIM(tool16.GRP(i).BOUdz, False, False)
			txtEZ(i).Text = valDIM(tool16.GRP(i).BOUez, False, False)
			txtNZ(i).Text = CStr(tool16.GRP(i).BOUnz)
			
		Next i
		
		iniLoadForm = OKinit
		
	End Sub
	
	'------------------------------------------------------------------
	Private Sub chk_SymX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_SymX.CheckStateChanged
		
		' While the form is still initializing the automatic check is skipped; after that every
		' symmetry change reruns VerifAuto.
		If IsInitializing Then Exit Sub
		
		VerifAuto()
	End Sub
	
	'-----------------------------------------------------------
	Private Sub chk_symZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_symZ.CheckStateChanged
		
		If IsInitializing Then Exit Sub
		
		VerifAuto()
	End Sub
	
	
	'-----------------------------------------------------------
	Private Sub cmbAlignX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAlignX.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = cmbAlignX.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	'-----------------------------------------------------------
	Private Sub cmbAlignZ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAlignZ.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = cmbAlignZ.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	
	''' <summary>
	''' Besides rerunning the check, enables the controls of groups up to the chosen count and
	''' disables the rest, removing their borders.
	''' </summary>
	Private Sub cmbBOU_nbgrp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_nbgrp.SelectedIndexChanged
		Dim etat As Short
		Dim i As Short
		
		If IsInitializing Then Exit Sub
		
		VerifAuto()
		
		' The combo was filled with the range 1 to 3 in FormLoad, so index 0 means one group.
		Dim ii As Short = cmbBOU_nbgrp.SelectedIndex + 1
		
		For i = 1 To 3
			
			' A true VB comparison is -1, so negating it gives 1 for an active group and 0
			' otherwise; with ii = 2, groups 1 and 2 get 1 and group 3 gets 0. Assigning it to
			' Enabled converts nonzero to True.
			etat = -(i <= ii)
			
			lblGrp(i).Enabled = etat
			
			txt_X(i).Enabled = etat
			txt_Z(i).Enabled = etat
			
			cmbAlignX(i).Enabled = etat
			cmbAlignZ(i).Enabled = etat
			
			txtDX(i).Enabled = etat
			txtEX(i).Enabled = etat
			txtNX(i).Enabled = etat
			
			txtDZ(i).Enabled = etat
			txtEZ(i).Enabled = etat
			txtNZ(i).Enabled = etat
			
			'j'arrive pas avec les objets indexés à borderstyle des updowncontrol     :o-(
			If i = 1 Then
				_upd_txtNX_1.Enabled = etat
				_upd_txtNZ_1.Enabled = etat
			End If
			If i = 2 Then
				_upd_txtNX_2.Enabled = etat
				_upd_txtNZ_2.Enabled = etat
			End If
			If i = 3 Then
				_upd_txtNX_3.Enabled = etat
				_upd_txtNZ_3.Enabled = etat
			End If
			
			
			' etat is already 0 or 1 here; as a BorderStyle, 1 is FixedSingle and 0 is None, so
			' inactive boxes are shown without a border.
			etat = System.Math.Abs(etat)
			
			txtDX(i).BorderStyle = etat
			txtEX(i).BorderStyle = etat
			txtNX(i).BorderStyle = etat
			txtDZ(i).BorderStyle = etat
			txtEZ(i).BorderStyle = etat
			txtNZ(i).BorderStyle = etat
			
		Next i
		
	End Sub
	
	Private Sub cmdVERIF_BOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVERIF_BOU.Click
		Call xcmd("VERIF_BOU")
	End Sub
	
	Private Sub cmdVERIF_TIG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVERIF_TIG.Click
		Call xcmd("VERIF_TIG")
	End Sub
	
	'**************************************************************************************** 
	' Lors de l'affichage de la fiche...
	Private Sub BL16_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'=========================================================
		Dim i As Short
		
		' Restores the form's saved settings from the nprg section; SetupFormSave in FormClosed
		' writes them back.
		SetupFormRead(Me, nprg)
		
		
		' -------- Préparation des icones  
		With ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
			barOutilsAjout_AutoVerif(Me)
			
			barOutilsAjout(imgLOAD, .imgOUVRIR, True, "")
			barOutilsAjout(imgSAVE, .imgSAUVE, False, "")
			imgEFFORTS.Visible = False
			barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
			barOutilsAjout(imgTRACER, .imgTRACER, False, "")
			imgVISION.Visible = False
			barOutilsAjout(imgDISP, .imgoption_aff, True, "")
			imgAIDE.Visible = False
		End With
		
		With Me
			ini_icoPROP(Me, e_JType.Tool_GrpBou_Cis, True, True)
			
			iniCmbPlageNum(cmbBOU_nbgrp, 1, 3, -999, "", False)
			
			' iniLoadForm stays True while the alignment combos are filled and defaulted, and is
			' cleared before redess and affi_val run.
			iniLoadForm = True
			
			' -------- Création des elements de saisie pour chaque Bouclier 
			For i = 1 To 3
				With cmbAlignX(i)
					With .Items
						.Add("droite")
						.Add("milieu")
						.Add("gauche")
					End With
					' Every group defaults to the middle entry; affi_val then overwrites the
					' active groups from tool16.
					.SelectedIndex = 1
				End With
				
				
				With cmbAlignZ(i)
					With .Items
						.Add("dessus")
						.Add("milieu")
						.Add("dessous")
					End With
					.SelectedIndex = 1
				End With
			Next i
			
			iniLoadForm = False
			
			' Order matters: the drawing is prepared first, then the values are copied in, and the
			' automatic verification state is applied last to the filled controls.
			Call redess()
			Call affi_val()
			
			Call chkAutoVerif_Click()
			
		End With
		
	End Sub
	
	Private Sub BL16_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Escape goes through the same QUITTER command as the quit icon; the character is written
		' back unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape
				Call xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	'============================================================================
	
	Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
		' MouseButtons values are Left &H100000, Right &H200000 and Middle &H400000, so integer
		' division yields 1, 2 or 4 as the button code stored in DerButtonMouse.
		DerButtonMouse = eventArgs.Button \ &H100000
		
	End Sub
	
	Private Sub imgEFFORTS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEFFORTS.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
		
	End Sub
	
	Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
		Call xcmd("LOAD")
	End Sub
	
	Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
		
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		Call xcmd(cmd_icoPROPNOTE())
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
		
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		Call xcmd("QUITTER")
	End Sub
	
	''' <summary>
	''' Dispatches a command string. Exact names are matched first, and anything else falls to
	''' prefix tests in order: ENREG, EDITER_, QUITTER, AFFICHER_. Because plain QUITTER is caught
	''' above, the QUITTER prefix branch in practice handles only QUITTER_FIN and QUITTER_UTI.
	''' </summary>
	Sub xcmd(ByRef c As String)
		
		Dim retour As String
		
		Select Case c
			
			Case "TRACER"
				MLgraph(e_Periph_graph.impr, "")
				
			Case "LOAD"
				
				retour = Main_ShowOpen("#51#|*." & eprg, eprg, "", "", disc, "", False, False)
				
				' Loading runs only when the dialog returns a nonempty path; the file goes into
				' tool16 and affi_val then refreshes the controls.
				If retour > "" Then
					BL16_Load(retour)
					Call affi_val()
				End If
				
			Case "SAVE"
				retour = Main_ShowSave(fic, "#51#|*." & eprg, eprg, "", "")
				If retour > "" Then
					BL16_Save(retour)
				End If
				
				
			Case "QUITTER"
				Me.Close()
				
			Case "VERIF_BOU"
				' LireValeurs must return True before anything is computed. BL16_calcul then
				' refreshes the result, so the tMAX stored under EffortV in the ML_ATT93 section
				' reflects the current inputs before the dialog opens modally.
				If LireValeurs = True Then
					BL16_calcul()
					Call WcfgSng("ML_ATT93", "EffortV", tool16.GrpBou_Cis_Result.tMAX)
					BL93_VerifBOU.ShowDialog()
				End If
				
			' Same sequence as VERIF_BOU, but tMAX is stored under the ML_ATT95 section and the
			' other check dialog is shown.
			Case "VERIF_TIG"
				If LireValeurs = True Then
					BL16_calcul()
					Call WcfgSng("ML_ATT95", "EffortV", tool16.GrpBou_Cis_Result.tMAX)
					BL95_VerifTIG.ShowDialog()
				End If
				
				
			Case "VALIDER"
				If LireValeurs = True Then
					Me.Close()
				End If
				
				
			Case Else
				' Every save variant first requires LireValeurs to return True, so invalid input
				' saves nothing.
				If StrLeft(c, "ENREG", False) Then
					If LireValeurs = True Then
						Select Case c
							Case "ENREG"
								AutoSaveBLF()
							Case "ENREG_SOUS"
								BL_SaveATTas("", False)
							Case "ENREG_QUITTER"
								AutoSaveBLF()
								Me.Close()
								
							Case "ENREG_FIN"
								' End stops the program right after the automatic save instead of
								' closing only this form.
								AutoSaveBLF()
								End
							Case "ENREG_UTI"
								BL_SaveUTI()
								retourUTI = 3
								Me.Close()
								
							Case "ENREG_UTI_QUITTER"
								BL_SaveUTI()
								End
							Case "ENREG_STD_BLF"
								BL_SaveATTas(dSTANDARD, False)
							Case "ENREG_STD_BLS"
								BL_SaveATTas(dSTANDARD, True)
								' After saving as a standard file, the standard-file combo is
								' rebuilt for this tool type.
								ini_cmbFicBLS(cmbFicBLS, e_JType.Tool_GrpBou_Cis)
							Case "ENREG_XST"
								ATT_SaveXST()
							Case "ENREG_SENDTO"
								PRG_SendAnEmail()
						End Select
					End If
					
				ElseIf wStrLeft(c, "EDITER_") Then
					If LireValeurs = True Then
						xcmd_NOTE(c, e_JType.Tool_GrpBou_Cis)
					End If
					
				ElseIf StrLeft(c, "QUITTER", False) Then
					' ML_retour is reset on every QUITTER-prefixed command that reaches this
					' branch, before the form closes or the program ends.
					ML_retour = 0
					Select Case c
						Case "QUITTER"
							Me.Close()
						Case "QUITTER_FIN"
							End
						Case "QUITTER_UTI"
							retourUTI = 3
							Me.Close()
					End Select
					
				ElseIf wStrLeft(c, "AFFICHER_") Then
					If LireValeurs = True Then
						xcmd_PROPDISP(c, e_JType.Tool_GrpBou_Cis)
					End If
				End If
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Persists tool16 to the nprg section so the next session starts from the last values, then
	''' disposes the form.
	''' </summary>
	Private Sub BL16_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim c As String
		Dim i As Short
		
		Call SetupFormSave(Me, nprg)
		
		Call WcfgSng(nprg, "BOU.DIA", tool16.dia)
		Call wcfgInt(nprg, "BOU.NBGRP", tool16.NbGrp)
		
		' CShort of a Boolean gives -1 for True and 0 for False, which is what gets stored.
		Call wcfgInt(nprg, "SYMX", CShort(tool16.symX))
		Call wcfgInt(nprg, "SYMZ", CShort(tool16.symZ))
		
		' Only groups 1 to NbGrp are saved; keys of unused groups keep whatever values were stored
		' earlier.
		For i = 1 To tool16.NbGrp
			c = "GRP" & CStr(i) & "."
			
			Call WcfgSng(nprg, c & "X", tool16.GRP(i).X)
			Call WcfgSng(nprg, c & "Z", tool16.GRP(i).Z)
			
			Call wcfgInt(nprg, c & "SENS.X", tool16.GRP(i).sensx)
			Call wcfgInt(nprg, c & "SENS.Z", tool16.GRP(i).SensZ)
			
			Call WcfgSng(nprg, c & "DX", tool16.GRP(i).BOUdx)
			Call wcfgInt(nprg, c & "NX", tool16.GRP(i).BOUnx)
			Call WcfgSng(nprg, c & "EX", tool16.GRP(i).BOUex)
			
			Call WcfgSng(nprg, c & "DZ", tool16.GRP(i).BOUdz)
			Call wcfgInt(nprg, c & "NZ", tool16.GRP(i).BOUnz)
			Call WcfgSng(nprg, c & "EZ", tool16.GRP(i).BOUez)
		Next i
		
		Call WcfgSng(nprg, "EFF.TX", tool16.effTX)
		Call WcfgSng(nprg, "EFF.TZ", tool16.effTZ)
		
		Call WcfgSng(nprg, "EFF.MY", tool16.effMY)
		
		Call Me.Dispose()
	End Sub
	
End Class
