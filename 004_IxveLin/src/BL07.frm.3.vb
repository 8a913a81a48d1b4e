' Turns clicks on the form's image buttons and list rows into command strings passed to xcmd, and
' reacts to edits in its many text and combo boxes. Each MouseDown handler stores the pressed
' button in DerButtonMouse, so the Click that follows can pick a variant such as first/previous
' versus last/next. Field edits go through VerifAuto, which reads the values with Get_Val,
' recalculates with BL07_calcul and redraws with redess, gated by the AutoVerif flag of OptAffAtt
' entry 7. When a symmetry box is checked, controls paired by index are kept in step: an edit at
' index 0 is copied to its partner through CopieTxt01 or CopieCmb01. Closing the form saves its
' layout, tabs and list columns and clears the shared highlight.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class BL07
	Inherits System.Windows.Forms.Form

#Region "Parametres Deplacement"
    ''' <summary>
    ''' Runs after imgJARSUP_SEC_Moins_MouseDown has stored the button. A right click asks for the
    ''' first entry and a left click for the previous one. For example, a left click on the image at
    ''' index 1 sends "JARSUPGSEC_PREC". Any other button leaves CHG empty, so "JARSUPDSEC_" or
    ''' "JARSUPGSEC_" is sent with no suffix.
    ''' </summary>
    Private Sub imgJARSUP_SEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgJARSUP_SEC_Moins.Click
		' Index of the clicked image within the control array. Index 0 is the "D" side and any
		' other index is the "G" side.
		Dim nrech As Short = imgJARSUP_SEC_Moins.GetIndex(eventSender)
		Dim CHG As String = ""

		' IIf evaluates both branches and returns Object. With Option Strict Off, that Object is
		' converted to String implicitly.
		Dim Dir As String = VB.IIf(nrech = 0, "D", "G")

		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				CHG = "PREM"
			Case e_MouseButton.LEFT
				CHG = "PREC"
		End Select

		xcmd("JARSUP" & Dir & "SEC_" & CHG)
	End Sub
	Private Sub imgJARSUP_SEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgJARSUP_SEC_Moins.MouseDown
		' Integer division turns the WinForms MouseButtons flags into small codes: Left (&H100000)
		' gives 1, Right (&H200000) gives 2 and Middle (&H400000) gives 4. The same conversion is
		' repeated in every MouseDown handler in this class.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	''' <summary>
	''' Mirror of the Moins handler. A right click asks for the last entry ("DERN") and a left click
	''' for the next one ("SUIV"). For example, a right click on index 0 sends "JARSUPDSEC_DERN".
	''' </summary>
	Private Sub imgJARSUP_SEC_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgJARSUP_SEC_Plus.Click
		Dim nrech As Short = imgJARSUP_SEC_Plus.GetIndex(eventSender)

		Dim Dir As String = VB.IIf(nrech = 0, "D", "G")
		Dim CHG As String = ""

		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				CHG = "DERN"
			Case e_MouseButton.LEFT
				CHG = "SUIV"
		End Select

		xcmd("JARSUP" & Dir & "SEC_" & CHG)
	End Sub
	Private Sub imgJARSUP_SEC_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgJARSUP_SEC_Plus.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub

	''' <summary>
	''' Only records the button. imgDISP_Click sends the same command whatever button was used.
	''' </summary>
	Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub

	Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
		xcmd(cmd_icoPROPDISP)
	End Sub
#End Region

	''' <summary>
	''' The last active tab of both tab controls and the lvwBOU column setup (under the key
	''' "BL07_TAB.BOU") are saved before the form is disposed. Clearing BL_GRAPH.allum_nuGRPBOU
	''' removes any highlighted group from the shared drawing state, and iniSS is reset so the next
	''' opening starts its tracing afresh.
	''' </summary>
	Private Sub BL07_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		Call SetupFormSave(Me, nprg)

		SSTab_SaveDer(Me, SSTab1, False)		'Sauvegarde le dernier onglet actif
		SSTab_SaveDer(Me, SSTab_Renforts, False)		'Sauvegarde le dernier onglet actif

		SaveListView_setup(lvwBOU, "BL07_TAB.BOU")
		BL_GRAPH.allum_nuGRPBOU = 0
		iniSS = False 'reinitialise le booleen de trace

		Me.Dispose()

	End Sub

	''' <summary>
	''' Opens help, chosen by the last recorded button. A right click opens the page for the current
	''' tab; for example, tab 2 gives the key "A07_PROP_TAB2". A left click opens the general
	''' "A07_PROP" page. A middle click does nothing.
	''' </summary>
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				CHMatt(COMMUN.e_JType.Enc_PouPou, "A07_PROP_TAB" & (SSTab1.SelectedIndex))
			Case e_MouseButton.MIDDLE
			Case e_MouseButton.LEFT
				CHMatt(COMMUN.e_JType.Enc_PouPou, "A07_PROP")
		End Select

    End Sub

#Region "Commandes"

	''' <summary>
	''' The handlers in this region only forward a fixed command name, or a cmd_ constant, to xcmd.
	''' Any validation or action happens there.
	''' </summary>
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
		xcmd("EFFORTS")
	End Sub

	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		xcmd(cmd_icoPROPNOTE)
	End Sub
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub

	''' <summary>
	''' Same scheme as the JARSUP arrows, with the "POU" prefix. For example, a right click on index
	''' 0 sends "POUDSEC_PREM", and a left click on index 1 sends "POUGSEC_PREC".
	''' </summary>
	Private Sub imgPouSec_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPouSec_Moins.Click
		Dim nrech As Short = imgPouSec_Moins.GetIndex(eventSender)
		Dim CHG As String = ""

		Dim Dir As String = VB.IIf(nrech = 0, "D", "G")

		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				CHG = "PREM"
			Case e_MouseButton.LEFT
				CHG = "PREC"
		End Select

		xcmd("POU" & Dir & "SEC_" & CHG)
	End Sub
	Private Sub imgPouSec_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPouSec_Moins.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	''' <summary>
	''' A right click sends "DERN" and a left click sends "SUIV". For example, a left click on index
	''' 1 gives "POUGSEC_SUIV".
	''' </summary>
	Private Sub imgPouSec_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPouSec_PLUS.Click
		Dim nrech As Short = imgPouSec_PLUS.GetIndex(eventSender)
		Dim CHG As String = ""

		Dim Dir As String = VB.IIf(nrech = 0, "D", "G")

		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				CHG = "DERN"
			Case e_MouseButton.LEFT
				CHG = "SUIV"
		End Select

		xcmd("POU" & Dir & "SEC_" & CHG)
	End Sub
	Private Sub imgPouSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPouSec_PLUS.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub

	Private Sub imgPREDIM_DIABOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPREDIM_DIABOU.Click
		xcmd("PREDIM_DIABOU")
	End Sub
	Private Sub imgPREDIM_EPLA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPREDIM_EPLA.Click
		xcmd("PREDIM_EPLA")
	End Sub

	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd(cmd_icoPROPQUIT)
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
	Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
		xcmd("EXPORT_VISION")
	End Sub

#End Region

	''' <summary>
	''' Modifying is offered only once lvwBOU_Click has stored a positive group number. A row whose
	''' text does not parse as a number gives 0 and is ignored.
	''' </summary>
	Private Sub lvwBOU_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwBOU.DoubleClick
		If nuGRPBOUselec > 0 Then xcmd("BOU_MODIFIER")
	End Sub

	Private Sub lvwBOU_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lvwBOU.Click
		' sender is used late-bound under Option Strict Off. Val reads the leading number of the
		' focused row's first column, so a row text of "3" selects group 3.
		nuGRPBOUselec = Val(sender.FocusedItem.Text)
		nulinTABBOU = sender.FocusedItem.Index
		' The selection and the highlight are stored before redess and the "INIT" command run, so
		' both of them see the new group and row index.
		allum_nuGRPBOU = nuGRPBOUselec
		redess()
		xcmd("INIT")
	End Sub

	''' <summary>
	''' Leaving the list clears only the highlight and redraws. nuGRPBOUselec and nulinTABBOU keep
	''' the last selection.
	''' </summary>
	Private Sub lvwBOU_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwBOU.Leave
		allum_nuGRPBOU = 0
		redess()
	End Sub

	''' <summary>
	''' Sends "JARSUPD_SEC" for index 0 and "JARSUPG_SEC" for any other index. SEC_JarInf_Click
	''' below does the same with the "JARINF" prefix.
	''' </summary>
	Private Sub SEC_JarSup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SEC_JarSup.Click
		Dim nrech As Short = SEC_JarSup.GetIndex(eventSender)
		xcmd("JARSUP" & VB.IIf(nrech = 0, "D", "G") & "_SEC")
	End Sub
	Private Sub SEC_JarInf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SEC_JarINF.Click
		Dim nrech As Short = SEC_JarINF.GetIndex(eventSender)
		xcmd("JARINF" & VB.IIf(nrech = 0, "D", "G") & "_SEC")
	End Sub

	''' <summary>
	''' Every change handler returns at once while IsInitializing is set. This stops the form's own
	''' setup from triggering calculations.
	''' </summary>
	Private Sub txt_EpsBouCollision_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_EpsBouCollision.TextChanged
		If IsInitializing Then Return

		VerifAuto()
	End Sub

    Private Sub txtBOU_DistMax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DistMax.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_LST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_LST.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_NBBOU_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_nbBOU.ValueChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_DIST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_Dist.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_P0dx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_P0dx.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_P1dx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_P1dx.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBouJeu_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBouJeu.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtFileV_Dintext_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFileV_dIntExt.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtFileV_DistInt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFileV_DistInt.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtFinDx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFinDx.TextChanged
		If IsInitializing Then Exit Sub
		' nrech is read here but plays no part in what this handler does. Whatever the index, only
		' VerifAuto is called.
		Dim nrech As Short = txtFinDx.GetIndex(eventSender)

		VerifAuto()
	End Sub
    Private Sub txtFinDy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFinDy.TextChanged
        If IsInitializing Then Exit Sub
        Dim nrech As Short = txtFinDy.GetIndex(eventSender)

        VerifAuto()
    End Sub
    Private Sub txtFinX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFinX.TextChanged
        If IsInitializing Then Exit Sub
        Dim nrech As Short = txtFinX.GetIndex(eventSender)

        VerifAuto()
    End Sub
    Private Sub txtFinY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFinY.TextChanged
        If IsInitializing Then Exit Sub
        Dim nrech As Short = txtFinY.GetIndex(eventSender)
        VerifAuto()
    End Sub


    Private Sub txtFROT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFROT.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub

	''' <summary>
	''' Recalculates and redraws after an edit, but only when auto-verification option 7 is on and
	''' the form is not being loaded. If Get_Val rejects the current entries, nothing is
	''' recalculated. AutoVerif is switched off around BL07_calcul and redess, so any change event
	''' raised during the calculation returns early instead of starting the work again. It is
	''' switched back on afterwards.
	''' </summary>
	Public Sub VerifAuto()
		Dim attChg As Integer = 7

		' Besides form loading, iniLoadForm is also True during CopieTxt01 and CopieCmb01. That
		' makes the change event of the copied partner control exit here, so one edit triggers one
		' recalculation, not two.
		If iniLoadForm Or (Not OptAffAtt(attChg).AutoVerif) Then Exit Sub

		If Not Get_Val() Then Exit Sub

		OptAffAtt(attChg).AutoVerif = False
		BL07_calcul()
		redess()
		OptAffAtt(attChg).AutoVerif = True

	End Sub

	Private Sub txtJARINF_hDEB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJARINF_hDEB.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJARINF_hDEB.GetIndex(eventSender)

		' Only an edit at index 0 is mirrored, and only when cmbSecPos(1) has entries and jar
		' symmetry is checked. The copy is crossed: start height 0 goes into end height 1.
		' POUCopieTxt01 also skips the copy when cmbPouG is at index 2. And does not
		' short-circuit, so every operand, including cmbSecPos.Item(1), is evaluated each time.
		If nrech = 0 And cmbSecPos.Item(1).Items.Count > 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			POUCopieTxt01(txtJARINF_hDEB.Item(0), txtJARINF_hFIN.Item(1))
		End If


		VerifAuto()
	End Sub
	Private Sub txtJARINF_hFIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJARINF_hFIN.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJARINF_hFIN.GetIndex(eventSender)

		' Crossed the other way: end height 0 is copied into start height 1, under the same three
		' conditions.
		If nrech = 0 And cmbSecPos.Item(1).Items.Count > 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			POUCopieTxt01(txtJARINF_hFIN.Item(0), txtJARINF_hDEB.Item(1))
		End If


		VerifAuto()
	End Sub


	Private Sub txtJarretSup_Lng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJarretSup_Lng.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJarretSup_Lng.GetIndex(eventSender)

		' Same-field copy: the length at index 0 goes to index 1. JarCopieTxt01 checks chk_sym_jar
		' again before copying.
		If nrech = 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			JarCopieTxt01(txtJarretSup_Lng.Item(0), txtJarretSup_Lng.Item(1))
		End If


		VerifAuto()

	End Sub
	Private Sub txtJarretInf_Lng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJarretInf_Lng.TextChanged

		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJarretInf_Lng.GetIndex(eventSender)

		If nrech = 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			JarCopieTxt01(txtJarretInf_Lng.Item(0), txtJarretInf_Lng.Item(1))
		End If

		VerifAuto()

	End Sub

	Private Sub txtJARSUP_hDEB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJARSUP_hDEB.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJARSUP_hDEB.GetIndex(eventSender)

		' Crossed copy. Start height 0 of the upper jar feeds end height 1, and the hFIN handler
		' below copies end height 0 into start height 1.
		If nrech = 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			JarCopieTxt01(txtJARSUP_hDEB.Item(0), txtJARSUP_hFIN.Item(1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtJARSUP_hFIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJARSUP_hFIN.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtJARSUP_hFIN.GetIndex(eventSender)

		If nrech = 0 And chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			JarCopieTxt01(txtJARSUP_hFIN.Item(0), txtJARSUP_hDEB.Item(1))
		End If

		VerifAuto()
	End Sub


	Private Sub txtPLA_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLA_B.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPLA_B.GetIndex(eventSender)

		' No symmetry test is made here. PLACopieTxt01 copies only when chk_Sym_Pla is checked.
		If nrech = 0 Then
			PLACopieTxt01(txtPLA_B.Item(0), txtPLA_B.Item(1))
		End If

		VerifAuto()
	End Sub

	''' <summary>
	''' cmbPLA_E is handled both here and in its TextChanged handler. One selection change can raise
	''' both events, so the copy and VerifAuto may each run twice.
	''' </summary>
	Private Sub cmbPLA_E_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmbPLA_E.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = cmbPLA_E.GetIndex(sender)

		If nrech = 0 Then
			PLACopieCmb01(cmbPLA_E.Item(0), cmbPLA_E.Item(1))
		End If

		VerifAuto()
	End Sub

	Private Sub cmbPLA_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLA_E.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = cmbPLA_E.GetIndex(eventSender)

		If nrech = 0 Then
			PLACopieCmb01(cmbPLA_E.Item(0), cmbPLA_E.Item(1))
		End If

		VerifAuto()
	End Sub

	Private Sub txtPla_P0dx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPla_P0dx.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPla_P0dx.GetIndex(eventSender)

		If nrech = 0 Then
			PLACopieTxt01(txtPla_P0dx.Item(0), txtPla_P0dx.Item(1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtPla_P1dx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPla_P1dx.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPla_P1dx.GetIndex(eventSender)
		If nrech = 0 Then
			PLACopieTxt01(txtPla_P1dx.Item(0), txtPla_P1dx.Item(1))
		End If


		VerifAuto()
	End Sub
	Private Sub txtPouAng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPouAng.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPouAng.GetIndex(eventSender)

		VerifAuto()
	End Sub
	Private Sub txtPouLng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPouLng.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPouLng.GetIndex(eventSender)

		VerifAuto()
	End Sub
	Private Sub txtPouPente_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPouPente.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPouPente.GetIndex(eventSender)

		VerifAuto()
	End Sub

	''' <summary>
	''' Copies the selected index, not the text, so both combo boxes must list the same items in the
	''' same order. An index beyond C1's item count would make the SelectedIndex assignment throw. A
	''' -1 in c0 clears C1's selection. An empty C1 is left untouched. iniLoadForm is saved and
	''' restored, not just reset to False, so a copy made during form loading leaves the loading
	''' flag on.
	''' </summary>
	Public Sub CopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		Dim iniLFsave As Boolean = iniLoadForm
		iniLoadForm = True
		If C1.Items.Count > 0 Then C1.SelectedIndex = c0.SelectedIndex
		iniLoadForm = iniLFsave
	End Sub
	''' <summary>
	''' The POU copies are skipped whenever cmbPouG is at index 2, whatever the state of any
	''' checkbox.
	''' </summary>
	Public Sub POUCopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		If cmbPouG.SelectedIndex = 2 Then Exit Sub
		CopieCmb01(c0, C1)
	End Sub
	Public Sub PLACopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		If chk_Sym_Pla.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieCmb01(c0, C1)
		End If
	End Sub
	Public Sub PLACopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		If chk_Sym_Pla.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieTxt01(t0, t1)
		End If
	End Sub
	''' <summary>
	''' Raising iniLoadForm makes the TextChanged handler of t1 reach VerifAuto and stop there.
	''' Because t1 is at index 1 or 3, that handler copies nothing further, so the copy cannot
	''' chain.
	''' </summary>
	Public Sub CopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		Dim iniLFsave As Boolean = iniLoadForm
		iniLoadForm = True
		t1.Text = t0.Text
		iniLoadForm = iniLFsave
	End Sub
	Public Sub POUCopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		If cmbPouG.SelectedIndex = 2 Then Exit Sub
		CopieTxt01(t0, t1)
	End Sub
	''' <summary>
	''' The RBE, Jar and RenAile variants below differ only in the symmetry checkbox they test
	''' before delegating to CopieTxt01 or CopieCmb01.
	''' </summary>
	Public Sub RBECopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		If chk_Sym_RBE.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieTxt01(t0, t1)
		End If
	End Sub
	Public Sub RBECopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		If chk_Sym_RBE.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieCmb01(c0, C1)
		End If
	End Sub

	Public Sub JarCopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		If chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieTxt01(t0, t1)
		End If
	End Sub
	Public Sub JarCopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		If chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieCmb01(c0, C1)
		End If
	End Sub

	Public Sub RenAileCopieTxt01(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox)
		If chk_Sym_RenAile.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieTxt01(t0, t1)
		End If
	End Sub
	Public Sub RenAileCopieCmb01(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox)
		If chk_Sym_RenAile.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopieCmb01(c0, C1)
		End If
	End Sub
	''' <summary>
	''' Edits at index 0 are copied to index 1 through POUCopieTxt01, so the cmbPouG index 2 rule
	''' applies. No checkbox is tested.
	''' </summary>
	Private Sub txtPOUVAR_HA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPOUVAR_HA.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtPOUVAR_HA.GetIndex(eventSender)

		If nrech = 0 Then
			POUCopieTxt01(txtPOUVAR_HA.Item(0), txtPOUVAR_HA.Item(1))
		End If

		VerifAuto()
	End Sub

	''' <summary>
	''' txtRBE_chan has no partner control. Only the recalculation runs.
	''' </summary>
	Private Sub txtRBE_chan_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRBE_chan.TextChanged
		If IsInitializing Then Exit Sub
		VerifAuto()
	End Sub

	''' <summary>
	''' The RenAile fields copy index 0 to index 1 when chk_Sym_RenAile is checked. An edit at index
	''' 1 is never copied back.
	''' </summary>
	Private Sub txtRenAileInf_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileInf_B.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileInf_B.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileInf_B.Item(0), txtRenAileInf_B.Item(1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtRenAileInf_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileInf_E.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileInf_E.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileInf_E.Item(0), txtRenAileInf_E.Item(1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtRenAileinf_L_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileInf_L.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileInf_L.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileInf_L.Item(0), txtRenAileInf_L.Item(1))
		End If

		VerifAuto()
	End Sub

	Private Sub txtRenAileSup_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileSup_B.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileSup_B.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileSup_B.Item(0), txtRenAileSup_B.Item(1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtRenAileSup_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileSup_E.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileSup_E.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileSup_E.Item(0), txtRenAileSup_E.Item(1))
		End If

		VerifAuto()
	End Sub


	Private Sub txtRBE_e_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRBE_e.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRBE_e.GetIndex(eventSender)

		' The RBE arrays hold two pairs, 0 to 1 and 2 to 3. For example, editing index 2 copies
		' its text into index 3 when chk_Sym_RBE is checked, while edits at index 1 or 3 stay
		' local.
		If nrech = 0 Or nrech = 2 Then
			RBECopieTxt01(txtRBE_e.Item(nrech), txtRBE_e.Item(nrech + 1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtRBE_h_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRBE_h.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRBE_h.GetIndex(eventSender)

		If nrech = 0 Or nrech = 2 Then
			RBECopieTxt01(txtRBE_h.Item(nrech), txtRBE_h.Item(nrech + 1))
		End If

		VerifAuto()
	End Sub
	Private Sub txtRBE_lng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRBE_lng.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRBE_lng.GetIndex(eventSender)

		If nrech = 0 Or nrech = 2 Then
			RBECopieTxt01(txtRBE_lng.Item(nrech), txtRBE_lng.Item(nrech + 1))
		End If


		VerifAuto()
	End Sub

	Private Sub txtRenAileSup_L_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRenAileSup_L.TextChanged
		If IsInitializing Then Exit Sub
		Dim nrech As Short = txtRenAileSup_L.GetIndex(eventSender)

		If nrech = 0 Then
			RenAileCopieTxt01(txtRenAileSup_L.Item(0), txtRenAileSup_L.Item(1))
		End If

		VerifAuto()
	End Sub


End Class
