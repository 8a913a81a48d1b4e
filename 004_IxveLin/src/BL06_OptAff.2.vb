' Display-option form for the BL06 view: it copies the global option values into its combos, text
' boxes and check boxes, and then applies user changes. While it fills the controls, it sets the
' shared iniLoadForm flag and restores the previous value afterwards. This stops the change
' handlers from acting on the values it writes itself. Change handlers route through ValideAuto,
' which calls valide and then redess only when no load is running and OptAffAtt(6).AutoAff is set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL06_OptAff
	Inherits System.Windows.Forms.Form

	Sub BL06_Affi()
		Dim i_cb As Short
		Dim bLoad As Boolean
		' Saving the earlier flag instead of forcing False lets this routine run inside another
		' load without ending that load early.
		bLoad = iniLoadForm
		iniLoadForm = True
		With cmbEffBou_numax
			.Items.Add(("Répartition Mz"))
			.Items.Add(("Non"))
			For i_cb = 1 To Eclisse.MaxNb
				.Items.Add(("Maximum n°" & CStr(i_cb)))
			Next i_cb
			'précaution (clique sur le précèdent
			If BL06_OptAff_Max_nu > Eclisse.MaxNb Then BL06_OptAff_Max_nu = Eclisse.MaxNb
			' The two fixed entries shift the index by one: -1 selects "Répartition Mz", 0 selects
			' "Non", and 2 selects "Maximum n°2" at index 3. The clamp above keeps the index
			' within the list.
			.SelectedIndex = BL06_OptAff_Max_nu + 1
		End With
		With cmbBouAME_EffVec
			.Items.Add(("Rien"))
			.Items.Add(("V"))
			.Items.Add(("Vx+Vy"))
			.SelectedIndex = BL06_OptAff_Max_BouAME_vec
		End With
		cmb_ini_NONOUI(cmbBouAME_EffVal, BL06_OptAff_Max_BouAME_val)
		Affi_DISdef(txtBL06_DxElevCoupe, BL06_Vue_DxElevCoupe_ini)
		Affi_DISdef(txtBL06_DyElevDessus, BL06_Vue_DyElevDessus_ini)
		cmb_PosDessus.Items.Clear()
		Cmb_AddLstItem(cmb_PosDessus, CStr(-664), CStr(-673), CStr(-663), "", "")
		' The same +1 offset applies, so a stored value of -1 selects the first of the three
		' items.
		cmb_PosDessus.SelectedIndex = BL06_Vue_PosDessus + 1
		cmb_PosCoupe.Items.Clear()
		Cmb_AddLstItem(cmb_PosCoupe, CStr(-675), CStr(-673), CStr(-676), "", "")
		cmb_PosCoupe.SelectedIndex = BL06_Vue_PosCoupe + 1
		' The last argument selects the view row: 1, 2 and 3 here, and 0 for the perspective
		' options below.
		BL06_Affi_OptAff_Vue(Me, BL06_OptAff_Elev, 1)
		BL06_Affi_OptAff_Vue(Me, BL06_OptAff_Coupe, 2)
		BL06_Affi_OptAff_Vue(Me, BL06_OptAff_Dessus, 3)
		BL06_Affi_OptAff_Vue(Me, A06_OptAff_Persp, 0)
		chkBL06_VuePersp_DessinCongés.CheckState = System.Math.Abs(CInt(BL06_VuePersp_DessinCongés))
		OptAffAtt_Affi(Me, e_JType.Splice1)
		iniLoadForm = bLoad
	End Sub


	''' <summary>
	''' valeur is written directly as a CheckState, so 0 unchecks every dimension box. Only in that
	''' case are the axis, number, text, centre and mask controls of all four rows also reset.
	''' </summary>
	Private Sub chkTOUT(ByRef valeur As Short)
		Dim bLoad As Boolean
		Dim i_BouAME As Short
		bLoad = iniLoadForm
		iniLoadForm = True

		If valeur = 0 Then
			For i_BouAME = 0 To 3
				cmbBL06_BouAME_Axe(i_BouAME).SelectedIndex = 0
				chkBL06_BouAME_Num(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				cmbBL06_BouAME_Tx(i_BouAME).SelectedIndex = 0
				chkBL06_BouAME_CDG(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				cmbBL06_BouAIL_Axe(i_BouAME).SelectedIndex = 0
				chkBL06_BouAIL_Num(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				cmbBL06_BouAIL_Tx(i_BouAME).SelectedIndex = 0
				chkBL06_BouAIL_CDG(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chkBL06_TraitCoupe(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_PouG(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_PouD(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_PLa(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_PLe(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_trouAME(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
				chk6_Msk_trouAIL(i_BouAME).CheckState = System.Windows.Forms.CheckState.Unchecked
			Next i_BouAME

		End If
		For i_BouAME = 0 To 3
			chk6_CotY_BouAME_pou(i_BouAME).CheckState = valeur
			chk6_CotX_BouAME_pou(i_BouAME).CheckState = valeur
			chk6_CotY_BouAIL_pou(i_BouAME).CheckState = valeur
			chk6_CotX_BouAIL_pou(i_BouAME).CheckState = valeur
			chk6_CotY_BouAME_PLa(i_BouAME).CheckState = valeur
			chk6_CotX_BouAME_PLa(i_BouAME).CheckState = valeur
			chk6_CotY_BouAIL_PLe(i_BouAME).CheckState = valeur
			chk6_CotX_BouAIL_PLe(i_BouAME).CheckState = valeur
		Next i_BouAME

		' The flag is restored before ValideAuto so that the whole batch of changes leads to a
		' single validate and redraw instead of one per control.
		iniLoadForm = bLoad
		ValideAuto()
	End Sub
	Sub ValideAuto()

		' Returns while a form load is under way or while automatic display is off, so that no
		' validation or redraw happens during either.
		If iniLoadForm Or Not OptAffAtt(6).AutoAff Then Exit Sub
		valide()
		redess()
	End Sub

	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		' The flag is set before chkAutoValide_Click runs, so that routine sees the new mode.
		OptAffAtt(6).AutoAff = False
		chkAutoValide_Click()

	End Sub

	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		OptAffAtt(6).AutoAff = True
		chkAutoValide_Click()
	End Sub

	Private Sub txtBL06_DxElevCoupe_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBL06_DxElevCoupe.TextChanged
		' Ignores edits made while the form is still being built.
		If IsInitializing Then Exit Sub

		ValideAuto()
	End Sub


	Private Sub txtBL06_DyElevDessus_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBL06_DyElevDessus.TextChanged
		If IsInitializing Then Exit Sub

		ValideAuto()
	End Sub

End Class
