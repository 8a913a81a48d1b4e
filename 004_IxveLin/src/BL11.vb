' Edits a type-11 joint made of a primary member and one or two diagonals. Each member has a
' section, a material, an angle and a rotated flag, and the joint also has an eccentricity and a
' calculation rule. On load, affi_val copies Att11 into the controls and into the working sections
' psec and Ssec. Every edit goes to VerifAuto. When auto verification is on and the form is not
' loading, VerifAuto runs LireValeurs to write the controls back into Att11, then runs BL11_calcul
' and redess. Icon clicks and keys become command strings that xcmd dispatches, and LockML makes
' the member controls read-only.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL11
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' OptAffAtt is indexed by this value, so the auto-verify option and the icon setup are kept
	''' per joint type; nprg is the key under which the layout and options are saved to the
	''' configuration.
	''' </summary>
	Const attTYP As Short = 11
	Const nprg As String = "ML_ATT11" 'nom du programme
	
	''' <summary>
	''' psec holds the working copy of the primary section, and Ssec(1) and Ssec(2) hold the
	''' diagonal sections (slot 0 is never used); Att11 only receives them when LireValeurs runs.
	''' </summary>
	Dim psec As METAL.t_section
	Dim Ssec(2) As METAL.t_section
	
	''' <summary>
	''' Set once at load from BL_Lock_ValPTQ and a non-empty assUTI; while True, the section buttons
	''' do nothing and the member controls are locked.
	''' </summary>
	Dim LockML As Boolean
	''' <summary>
	''' Makes the saved tab be restored only on the first activation; it is reset on close so the
	''' next opening restores the tab again.
	''' </summary>
	Dim iniSS As Boolean
	''' <summary>
	''' True while InitializeComponent runs, so that change events raised by the designer do not
	''' start a verification.
	''' </summary>
	Dim IsInitializing As Boolean
	'=========================================================
	Private Sub chkNoVerif_SecBAR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoVerif_SecBAR.CheckStateChanged
		' Every change handler follows this pattern: it returns while the designer builds the
		' form, then defers to VerifAuto, which does nothing unless auto verification is on.
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub chkD_TOURNE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkD_TOURNE.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chkD_TOURNE.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	Private Sub chk_AngleJusqà20deg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AngleJusqà20deg.CheckStateChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub chkP_tourne_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkP_tourne.CheckStateChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmbD_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbD_MAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbD_MAT.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	Private Sub cmbnbdiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbDiag.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim visib As Boolean
        ' The combo holds "1" and "2", so index 0 gives one diagonal and index 1 gives two;
        ' control index 1 belongs to the second diagonal and the eccentricity is shown only when
        ' there are two.
        Dim Nbdiag As Short = cmbNbDiag.SelectedIndex + 1
        visib = (Nbdiag > 1)
        lblBarS(1).Visible = visib
        cmdD_SEC(1).Visible = visib
        chkD_TOURNE(1).Visible = visib
        imgDSEC_Moins(1).Visible = visib
        imgDSEC_Plus(1).Visible = visib
        txtDIAG_ANGLE(1).Visible = visib
        cmbD_MAT(1).Visible = visib
        Dim j As Short
        ' OnChgDSec calls VerifAuto itself, so with auto verification on, choosing two diagonals
        ' recalculates once per diagonal and once more below.
        For j = 1 To Nbdiag
            OnChgDSec(j)
        Next j
        lblEXC.Visible = visib
        txtEXC.Visible = visib
        VerifAuto()
	End Sub
	
	Private Sub cmbP_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbP_MAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmbRegle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRegle.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmdD_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdD_SEC.Click
		Dim Index As Short = cmdD_SEC.GetIndex(eventSender)
		If LockML Then Exit Sub
		' Control arrays are 0-based but commands use the diagonal number, so button 0 sends
		' "SSEC_1".
		xcmd("SSEC_" & CStr(Index + 1))
	End Sub
	
	Private Sub cmdP_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdP_SEC.Click
		If LockML Then Exit Sub
		xcmd("PSEC")
	End Sub
	
	Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
		xcmd("TAB_ATT")
	End Sub
	
	Private Sub BL11_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Not iniSS Then
			SSTab_LastTab(Me, SSTab1, False, -1)
			iniSS = True
		End If
	End Sub
	
	Private Sub BL11_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Escape goes through the same "QUITTER" command as the quit icon.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
			Case System.Windows.Forms.Keys.F4
				xcmd("ATTACHE")
		End Select
		
	End Sub
	
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		' The OFF icon is the one shown while auto verification is on, so clicking it switches
		' verification off.
		OptAffAtt(attTYP).AutoVerif = False
		chkAutoVerif_Click()
	End Sub
	
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		OptAffAtt(attTYP).AutoVerif = True
		chkAutoVerif_Click()
	End Sub
	Private Sub chkAutoVerif_Click()
		Dim num As Short
		num = attTYP
		' Switching on recalculates at once unless the form is still loading. The validate and
		' apply icons appear only when verification is off, because changes then need an explicit
		' apply. The choice is saved as a Short, so True is stored as -1.
		If OptAffAtt(num).AutoVerif And iniLoadForm = 0 Then VerifAuto()
		imgVALIDER.Visible = Not (OptAffAtt(num).AutoVerif)
		imgAPPLIQUER.Visible = Not (OptAffAtt(num).AutoVerif)
		imgAUTOCALCUL_ON.Visible = Not (OptAffAtt(num).AutoVerif)
		imgAUTOCALCUL_OFF.Visible = OptAffAtt(num).AutoVerif
		wcfgInt(nprg, "AutoVerif", CShort(OptAffAtt(num).AutoVerif))
	End Sub
	
	Private Sub BL11_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim j As Short
		SetupFormRead(Me, nprg)
		' Members are locked only when both BL_Lock_ValPTQ is set and assUTI is non-empty.
		LockML = BL_Lock_ValPTQ And (assUTI <> "")
		
		With ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
			barOutilsAjout_AutoVerif(Me)
			barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
			barOutilsAjout(imgEFF_P, .imgEFFORTS, True, "efforts dans principales")
			barOutilsAjout(imgEFF_S, .imgEFFORTS, False, "efforts dans secondaires")
			barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
			barOutilsAjout(imgTRACER, .imgTRACER, False, "")
			barOutilsAjout(imgDISP, .imgoption_aff, True, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
			ini_plus_moins(imgPSEC_PLUS, imgPSEC_Moins)
			For j = 1 To 2
				ini_plus_moins(imgDSEC_Plus(j - 1), imgDSEC_Moins(j - 1))
			Next j
		End With
		
		ini_icoPROP(Me, attTYP, False, False)
		
		' While iniLoadForm is True, VerifAuto returns at once, so filling the combos and controls
		' below does not start any calculation; the flag is cleared before the first real
		' verification in chkAutoVerif_Click.
		iniLoadForm = True
		With cmbRegle
			' The selected index of this combo is stored as Att11.Regle, so the order of these two
			' items fixes the meaning of 0 and 1.
			.Items.Add("Normes NF P 22-25X originales")
			.Items.Add("Normes NF P 22-25X corrigées par CIDECT")
		End With
		
		For j = 1 To 2
			' The item index equals the number of diagonals minus one, which LockMLvalues relies
			' on when it passes nbdiag - 1.
			cmbNbDiag.Items.Add(CStr(j))
		Next j
		
		LockMLvalues()
		affi_val()
		iniLoadForm = False
		chkAutoVerif_Click()
		
	End Sub
	
	''' <summary>
	''' Copies Att11 into the controls and into the working sections. LockMLvalues has already set
	''' the diagonal count, the primary angle and the primary material before this runs.
	''' </summary>
	Sub affi_val()
		cmbRegle.SelectedIndex = Att11.Regle
		chk_AngleJusqà20deg.CheckState = System.Math.Abs(CInt(Att11.AngleJusqà20deg))
		' PRIMAIRE
		psec = Att11.sec_ini
		cmdP_SEC.Text = LibelléSection(psec, True, 1, 1000, False, -1)
		chkP_tourne.CheckState = System.Math.Abs(CInt(Att11.P_tourne))
		chkNoVerif_SecBAR.CheckState = System.Math.Abs(CInt(Att11.SBAR_NoVerif))
		' DIAGONALES
		If Att11.nbdiag > 2 Then Att11.nbdiag = 2
		Dim j, ii As Short
		For j = 1 To Att11.nbdiag
			Ssec(j) = Att11.diag(j).sec_ini
			ii = j - 1
			aff_nudiag_j_gosub(j, ii)
		Next j
		' With one diagonal, Ssec(2) is seeded from diagonal 1 (loop j = 2 To 2), so switching to
		' two diagonals starts from the same section instead of an empty one.
		If Att11.nbdiag > 0 Then
			For j = Att11.nbdiag + 1 To 2
				Ssec(j) = Att11.diag(Att11.nbdiag).sec_ini
			Next j
		End If
		' With the default step of +1, this loop runs only when nbdiag is 1 or less. For nbdiag =
		' 1 it fills control set 1 from diagonal 1, so the hidden second set shows the same
		' material, angle and flag.
		For ii = Att11.nbdiag To 1
			aff_nudiag_j_gosub(1, ii)
		Next ii
		txtEXC.Text = valDIM(Att11.exc_ini, False, False)
		' Runs last so that the primary controls reflect psec; its VerifAuto call does nothing
		' because iniLoadForm is still set.
		OnChgPSec()
	End Sub
	
	''' <summary>
	''' nudiag is the 1-based data index into Att11.diag and Ssec, and j is the 0-based control
	''' index. They normally differ by one, but the second loop in affi_val passes 1 and 1. Angles
	''' are stored in degrees and converted to radians for valROT.
	''' </summary>
	Private Sub aff_nudiag_j_gosub(ByRef nudiag As Short, ByRef j As Short)
		Dim jj As Short
		jj = nudiag
		
		BL_CmbMat_Init(cmbD_MAT.Item(j), Att11.diag(jj).numAT, "")
		chkD_TOURNE.Item(j).CheckState = System.Math.Abs(CInt(Att11.diag(jj).tourne))
		txtDIAG_ANGLE.Item(j).Text = valROT(D2R(Att11.diag(jj).angle))
		cmdD_SEC(j).Text = LibelléSection(Ssec(nudiag), True, 1, 1000, False, -1)
		' Refreshes control set nudiag - 1, which is not j when the two indexes are passed
		' unequal.
		OnChgDSec(nudiag)
	End Sub
	
	Sub LockMLvalues()
		' Selects index nbdiag - 1, for example "2" for two diagonals, and locks the combo when
		' LockML is set.
		LockCmb(cmbNbDiag, LockML, Att11.nbdiag - 1)
		LockTxt(txtPRIM_ANGLE, LockML)
		txtPRIM_ANGLE.Text = valROT(D2R(Att11.prim_angle))
		LockCmb(cmbP_MAT, LockML, -2)
		BL_CmbMat_Init(cmbP_MAT, Att11.P_numat, "")
		Lockchk(chkP_tourne, LockML)
		LockLbl(cmdP_SEC, LockML)
		Dim j, ii As Short
		' Both sets of diagonal controls are locked whether or not the second one is visible.
		For j = 1 To 2
			ii = j - 1
			LockLbl(cmdD_SEC(ii), LockML)
			LockTxt(txtDIAG_ANGLE.Item(ii), LockML)
			LockCmb(cmbD_MAT.Item(ii), LockML, -2)
			Lockchk(chkD_TOURNE.Item(ii), LockML)
		Next j
	End Sub
	
	Private Sub BL11_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Saves the layout and current tab, then resets allum_nudiag to 0 and iniSS so the next
		' opening starts from the first diagonal view and restores the tab.
		SetupFormSave(Me, nprg)
		SSTab_SaveDer(Me, SSTab1, False)
		allum_nudiag = 0
		iniSS = False
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CHMatt(e_JType.TubeSoudure, "PROP")
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	
	Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the stored value is 1 or 2. The
        ' plus and minus Click handlers read it to choose between first/last and previous/next.
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgDSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgDSEC_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Plus.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgEFF_S_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFF_S.Click
		xcmd("EFF_S")
	End Sub
	Private Sub imgEFF_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFF_P.Click
		' Opens the load dialog for the primary member, with ML_val(1) = 0; "EFF_S" passes the
		' diagonal count instead.
		xcmd("EFF_P")
	End Sub
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		xcmd(cmd_icoPROPNOTE())
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
		xcmd(cmd_icoPROPDISP())
	End Sub
	
	Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
		xcmd("TRACER")
	End Sub
	
	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		xcmd(cmd_icoPROPSAVE())
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	''' <summary>
	''' sign is -999, -1, 1 or 999 from xcmd and asks Offset_Section for the first, previous, next
	''' or last section; the result replaces Ssec(nudiag) and is shown on button nudiag - 1.
	''' </summary>
	Private Sub OffSet_SecDiag(ByRef nudiag As Short, ByRef sign As Short)
		
		'recherche de la prochaine section
		Ssec(nudiag) = Offset_Section(Ssec(nudiag), sign, False)
		cmdD_SEC(nudiag - 1).Text = LibelléSection(Ssec(nudiag), True, 1, 1000, False, -1)
		OnChgDSec(nudiag)
		
	End Sub
	''' <summary>
	''' Same stepping as OffSet_SecDiag, but for psec; OnChgPSec then updates the rotate box, the
	''' material list and the plus/minus icons.
	''' </summary>
	Sub chgPsec(ByRef d As Short)
		'recherche de la prochaine section
		psec = Offset_Section(psec, d, False)
		cmdP_SEC.Text = LibelléSection(psec, True, 1, 1000, False, -1)
		OnChgPSec()
	End Sub
	''' <summary>
	''' Central command dispatcher for icon clicks, keys and the menu helpers (cmd_icoPROPNOTE,
	''' cmd_icoPROPDISP, cmd_icoPROPSAVE); strings that no case matches fall to the prefix tests at
	''' the end and otherwise do nothing.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		Dim cod As Short
		Dim j As Short
		
		Select Case c
			Case "TAB_ATT"
				BL_Tab_Att.ShowDialog()
			Case "TRACER"
				MLgraph(e_Periph_graph.impr, "")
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
				
			Case "EFF_P"
				' ML_val(1) tells BL_CHA2 which member is edited; after the dialog closes, the
				' result is recalculated and redrawn only when auto verification is on.
				ML_val(1) = 0
				BL_CHA2.ShowDialog()
				If OptAffAtt(attTYP).AutoVerif Then
					BL11_calcul()
					redess()
				End If
			Case "EFF_S"
				ML_val(1) = cmbNbDiag.SelectedIndex + 1
				BL_CHA2.ShowDialog()
				If OptAffAtt(attTYP).AutoVerif Then
					BL11_calcul()
					redess()
				End If
				
			' This is a string range, so it matches "SSEC_1" and "SSEC_2"; the last character
			' gives the diagonal number 1 or 2, and its button is j - 1.
			Case "SSEC_1" To "SSEC_" & CStr(2)
				j = CShort(VB.Right(c, 1))
				ML_str(1) = titre_prog & " Diagonale " & j
				' Fills ML_val for the section dialog; formI_enable is False for diagonals and
				' True for the primary member.
				Ini_val11_gosub(cod, False)
				
				uLong_Renamed = 0.001
				section_tmp = Ssec(j)
				SECTION.ShowDialog()
				' The section is copied back only when the dialog returns ML_retour = -1; any
				' other result leaves the working section unchanged.
				If ML_retour = -1 Then
					Ssec(j) = section_tmp
					cmdD_SEC(j - 1).Text = LibelléSection(section_tmp, True, 1, 1000, False, -1)
					OnChgDSec(j)
				End If
			Case "PSEC"
				ML_str(1) = titre_prog & " Membrure"
				Ini_val11_gosub(cod, True)
				
				section_tmp = psec
				SECTION.ShowDialog()
				If ML_retour = -1 Then
					psec = section_tmp
					cmdP_SEC.Text = LibelléSection(psec, True, 1, 1000, False, -1)
					OnChgPSec()
				End If
				
			Case "QUITTER"
				retourUTI = 0
				Close()
			Case "APPLIQUER"
				' Apply keeps the form open, while "VALIDER" closes it only if LireValeurs
				' succeeds.
				If LireValeurs() Then
					redess()
				End If
			Case "VALIDER"
				retourUTI = 0
				If LireValeurs() Then
					Close()
				End If
				
			Case Else
				'Enregistrement
				If StrLeft(c, "ENREG", False) Then
					If LireValeurs() Then
						Select Case c
							Case "ENREG"
								AutoSaveBLF()
							Case "ENREG_SOUS"
								BL_SaveATTas("", False)
							Case "ENREG_QUITTER"
								AutoSaveBLF()
								Close()
							Case "ENREG_FIN"
								AutoSaveBLF()
								End
							Case "ENREG_UTI"
								BL_SaveUTI()
								retourUTI = 3
								Close()
							Case "ENREG_UTI_QUITTER"
								BL_SaveUTI()
								End
							Case "ENREG_STD_BLF" 'Enregistrement page courante
								BL_SaveATTas(dSTANDARD, False)
							Case "ENREG_STD_BLS" 'Enregistrement dans liste des favoris
								BL_SaveATTas(dSTANDARD, True)
							Case "ENREG_XST"
								ATT_SaveXST()
							Case "ENREG_SENDTO"
								PRG_SendAnEmail()
						End Select
					End If
					'Edition
				ElseIf wStrLeft(c, "EDITER_") Then
					If LireValeurs() Then
						xcmd_NOTE(c, e_JType.TubeSoudure)
					End If
				ElseIf StrLeft(c, "QUITTER", False) Then
					ML_retour = 0
					Select Case c
						Case "QUITTER"
							Close()
						Case "QUITTER_FIN"
							End
						Case "QUITTER_UTI"
							retourUTI = 3
							Close()
					End Select
				ElseIf wStrLeft(c, "AFFICHER_") Then
					If LireValeurs() Then
						xcmd_PROPDISP(c, e_JType.TubeSoudure)
					End If
				End If
		End Select
		
	End Sub
	
	''' <summary>
	''' cod is ByRef and used as the loop counter, so the caller's variable ends at 10. The
	''' overrides of ML_val(11), (13) and (14) must come after the zeroing loop, or it would wipe
	''' them.
	''' </summary>
	Private Sub Ini_val11_gosub(ByRef cod As Short, ByVal formI_enable As Boolean)
		
		ML_val(1) = 998
		ML_val(2) = 999
		ML_val(3) = 0
		ML_val(4) = 0
		ML_val(5) = 0
		For cod = 0 To 9
			ML_val(10 + cod) = 0
		Next cod
		
		ML_val(14) = -1 'pas de section pour cette Dimension
		ML_val(13) = -1 'pas de tourne
		ML_val(11) = formI_enable
		
	End Sub
	
	''' <summary>
	''' Writes the controls back into Att11 and the title globals, always returns True, and runs
	''' BL11_calcul before returning. Angles are read as rotations and stored in degrees through
	''' R2D.
	''' </summary>
	Private Function LireValeurs() As Boolean
		
		Dim j, nbdiag As Short
		Dim diaangle(2) As Single
		Dim ag As Single
		
		' angle de la principale
		ag = R2D(Get_ROT(txtPRIM_ANGLE.Text))
		
		nbdiag = cmbNbDiag.SelectedIndex + 1
		
		Etude = txtTitre_Etude.Text
		TitreStructure = txtTitre_Structure.Text
		TitreAttache = txtTitre_Attache.Text
		Recup_RepPage(Me)
		
		Att11.Regle = cmbRegle.SelectedIndex
		' CheckState 1 is Checked, so an indeterminate box counts as unchecked.
		Att11.SBAR_NoVerif = (chkNoVerif_SecBAR.CheckState = 1)
		Att11.AngleJusqà20deg = chk_AngleJusqà20deg.CheckState = 1
		' The three options are saved as one space-separated string, for example "1 True False".
		wCfgStr(nprg, "OPT_CALCUL", CStr(Att11.Regle) & " " & CStr(Att11.SBAR_NoVerif) & " " & CStr(Att11.AngleJusqà20deg), False)
		
		Att11.P_numat = CMB_ItemData(cmbP_MAT)
		' Only the visible diagonals are read, so with one diagonal the data of diagonal 2 in
		' Att11 keeps its earlier values.
		For j = 1 To nbdiag
			diaangle(j) = R2D(Get_ROT(txtDIAG_ANGLE.Item(j - 1).Text))
		Next j
		
		' PRIMaire
		Att11.prim_angle = ag
		Att11.nbdiag = nbdiag
		Att11.sec_ini = psec
		Att11.P_tourne = chkP_tourne.CheckState = 1
		
		' diagonales
		Att11.prim_angle = ag
		For j = 1 To nbdiag
			Dim jj As Short
			jj = j
			Dim k As Short
			k = j - 1
			
			Att11.diag(jj).numAT = CMB_ItemData(cmbD_MAT.Item(k))
			Att11.diag(jj).tourne = chkD_TOURNE.Item(k).CheckState = 1
			Att11.diag(jj).sec_ini = Ssec(j)
			' A second diagonal whose section form is Q takes diagonal 1's section instead of its
			' own.
			If Att11.diag(jj).sec_ini.pro.Typ = METAL.e_SectionForm.Q And j > 1 Then Att11.diag(jj).sec_ini = Att11.diag(1).sec_ini
			
			Att11.diag(jj).angle = diaangle(j)
		Next j
		
		' The eccentricity is read even when its box is hidden for a single diagonal.
		Att11.exc_ini = Get_DIM(txtEXC.Text, False, False)
		LireValeurs = True
		BL11_calcul()
		
	End Function
	
	' OPTION ED
	Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
		OuvreOnglet = 2
		Cfg_Ed.ShowDialog()
		Ini_lblOptEd(Me, True)
	End Sub
	
	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		
		Static iniTAB As Short = SSTab1.SelectedIndex
		
		' The tab index minus one gives the highlighted diagonal, clamped to 0..3, so tabs 0 and 1
		' both give 0; the drawing is redone only when the value changes.
		Dim allum As Short = SSTab1.SelectedIndex - 1
		
		If allum < 0 Or allum > 3 Then allum = 0
		
		If allum_nudiag <> allum Then
			allum_nudiag = allum
			redess()
		End If
		iniTAB = SSTab1.SelectedIndex
	End Sub
	
	
	Private Sub txtDIAG_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDIAG_ANGLE.TextChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = txtDIAG_ANGLE.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	Private Sub txtEXC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEXC.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub txtPRIM_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRIM_ANGLE.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub imgpSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
		Dim s As String
		s = ""
		' Only the right and left buttons build a known command; any other button sends "PSEC_",
		' which matches nothing in xcmd.
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				s = "PREM"
			Case e_MouseButton.LEFT
				s = "PREC"
		End Select
		xcmd("PSEC_" & s)
	End Sub
	Private Sub imgpSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
		Dim s As String
		s = ""
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				s = "DERN"
			Case e_MouseButton.LEFT
				s = "SUIV"
		End Select
		xcmd("PSEC_" & s)
	End Sub
	
	Private Sub imgDSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Moins.Click
		Dim Index As Short = imgDSEC_Moins.GetIndex(eventSender)
		Dim s As String
		s = ""
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				s = "PREM"
			Case e_MouseButton.LEFT
				s = "PREC"
		End Select
		' For example, a left click on minus icon 1 sends "D2SEC_PREC", which runs
		' OffSet_SecDiag(2, -1).
		xcmd("D" & CStr(Index + 1) & "SEC_" & s)
	End Sub
	Private Sub imgDSEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Plus.Click
		Dim Index As Short = imgDSEC_Plus.GetIndex(eventSender)
		Dim s As String
		s = ""
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				s = "DERN"
			Case e_MouseButton.LEFT
				s = "SUIV"
		End Select
		xcmd("D" & CStr(Index + 1) & "SEC_" & s)
	End Sub
	
	Sub OnChgPSec()
		chkP_tourne.Visible = (psec.pro.Typ = METAL.e_SectionForm.K And psec.pro.B <> psec.pro.H) Or psec.pro.Typ = METAL.e_SectionForm.I
		OnChg_Sec_Mat(cmbP_MAT, psec.nuprf)
		OnChange_Sec(psec, imgPSEC_Moins, imgPSEC_PLUS, False)
		VerifAuto()
	End Sub
	
	Sub OnChgDSec(ByRef nudiag As Short)
		Dim jj As Short
		jj = nudiag
		
		chkD_TOURNE.Item(nudiag - 1).Visible = (Ssec(jj).pro.Typ = METAL.e_SectionForm.K And Ssec(jj).pro.B <> Ssec(jj).pro.H)
		OnChg_Sec_Mat(cmbD_MAT.Item(nudiag - 1), Ssec(jj).nuprf)
		OnChange_Sec(Ssec(nudiag), imgDSEC_Moins(nudiag - 1), imgDSEC_Plus(nudiag - 1), False)
		VerifAuto()
	End Sub
	
	
	Sub ini_plus_moins(ByRef img_PLUS As System.Windows.Forms.PictureBox, ByRef img_Moins As System.Windows.Forms.PictureBox)
		
		' When locked, the plus icon is disabled, the minus icon is hidden and no image or tooltip
		' is set.
		If LockML Then
			img_PLUS.Enabled = False
			img_Moins.Visible = False
			Exit Sub
		End If
		
		With img_PLUS
			.Image = ICO.imgPETIT_PLUS.Image
			' The tooltip texts come from msgout message numbers -333 and -332.
			ToolTip1.SetToolTip(img_PLUS, msgout(-333, "", "", ""))
		End With
		
		With img_Moins
			.Image = ICO.imgPETIT_MOINS.Image
			ToolTip1.SetToolTip(img_Moins, msgout(-332, "", "", ""))
		End With
	End Sub
	
	Sub VerifAuto()
		' Does nothing during load or when auto verification is off; otherwise reads the values,
		' recalculates and redraws.
		If iniLoadForm Or Not OptAffAtt(attTYP).AutoVerif Then Exit Sub
		If Not LireValeurs() Then Exit Sub
		BL11_calcul()
		redess()
	End Sub
	
	Private Sub txtRepChapitr2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub txtRepChapitre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub txtTitre_Attache_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Attache.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub txtTitre_Etude_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub txtTitre_Structure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Wraps InitializeComponent so that the change handlers ignore events raised while the
		' designer sets control values.
		IsInitializing = True
		'Cet appel est requis par le Concepteur Windows Form.
		InitializeComponent()
		IsInitializing = False
	End Sub
End Class
