' Partial form class whose event handlers turn user actions into two kinds of calls. Changes to
' combo boxes, check boxes and text re-run VerifAuto unless IsInitializing is set. Buttons and
' images send fixed or composed command strings to xcmd. MouseDown handlers store the pressed
' button in DerButtonMouse before the matching Click handler runs, and the section-step handlers
' read it to choose a command suffix. Litbou builds a t_bou_att record from one row of indexed
' controls, and ChgCSec moves C_Sec and refreshes its caption.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class BL03
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Litbou reads these two count controls by row: row 0 uses the first one and every other row
	''' uses the second.
	''' </summary>
	Public WithEvents _txtNbrBou_1 As System.Windows.Forms.NumericUpDown
	Public WithEvents _txtNbrBou_0 As System.Windows.Forms.NumericUpDown
	Public WithEvents txt_ProfilesCollisionTolerance As System.Windows.Forms.TextBox
	Public WithEvents _urtf_dim_10 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents cmb_CorniereAilePorteur As System.Windows.Forms.ComboBox
	Public WithEvents cmb_Connec_PosElt2 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_ConnecTyp As System.Windows.Forms.ComboBox
#End Region 
	
	Private Sub chk_DeformationGenante_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_DeformationGenante.CheckStateChanged
        ' While IsInitializing is True the handler returns before VerifAuto, so filling the
        ' controls does not run the check for each value set.
        If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub chk_FiletageNoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_FiletageNoCis.CheckStateChanged
        If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmb_TypePorteur_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_TypePorteur.SelectedIndexChanged
		Dim isArbalétrier As Boolean
        If IsInitializing Then Exit Sub
		VerifAuto()
		' Only SelectedIndex 1 enables the angle controls. Any other index, including -1 when
		' nothing is selected, disables them and picks the other message for lblBARRE2.
		isArbalétrier = (cmb_TypePorteur.SelectedIndex = 1)
		' IIf picks the message number for COMMUN.msgout from the current selection, so the label
		' changes whenever the selection changes.
		lblBARRE2.Text = COMMUN.msgout(IIf(isArbalétrier, -644, -638), "", "", "")
		lblANGLE.Enabled = isArbalétrier
		cmbANGLE.Enabled = isArbalétrier
		lblu_ANGLE.Enabled = isArbalétrier
	End Sub
	
	Private Sub cmbANGLE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbANGLE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmbGRUG_Imposé_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGRUG_Imposé.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		Dim Index As Short = cmbGRUG_Imposé.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	Private Sub cmbP_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbP_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmbS_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbS_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmdANNUL_DISH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdANNUL_DISH.Click
		' Each of these buttons sends one fixed command string to xcmd. Any value after "=" is
		' part of that string, not a separate argument.
		xcmd("DIST_H=0")
	End Sub
	
	Private Sub cmdNBOU2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNBOU2.Click
		xcmd("NBOU=2")
	End Sub
	
	Private Sub cmdOPTIM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPTIM.Click
		xcmd("NBOU=0")
	End Sub
	
	Private Sub cmdPINCE_DEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPINCE_DEF.Click
		xcmd("PINCES=-1.5")
	End Sub
	
	Private Sub cmdPRIM_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPRIM_SEC.Click
		xcmd("PRIM_SECTION")
	End Sub
	
	Private Sub cmdSOLIVE_SECTION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSOLIVE_SECTION.Click
		xcmd("SEC_SECTION")
	End Sub
	
	Private Sub cmdTrusq_Milieu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTrusq_Milieu.Click
		xcmd("TRUSQ=-0.5")
	End Sub
	
	Private Sub imgC_Optim_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgC_Optim.Click
		xcmd("C_OPTIM.SEC")
	End Sub
	
	Private Sub imgL_Optim_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgL_Optim.Click
		xcmd("C_OPTIM.LNG")
	End Sub
	
	Private Sub imgOPTIM_BOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOPTIM_BOU.Click
		Dim Index As Short = imgOPTIM_BOU.GetIndex(eventSender)
		' The control index is zero-based but the command is one-based. For example, Index 0 sends
		' "OPTIM_DIA1" and Index 1 sends "OPTIM_DIA2".
		xcmd("OPTIM_DIA" & (Index + 1))
	End Sub
	
	Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
		' MouseButtons.Left is &H100000, Right is &H200000 and Middle is &H400000. Integer
		' division by &H100000 gives 1, 2 or 4, and the result is stored for the Click handler
		' that follows.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC.Click
        ' Index 1 sends "PRIM_SECTION", and every other index sends "SEC_SECTION".
        Select Case imgSEC.GetIndex(eventSender)
            Case 1 : xcmd("PRIM_SECTION")
            Case Else : xcmd("SEC_SECTION")
        End Select
	End Sub
	
	Private Sub imgsec_moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgsec_moins.Click
		Dim Index As Short = imgsec_moins.GetIndex(eventSender)
		Dim Action As String = ""
		Dim WHERE As String = ""
        Select Case Index
            Case 1 : Action = "PRIM"
            Case 2 : Action = "SEC"
        End Select
		' DerButtonMouse is set by the MouseDown handler, which runs before Click. A right click
		' gives "PREM" and a left click gives "PREC". With any other button WHERE stays empty.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT : WHERE = "PREM"
			Case CONSTANT.e_MouseButton.LEFT : WHERE = "PREC"
		End Select
		' For example, Index 2 with a left click sends "SEC_SECTION_PREC". An index other than 1
		' or 2 leaves Action empty, so the string starts with "_SECTION_".
		xcmd(Action & "_SECTION_" & WHERE)
	End Sub
	
	Private Sub imgsec_moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgsec_moins.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgSEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_plus.Click
		Dim Index As Short = imgSEC_plus.GetIndex(eventSender)
		Dim Action As String = ""
		Dim WHERE As String = ""
        Select Case Index
            Case 1 : Action = "PRIM"
            Case 2 : Action = "SEC"
        End Select
		Select Case DerButtonMouse
			' This mirrors the minus handler with the other suffixes: a right click gives "DERN"
			' and a left click gives "SUIV". For example, Index 1 with a right click sends
			' "PRIM_SECTION_DERN".
			Case CONSTANT.e_MouseButton.RIGHT : WHERE = "DERN"
			Case CONSTANT.e_MouseButton.LEFT : WHERE = "SUIV"
		End Select
		xcmd(Action & "_SECTION_" & WHERE)

	End Sub
	
	Private Sub imgSEC_plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_plus.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	
	''' <summary>
	''' Callers set OptAffAtt(3).AutoVerif first, as the two AUTOCALCUL image handlers do. This
	''' routine then re-runs VerifAuto, updates the images and saves the flag.
	''' </summary>
	Private Sub chkAutoVerif_Click()
		'Gestion de la faculté de vérification automatique
		Const idx As Short = 3
		
		VerifAuto()
		
		' When auto-verification is on, the manual images and the ON image are hidden and only the
		' OFF image shows. When it is off, the reverse applies.
		imgVALIDER.Visible = Not CMN_PTQ_ATT.OptAffAtt(idx).AutoVerif
		imgAPPLIQUER.Visible = Not CMN_PTQ_ATT.OptAffAtt(idx).AutoVerif
		imgAUTOCALCUL_ON.Visible = Not CMN_PTQ_ATT.OptAffAtt(idx).AutoVerif
		imgAUTOCALCUL_OFF.Visible = CMN_PTQ_ATT.OptAffAtt(idx).AutoVerif
		
		' CShort of a Boolean stores True as -1 and False as 0 under the "AutoVerif" key.
		COMMUN.wcfgInt(nprg, "AutoVerif", CShort(CMN_PTQ_ATT.OptAffAtt(idx).AutoVerif))
	End Sub
	
	Private Sub cmb_C_PosZ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_C_PosZ.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmb_DoubleSolive_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_DoubleSolive.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub

    Private Sub BL03_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds the key code in its low bits and the modifiers from &H10000 up. Dividing
        ' by &H10000 gives Shift as 1, Control as 2 and Alt as 4, added together when several are
        ' held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' Escape sends "QUITTER" to xcmd; other keys fall through with no action.
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
                KeyCode = 0
        End Select
    End Sub
	
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		' The flag is changed before chkAutoVerif_Click, because that routine reads it to set the
		' images and the saved value.
		CMN_PTQ_ATT.OptAffAtt(3).AutoVerif = False
		chkAutoVerif_Click()
	End Sub
	
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		CMN_PTQ_ATT.OptAffAtt(3).AutoVerif = True
		chkAutoVerif_Click()
	End Sub
	
	Private Sub cmbClasseBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseBou.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub cmbDiaBou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDiaBou.TextChanged
		If IsInitializing Then Exit Sub
		Dim index As Short = cmbDiaBou.GetIndex(eventSender)
		VerifAuto()
	End Sub
	
	Private Sub cmbDiaBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDiaBou.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim index As Short = cmbDiaBou.GetIndex(eventSender)
		VerifAuto()

	End Sub
	
	Private Sub cmbMAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub
	
	Private Sub BL03_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' iniSS makes the tab restore run only on the first activation. Later activations of the
		' form skip it.
		If Not iniSS Then
			Call System_Renamed.SSTab_LastTab(Me, SSTab1, False, -1)
			iniSS = True
		End If
	End Sub
	
	Private Sub icmbPos_Elt_Connec_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		VerifAuto()
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		xcmd(BL_module_interface.cmd_icoPROPNOTE())
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
		xcmd(BL_module_interface.cmd_icoPROPDISP())
	End Sub
	
	
	Private Function Litbou(ByRef i As Short) As Calcul_Attaches_Planchers.t_bou_att
		' Val reads the leading number of the combo box's text and gives 0 if the text does
		' not start with a digit. For example, an item "20" gives dia = 20.
		Litbou.dia = CType(Val(cmbDiaBou(i).Text), Short)
		' The count comes from one of two separate controls, while the diameter, pince, trusq and
		' distance fields all come from the indexed arrays at position i.
		If 0 = i Then
			Litbou.nbre = _txtNbrBou_0.Value
		Else
			Litbou.nbre = _txtNbrBou_1.Value
		End If
		' Each dimension field is parsed from its text box through Get_DIM with the same flags, so
		' all three are read the same way.
		Litbou.pince = Get_DIM(txtPINCE(i).Text, True, False)
		Litbou.trusq = Get_DIM(txtTRUSQ(i).Text, True, False)
        Litbou.Dist_H = Get_DIM(txtDistH(i).Text, True, False)
	End Function
	
	
	Sub ChgCSec(ByRef d As Short)
		' C_Sec is replaced before the caption and OnChgCSec run, so both see the new section. For
		' example, d = 1 moves forward by one step and d = -1 moves back.
		C_Sec = METAL.Offset_Section(C_Sec, d, False)
		cmdC_SECTION.Text = METAL.LibelléSection(C_Sec, False, 1, 1000.0F, False, -1)
		OnChgCSec()
	End Sub
End Class
