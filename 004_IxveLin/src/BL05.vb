' Edits one tube attachment held in the shared record don5: a main member (section, material,
' rotation, angle, cut column head) and one or two diagonals. On load the form copies don5 into
' its controls and into the local working sections prim_sec and diag_sec, then locks the controls
' when LockML is set. Buttons, keys and toolbar icons all funnel into xcmd with a command string.
' Section stepping and the section dialog change only the local copies. LireValeurs writes every
' control back into don5 and runs BL05_calcul, and it is called before validating, applying,
' opening the attachment dialog or running display and note commands.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class BL05
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Key under which the form layout is read and saved, and the config section where the
	''' calculation option is written.
	''' </summary>
	Private Const nprg As String = "ML_ATT05"
	''' <summary>
	''' Attachment type number passed to ini_icoPROP when the toolbar icons are set up.
	''' </summary>
	Private Const attTYP As Short = 5 ' type d'attache
	
	''' <summary>
	''' Working copy of the main member section in mm; cvSECTION_mm2m converts it for labels, and it
	''' is copied into don5 only by LireValeurs.
	''' </summary>
	Dim prim_sec As t_section
	''' <summary>
	''' Working diagonal sections indexed by diagonal number, so entries 1 and 2 are the ones read
	''' and written.
	''' </summary>
	Dim diag_sec(2) As t_section
	
	''' <summary>
	''' True when the values are locked; section buttons then ignore clicks, and ini_plus_moins
	''' disables the step arrows.
	''' </summary>
	Dim LockML As Boolean
	''' <summary>
	''' Makes the last-tab restore in Activated run once per opening; FormClosed clears it.
	''' </summary>
	Dim iniSS As Boolean
	''' <summary>
	''' Set during InitializeComponent so that combo events raised while the designer builds the
	''' controls do not run their handlers.
	''' </summary>
	Private IsInitializing As Boolean
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		InitializeComponent()
		IsInitializing = False
	End Sub
	
	Private Sub cmbtypatt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTypAtt.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		OnTypAtt_click()
	End Sub
	
	Private Sub cmbMODE_ANGLE_DIAG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMODE_ANGLE_DIAG.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		With cmbMODE_ANGLE_DIAG
			lblDIAG_ANGLE.Item(1).Text = .Items(.SelectedIndex).ToString
		End With
		
	End Sub
	
	Private Sub cmbNbreDiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbreDiag.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim i_nu As Short
		
		' Index 0 means one diagonal, so tab page 3 is enabled only when two diagonals are chosen.
		i_nu = CShort(cmbNbreDiag.SelectedIndex + 1)
		SSTab1.TabPages.Item(3).Enabled = i_nu > 1
	End Sub
	
	Private Sub cmdD_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdD_SEC.Click
		' GetIndex is zero-based, so the command becomes DIAG_SEC_1 or DIAG_SEC_2, which matches
		' xcmd's range case.
		Dim Index As Short = cmdD_SEC.GetIndex(eventSender)
		If LockML Then
			Exit Sub
		End If
		xcmd("DIAG_SEC_" & (Index + 1))
		
	End Sub
	
	Private Sub cmdP_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdP_SEC.Click
		If LockML Then
			Exit Sub
		End If
		xcmd("PRIM_SEC")
		
	End Sub
	
	Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
		' Unlike the section buttons, this command is not blocked by LockML.
		xcmd("TAB_ATT")
	End Sub
	
	Private Sub BL05_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Activated fires each time the form regains focus, so the guard keeps the saved tab from
		' being restored again over the user's choice.
		If iniSS Then Exit Sub
		SSTab_LastTab(Me, SSTab1, False, -1)
		iniSS = True
	End Sub
	
	Private Sub BL05_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F4
				xcmd("ATTACHE")
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
	End Sub
	
	Private Sub BL05_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Index As Short
		Dim i As Short
		
		SetupFormRead(Me, nprg)
		
		' Computed before any control setup, because ini_plus_moins and LockMLvalues both read it.
		LockML = BL_Lock_ValPTQ And assUTI > ""
		
		With ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
			
			With imgEFFORTS_MEMB
				.Image = ICO.imgEFFORTS.Image
				ToolTip1.SetToolTip(imgEFFORTS_MEMB, msgout(-477, "", "", ""))
			End With
			
			For i = 0 To 1
				With imgEFFORTS_DIAG.Item(i)
					.Image = ICO.imgEFFORTS.Image
					ToolTip1.SetToolTip(imgEFFORTS_DIAG.Item(i), msgout(-477, "", "", ""))
				End With
			Next 
			
			barOutilsAjout(imgAttache, .imgASSEMBL, True, "Attache (F4)")
			barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
			barOutilsAjout(imgTRACER, .imgTRACER, False, "")
			barOutilsAjout(imgDISP, .imgoption_aff, True, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
			ini_plus_moins(imgPSEC_PLUS, imgPSEC_Moins)
			
			For i = 1 To 2
				ini_plus_moins(imgDSEC_Plus.Item(i - 1), imgDSEC_Moins.Item(i - 1))
			Next 
			ini_icoPROP(Me, attTYP, False, False)
			
		End With
		
		imgSAVE.Visible = False
		
		' Global flag kept raised while controls are filled from don5, and lowered before
		' OnTypAtt_click runs.
		iniLoadForm = True
		
		' Items "1" and "2" must exist before LockMLvalues selects index nbre_diag - 1.
		For Index = 1 To 2
			cmbNbreDiag.Items.Add((CStr(Index)))
		Next 
		
		LockMLvalues()
		
		' Length factor for the section labels built here; the section dialog cases in xcmd set it
		' to 1/1000 instead.
		uLong_Renamed = 1
		prim_sec = don5.prim_section
		cmdP_SEC.Text = LibelléSection(cvSECTION_mm2m(prim_sec), True, 1, 1000, False, -1)
		
		' Setting SelectedIndex here raises cmbtypatt_SelectedIndexChanged, because IsInitializing
		' is already False.
		cmbTypAtt.SelectedIndex = don5.TypAtt
		
		chkP_tourne.CheckState = System.Math.Abs(CInt(don5.prim_tourne))
		
		' Diagonal controls are filled only for a count of 1 or 2; any other count leaves them as
		' the designer built them.
		If 0 < don5.nbre_diag And don5.nbre_diag <= 2 Then
			For Index = 1 To don5.nbre_diag
				i = Index
				
				BL_CmbMat_Init(cmbD_MAT.Item(Index - 1), don5.diag(i).numat, "")
				diag_sec(Index) = don5.diag(i).section
				
				chkD_TOURNE.Item(Index - 1).CheckState = System.Math.Abs(CInt(don5.diag(i).tourne))
				
				cmdD_SEC.Item(Index - 1).Text = LibelléSection(cvSECTION_mm2m(don5.diag(i).section), True, 1, 1, False, -1)
				OnChgDSec(Index)
				txtDIAG_ANGLE.Item(Index - 1).Text = valROT(D2R(don5.diag(i).angle))
			Next 
			
			' Unused diagonal slots copy material and section from the last used diagonal. With
			' nbre_diag = 1, diagonal 2 receives diagonal 1's material and section, while its
			' rotation and angle are left unset.
			For Index = don5.nbre_diag + 1 To 2
				i = don5.nbre_diag
				BL_CmbMat_Init(cmbD_MAT.Item(Index - 1), don5.diag(i).numat, "")
				diag_sec(Index) = don5.diag(i).section
				OnChgDSec(Index)
				cmdD_SEC.Item(Index - 1).Text = LibelléSection(cvSECTION_mm2m(don5.diag(i).section), True, 1, 1, False, -1)
			Next 
		End If
		
		iniLoadForm = False
		
		' Runs after the load flag is cleared; it shows or hides controls by attachment type and
		' rebuilds the diagonal-count list.
		OnTypAtt_click()
		
		Lockchk(chkTetePoteau, LockML)
		OnChgPSec()
		affi_Opt_Calcul()
	End Sub
	
	''' <summary>
	''' Selects the stored values in the combos through LockCmb and locks the controls when LockML
	''' is set; the material combos get -2 and are then filled by BL_CmbMat_Init.
	''' </summary>
	Sub LockMLvalues()
		Dim Index As Short
		
		' A count of 1 selects index 0, which matches LireValeurs reading the count back as
		' SelectedIndex + 1.
		LockCmb(cmbNbreDiag, LockML, don5.nbre_diag - 1)
		LockCmb(cmbMODE_ANGLE_DIAG, LockML, don5.mode_angle_diag)
		
		LockTxt(txtPRIM_ANGLE, LockML)
		txtPRIM_ANGLE.Text = valROT(D2R(don5.prim_angle))
		
		LockCmb(cmbP_MAT, LockML, -2)
		BL_CmbMat_Init(cmbP_MAT, don5.prim_numat, "")
		
		Lockchk(chkP_tourne, LockML)
		LockLbl(cmdP_SEC, LockML)
		
		Lockchk(chkTetePoteau, LockML)
		chkTetePoteau.CheckState = System.Math.Abs(CInt(don5.Poteau_Coupe))
		
		' Only the controls of the diagonals in use are locked; those of an unused second diagonal
		' stay editable.
		For Index = 1 To don5.nbre_diag
			Dim i As Integer = Index
			
			LockLbl(cmdD_SEC.Item(Index - 1), LockML)
			LockTxt(txtDIAG_ANGLE.Item(Index - 1), LockML)
			LockCmb(cmbD_MAT.Item(Index - 1), LockML, -2)
			Lockchk(chkD_TOURNE.Item(Index - 1), LockML)
		Next 
		
	End Sub
	
	''' <summary>
	''' Saves the layout and current tab, clears the graph highlight, and resets iniSS so the next
	''' opening restores the tab again.
	''' </summary>
	Private Sub BL05_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, nprg)
		
		SSTab_SaveDer(Me, SSTab1, False)
		
		BL_GRAPH.allum_nudiag = 0
		iniSS = False
		
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CHMatt(e_JType.Tube, "fen_noe_tube")
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	
	Private Sub imgATTACHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAttache.Click
		xcmd("ATTACHE")
	End Sub
	
	Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
		' MouseButtons.Left is &H100000 and Right is &H200000, so the division gives 1 or 2. The
		' value is stored for the Click handler that follows, which picks the step from it.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgDSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Moins.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgDSEC_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Plus.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgEFFORTS_DIAG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS_DIAG.Click
		Dim Index As Short = imgEFFORTS_DIAG.GetIndex(eventSender)
		xcmd("EFFORTS_DIAG")
	End Sub
	
	Private Sub imgEFFORTS_MEMB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS_MEMB.Click
		xcmd("EFFORTS_MEMB")
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		xcmd(cmd_icoPROPNOTE)
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
		xcmd(cmd_icoPROPDISP)
	End Sub
	
	Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		xcmd(cmd_icoPROPSAVE)
	End Sub
	
	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
		xcmd("TRACER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	''' <summary>
	''' sign is the step passed to Offset_Section_mm; xcmd uses ±1 for the previous or next section
	''' and ±999 for the first or last. The label and the visibility of the dependent controls are
	''' then refreshed.
	''' </summary>
	Private Sub OffSet_SecDiag(ByRef nudiag As Short, ByRef sign As Short)
		
		diag_sec(nudiag) = Offset_Section_mm(diag_sec(nudiag), sign, False)
		
		cmdD_SEC.Item(nudiag - 1).Text = LibelléSection(cvSECTION_mm2m(diag_sec(nudiag)), True, 1, 1000, False, -1)
		
		OnChgDSec(nudiag)
		
	End Sub
	
	''' <summary>
	''' Steps the main section the same way as OffSet_SecDiag steps a diagonal, then refreshes the
	''' label and the dependent controls.
	''' </summary>
	Public Sub chgPsec(ByRef d As Short)
		
		prim_sec = Offset_Section_mm(prim_sec, d, False)
		cmdP_SEC.Text = LibelléSection(cvSECTION_mm2m(prim_sec), True, 1, 1000, False, -1)
		OnChgPSec()
		
	End Sub
	
	''' <summary>
	''' Central dispatcher: every user action arrives here as a command string, and values are read
	''' back into don5 before any command that needs up-to-date data.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		Dim Index As Short
		
		Dim t_typatt As e5_typatt
		
		Select Case c
			Case "TAB_ATT"
				BL_Tab_Att.ShowDialog()
				
			Case "TRACER"
				BL_GRAPH.MLgraph(e_Periph_graph.impr, "")
				
			Case "D1SEC_PREM"
				OffSet_SecDiag(1, -999)
			Case "D2SEC_PREM"
				OffSet_SecDiag(2, -999)
			Case "D1SEC_PREC"
				OffSet_SecDiag(1, -1)
			Case "D2SEC_PREC"
				OffSet_SecDiag(2, -1)
			Case "D1SEC_SUIV"
				OffSet_SecDiag(1, 1)
			Case "D2SEC_SUIV"
				OffSet_SecDiag(2, 1)
			Case "D1SEC_DERN"
				OffSet_SecDiag(1, 999)
			Case "D2SEC_DERN"
				OffSet_SecDiag(2, 999)
				
			Case "PSEC_PREM"
				chgPsec(-999)
			Case "PSEC_PREC"
				chgPsec(-1)
			Case "PSEC_SUIV"
				chgPsec(1)
			Case "PSEC_DERN"
				chgPsec(999)
				
			Case "ATTACHE"
				' Reads values and computes, redraws and opens the attachment dialog. If the
				' dialog returns retourUTI, the data is saved and the form closes with retourUTI =
				' 3.
				If LireValeurs() Then
					BL05_calcul(Nothing)
					Call BL_GRAPH.redess()
					BL5_att.ShowDialog()
					If ML_retour = retourUTI Then
						BL05_SaveUTI()
						retourUTI = 3
						Close()
					End If
				End If
			Case "UTI"
				If LireValeurs() Then
					BL05_SaveUTI()
					retourUTI = 3
					Close()
				End If
			Case "EFFORTS_DIAG"
				' Tells BL_CHA2 how many diagonals to show forces for; 0 selects the member
				' instead.
				ML_val(1) = cmbNbreDiag.SelectedIndex + 1
				
				BL_CHA2.ShowDialog()
			Case "EFFORTS_MEMB"
				ML_val(1) = 0
				BL_CHA2.ShowDialog()
				
			' String range case; VB.Right takes the final digit as the diagonal number.
			Case "DIAG_SEC_1" To "DIAG_SEC_" & CStr(2)
				Index = CShort(VB.Right(c, 1))
				
				ML_str(1) = titre_prog & " Diagonale " & (Index)
				Call ini_val10_gosub()
				' ML_str, ML_val, uLong_Renamed and section_tmp are globals set for the SECTION
				' dialog. On ML_retour = -1 the result is converted back to mm and stored.
				uLong_Renamed = 1 / 1000
				section_tmp = diag_sec(Index)
				SECTION.ShowDialog()
				
				If ML_retour = -1 Then
					diag_sec(Index) = cvSECTION_m2mm(section_tmp)
					cmdD_SEC.Item(Index - 1).Text = LibelléSection(section_tmp, True, 1, 1000, False, -1)
					OnChgDSec(Index)
				End If
				
			Case "PRIM_SEC"
				
				ML_str(1) = titre_prog & " Membrure"
				' The column-plate type overrides ML_val 11, 13 and 14 after ini_val10_gosub, so
				' this must follow that call; otherwise 13 and 14 would be reset to -1.
				t_typatt = cmbTypAtt.SelectedIndex
				Call ini_val10_gosub()
				Select Case t_typatt
					Case e5_typatt.e5_att_plat_poteau
						ML_val(11) = -1
						ML_val(14) = 0
						ML_val(13) = 0
					Case e5_typatt.e5_att_plat_faitage
				End Select
				
				uLong_Renamed = 1 / 1000
				section_tmp = prim_sec
				SECTION.ShowDialog()
				
				If ML_retour = -1 Then
					cmdP_SEC.Text = LibelléSection(section_tmp, True, 1, 1000, False, -1)
					prim_sec = cvSECTION_m2mm(section_tmp)
					OnChgPSec()
				End If
				
			' QUITTER closes without reading the controls, VALIDER reads and then closes, and
			' APPLIQUER reads and redraws while the form stays open.
			Case "QUITTER"
				retourUTI = 0
				Close()
			Case "APPLIQUER"
				If LireValeurs() Then
					BL_GRAPH.redess()
				End If
			Case "VALIDER"
				retourUTI = 0
				If LireValeurs() Then
					Close()
				End If
			Case Else
				' Display and note commands are recognised by prefix and passed on only after the
				' values are read, so they work on the current data.
				If wStrLeft(c, "AFFICHER_") Then
					If LireValeurs() Then
						BL_module_interface.xcmd_PROPDISP(c, e_JType.Tube)
					End If
				ElseIf wStrLeft(c, "EDITER_") Then 
					If LireValeurs() Then
						BL_module_interface.xcmd_NOTE(c, e_JType.Tube)
					End If
				End If
		End Select
		
	End Sub
	
	''' <summary>
	''' Resets the dialog parameters ML_val 1 to 5 and 10 to 19 to their defaults, then sets 13 and
	''' 14 to -1.
	''' </summary>
	Private Sub ini_val10_gosub()
		Dim i As Short
		
		ML_val(1) = 998
		ML_val(2) = 999
		ML_val(3) = 0
		ML_val(4) = 0
		ML_val(5) = 0
		
		For i = 0 To 9
			ML_val(10 + i) = 0
		Next 
		ML_val(14) = -1
		ML_val(13) = -1
	End Sub
	
	''' <summary>
	''' Copies every control into don5 and the global titles, then runs BL05_calcul, so each caller
	''' works on computed data.
	''' </summary>
	Private Function LireValeurs() As Boolean
		
		Dim t_nudiag As Short
		Dim diag_angle(2) As Single
		
		Etude = txtTitre_Etude.Text
		TitreStructure = txtTitre_Structure.Text
		TitreAttache = txtTitre_Attache.Text
		recup_opt_calcul()
		
		Dim t_typatt As e5_typatt = cmbTypAtt.SelectedIndex
		
		' A change of attachment type reinitialises the attachment through BL5_Init before the
		' fields below are copied, so the member and diagonal values entered here still override
		' the reset.
		If don5.TypAtt <> t_typatt Then
			MsgBox("Attention, le changement de type d'attaches de tubes réinitialise les données de l'attaches (platines, raidisseurs, boulons)")
			Select Case t_typatt
				Case e5_typatt.e5_att_plat_poteau
					BL5_Init(1, e5_typatt.e5_att_plat_poteau, True, False)
				Case e5_typatt.e5_att_plat_faitage
					BL5_Init(4, e5_typatt.e5_att_plat_faitage, False, False)
			End Select
		End If
		
		' Angles are stored in don5 in degrees; the text is read through Get_ROT and converted
		' with R2D, which mirrors D2R and valROT used on load.
		Dim prim_angle As Single = R2D(Get_ROT(txtPRIM_ANGLE.Text))
		Dim nbre_diag As Short = cmbNbreDiag.SelectedIndex + 1
		
		don5.prim_numat = CMB_ItemData(cmbP_MAT)
		don5.mode_angle_diag = cmbMODE_ANGLE_DIAG.SelectedIndex
		
		' diag_angle is indexed by diagonal number, so its slots 1 and 2 line up with diag_sec.
		For t_nudiag = 1 To nbre_diag
			diag_angle(t_nudiag) = R2D(Get_ROT(txtDIAG_ANGLE.Item(t_nudiag - 1).Text))
		Next 
		
		don5.prim_angle = prim_angle
		don5.nbre_diag = nbre_diag
		
		don5.prim_section = prim_sec
		don5.prim_tourne = (chkP_tourne.CheckState = System.Windows.Forms.CheckState.Checked)
		don5.prim_angle = prim_angle
		don5.TypAtt = cmbTypAtt.SelectedIndex
		
		don5.Poteau_Coupe = (chkTetePoteau.CheckState = System.Windows.Forms.CheckState.Checked)
		
		Dim Index As Short
		' Only the diagonals in use are written; a second diagonal left out of the count keeps its
		' previous values in don5.
		For Index = 1 To nbre_diag
			Dim i As Integer = Index
			don5.diag(i).numat = CMB_ItemData(cmbD_MAT.Item(Index - 1))
			don5.diag(i).tourne = (chkD_TOURNE.Item(Index - 1).CheckState = System.Windows.Forms.CheckState.Checked)
			don5.diag(i).section = diag_sec(Index)
			don5.diag(i).angle = diag_angle(Index)
		Next 
		
		LireValeurs = True
		BL05_calcul(Nothing)
	End Function
	
	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		Static SSTab1_PreviousTab As Short = SSTab1.SelectedIndex
		
		Dim new_one As Short
		
		' The tab index minus one selects the highlighted diagonal. Tabs 0 and 1 give 0, tab 3
		' gives 2, and anything outside 0 to 3 falls back to 0.
		new_one = SSTab1.SelectedIndex - 1
		
		If new_one < 0 Or new_one > 3 Then
			new_one = 0
		End If
		
		' Redraws only when the highlight actually changes.
		If BL_GRAPH.allum_nudiag <> new_one Then
			BL_GRAPH.allum_nudiag = new_one
			Call BL_GRAPH.redess()
		End If
		
		SSTab1_PreviousTab = SSTab1.SelectedIndex
	End Sub
	
	Private Sub txtPRIM_ANGLE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRIM_ANGLE.Leave
		hisTXT(txtPRIM_ANGLE)
	End Sub
	
	Sub OnTypAtt_click()
		
		'rend visible ou invisible des objets selon le type d'attache
		'dans un premier temps on suppose des attaches completes
		
		Dim p_pas_primsect As Boolean
		' True keeps the main member section, material and their labels visible; only the ridge
		' type clears it.
		Dim p_sec_invisible As Boolean
		' Cleared by both listed types, which hides the member force icon.
		Dim p_inv_d1_allum As Boolean
		' Kept in the declarations but not read below.
		Dim i As Short
		' Offset subtracted from the count labels; with i0 = 1 the list reads "0", "1" instead of
		' "1", "2", while LireValeurs still uses SelectedIndex + 1.
		Dim i0 As Short
		Dim i_pos As Short
		
		p_pas_primsect = True
		p_sec_invisible = True
		i0 = 0
		p_inv_d1_allum = False
		
		Select Case cmbTypAtt.SelectedIndex
			Case e5_typatt.e5_att_plat_poteau
				chkTetePoteau.Visible = True
				imgAttache.Visible = True
				p_sec_invisible = False
				
				'selectionne 1ere attache
				i0 = 1
				
			Case e5_typatt.e5_att_plat_faitage
				chkTetePoteau.Visible = False
				imgAttache.Visible = True
				p_pas_primsect = False
				p_sec_invisible = False
				'selectionne 1ere attache
				i0 = 1
		End Select
		
		' section principale
		
		imgEFFORTS_MEMB.Visible = p_sec_invisible
		
		lblPRIM_SECTION.Visible = p_pas_primsect
		cmdP_SEC.Visible = p_pas_primsect
		cmbP_MAT.Visible = p_pas_primsect
		lblP_Mat.Visible = p_pas_primsect
		
		OnChgPSec()
		
		'Sections diagonales
		'compte le nombre d'attaches
		
		With cmbNbreDiag
			' The current position is kept and restored after the items are rebuilt; restoring it
			' raises cmbNbreDiag_SelectedIndexChanged, which updates tab page 3.
			i_pos = .SelectedIndex
			.Items.Clear()
			For i = 1 To 2
				cmbNbreDiag.Items.Add((CStr(i - i0)))
			Next 
			.SelectedIndex = i_pos
		End With
		
	End Sub
	
	Private Sub imgpSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
		Dim cmd As String
		cmd = ""
		
		' DerButtonMouse comes from the MouseDown handler that fired just before. Right jumps to
		' the first section and left steps back one; any other button yields "PSEC_", which
		' matches no case in xcmd.
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd = "PREM"
			Case e_MouseButton.LEFT
				cmd = "PREC"
		End Select
		
		xcmd("PSEC_" & cmd)
	End Sub
	
	Private Sub imgpSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
		Dim cmd As String
		cmd = ""
		
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd = "DERN"
			Case e_MouseButton.LEFT
				cmd = "SUIV"
		End Select
		
		xcmd("PSEC_" & cmd)
	End Sub
	
	Private Sub imgDSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Moins.Click
		Dim Index As Short = imgDSEC_Moins.GetIndex(eventSender)
		Dim cmd As String
		cmd = ""
		
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd = "PREM"
			Case e_MouseButton.LEFT
				cmd = "PREC"
		End Select
		
		' The zero-based control index becomes diagonal 1 or 2, for example D2SEC_PREC for the
		' second minus arrow.
		xcmd("D" & (Index + 1) & "SEC_" & cmd)
		
	End Sub
	
	Private Sub imgDSEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Plus.Click
		Dim Index As Short = imgDSEC_Plus.GetIndex(eventSender)
		Dim cmd As String
		cmd = ""
		
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd = "DERN"
			Case e_MouseButton.LEFT
				cmd = "SUIV"
		End Select
		
		xcmd("D" & (Index + 1) & "SEC_" & cmd)
	End Sub
	
	Sub OnChgPSec()
		
		Dim p_invisible As Boolean
		Dim t_typatt As e5_typatt
		
		t_typatt = cmbTypAtt.SelectedIndex
		
		p_invisible = t_typatt = e5_typatt.e5_att_plat_faitage
		
		chkP_tourne.Visible = ((prim_sec.pro.typ = e_SectionForm.K) And Not (prim_sec.pro.b = prim_sec.pro.h)) Or (prim_sec.pro.typ = e_SectionForm.I)
		OnChg_Sec_Mat(cmbP_MAT, prim_sec.nuprf)
		
		OnChange_Sec(prim_sec, imgPSEC_Moins, imgPSEC_PLUS, False)
		
		' For the ridge type the main section is not edited here, so the rotation box and step
		' arrows are hidden after OnChange_Sec has set them.
		If p_invisible Then
			chkP_tourne.Visible = False
			imgPSEC_Moins.Visible = False
			imgPSEC_PLUS.Visible = False
		End If
		
	End Sub
	
	Public Sub OnChgDSec(ByRef nudiag As Short)
		
		' Unlike the main member, the diagonal rotation box is shown only for non-square K
		' sections.
		chkD_TOURNE.Item(nudiag - 1).Visible = diag_sec(nudiag).pro.typ = e_SectionForm.K And Not (diag_sec(nudiag).pro.b = diag_sec(nudiag).pro.h)
		OnChg_Sec_Mat(cmbD_MAT.Item(nudiag - 1), diag_sec(nudiag).nuprf)
		
		OnChange_Sec(diag_sec(nudiag), imgDSEC_Moins.Item(nudiag - 1), imgDSEC_Plus.Item(nudiag - 1), False)
		
	End Sub
	
	Public Sub ini_plus_moins(ByRef img_PLUS As System.Windows.Forms.PictureBox, ByRef img_Moins As System.Windows.Forms.PictureBox)
		' When locked, the plus arrow is disabled and the minus arrow hidden; otherwise both get
		' their images and tooltips.
		If LockML Then
			img_PLUS.Enabled = False
			img_Moins.Visible = False
		Else
			With img_PLUS
				.Image = ICO.imgPETIT_PLUS.Image
				ToolTip1.SetToolTip(img_PLUS, msgout(-333, "", "", ""))
			End With
			With img_Moins
				.Image = ICO.imgPETIT_MOINS.Image
				ToolTip1.SetToolTip(img_Moins, msgout(-332, "", "", ""))
			End With
		End If
	End Sub
	
	Sub affi_Opt_Calcul()
		chkBL5_NoVerifElément.CheckState = CShort(System.Math.Abs(BL5_OptCal_NoVerifElément))
	End Sub
	Sub recup_opt_calcul()
		' The option is written to the config under nprg each time values are read, so it persists
		' across openings of the form.
		BL5_OptCal_NoVerifElément = chkBL5_NoVerifElément.CheckState = System.Windows.Forms.CheckState.Checked
		WCfgStr(nprg, "OPT_CALCUL", CStr(BL5_OptCal_NoVerifElément), False)
	End Sub
End Class
