' Turns this form's command keywords into dialogs, section stepping, save and close actions. Most
' apply, save, note and display commands first call LireValeurs, which copies the controls into
' Att04 and related globals, so the stored connection reflects the screen before it is redrawn,
' written or closed. The section pickers exchange data with the SECTION dialog through ML_str,
' ML_val and section_tmp. ini_val_sec clears the slots, the caller sets some to -1, and ML_retour
' = -1 after the dialog means the edit is kept. Clicking some labels resets the related text boxes
' to zero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL04
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Exact keywords are matched first. Anything else falls to the Case Else tests for ENREG,
	''' EDITER_, QUITTER and AFFICHER_, checked in that order, and an unmatched string does nothing.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		Dim j As Short
		
		Select Case c
			
            'TRACER
        Case "TRACER"    'demande d'impression

            BL_GRAPH.MLgraph(GRAPH.e_Periph_graph.impr, "")

			'LOCK
		Case "LOCK"
			' The lock toggles only when assUTI compares greater than the empty string.
			If assUTI > "" Then
				LockML = Not LockML
				LockMLvalues()
			End If
			
			'TABLEAU DES ATTACHES
		Case "TAB_ATT"
			BL_Tab_Att.ShowDialog()
			
		Case "D1SEC_PREM"
			' The first argument is the diagonal number 1 to 3. The offset is -999, -1, 1 or 999,
			' following the PREM, PREC, SUIV or DERN suffix.
			OffSet_SecDiag(1, -999)
		Case "D2SEC_PREM"
			OffSet_SecDiag(2, -999)
		Case "D3SEC_PREM"
			OffSet_SecDiag(3, -999)
			
		Case "D1SEC_PREC"
			OffSet_SecDiag(1, -1)
		Case "D2SEC_PREC"
			OffSet_SecDiag(2, -1)
		Case "D3SEC_PREC"
			OffSet_SecDiag(3, -1)
			
		Case "D1SEC_SUIV"
			OffSet_SecDiag(1, 1)
		Case "D2SEC_SUIV"
			OffSet_SecDiag(2, 1)
		Case "D3SEC_SUIV"
			OffSet_SecDiag(3, 1)
			
		Case "D1SEC_DERN"
			OffSet_SecDiag(1, 999)
		Case "D2SEC_DERN"
			OffSet_SecDiag(2, 999)
		Case "D3SEC_DERN"
			OffSet_SecDiag(3, 999)
			
		Case "PSEC_PREM"
			chgPsec(-999)
		Case "PSEC_PREC"
			chgPsec(-1)
		Case "PSEC_SUIV"
			chgPsec(1)
		Case "PSEC_DERN"
			chgPsec(999)
			
			'EFFORTS DIAGONALE
		Case "EFFORTS_DIAG"
			' ML_val(1) passes the diagonal count to BL_CHA2 (combo index 0 gives 1). EFFORTS_MEMB
			' passes 0 instead. VerifAuto runs after either dialog closes.
			ML_val(1) = cmbNbreDiag.SelectedIndex + 1
			BL_CHA2.ShowDialog()
			VerifAuto()
		Case "EFFORTS_MEMB"
			ML_val(1) = 0
			BL_CHA2.ShowDialog()
			VerifAuto()
			
			'DIAGONALES
		Case "DIAG_SEC_1" To "DIAG_SEC_" & 3
			' With Option Strict Off, the last character converts to Short. "DIAG_SEC_2" gives 2,
			' which indexes diag_sec(2) and the zero-based button cmdD_SEC(1).
			j = VB.Right(c, 1)
			ML_str(1) = titre_prog & " Diagonale " & j
			Call ini_val_sec()
			ML_val(19) = -1
			ML_val(17) = -1
			' The dialog edits the copy in section_tmp. diag_sec(j) is overwritten only on
			' acceptance, so cancelling leaves it unchanged.
			section_tmp = diag_sec(j)
			uLong_Renamed = 1
			SECTION.ShowDialog()
			If ML_retour = -1 Then
				diag_sec(j) = section_tmp
				cmdD_SEC(j - 1).Text = LibelléSection(section_tmp, , 1, , )
			End If
			
			'PRINCIPALE
		Case "PRIM_SEC"
			ML_str(1) = "Barre principale"
			Call ini_val_sec()
			' The main bar sets more option slots to -1 (14, 13 and 11) than a diagonal does. On
			' acceptance, OnChgPSec also runs.
			ML_val(14) = -1
			ML_val(13) = -1
			ML_val(11) = -1
			ML_val(17) = -1
			ML_val(19) = -1
			uLong_Renamed = 1
			section_tmp = prim_sec
			SECTION.ShowDialog()
			If ML_retour = -1 Then
				prim_sec = section_tmp
				cmdP_SEC.Text = LibelléSection(prim_sec, , 1, , )
				OnChgPSec()
			End If
			
			
		Case "APPLIQUER"
			If LireValeurs Then
				redess()
			End If
			
		Case "VALIDER"
			' retourUTI is cleared before reading. If LireValeurs succeeds, the form closes with
			' that value.
			retourUTI = 0
			If LireValeurs Then
				Close()
			End If
			
		Case Else
			
			'ENREGISTRER
			If StrLeft(c, "ENREG", False) Then
				If LireValeurs Then
					Select Case c
						Case "ENREG"
							AutoSaveBLF()
						Case "ENREG_SOUS"
							BL_SaveATTas("", False)
							
						Case "ENREG_QUITTER"
							AutoSaveBLF()
							Close()
						' End stops the whole program, not just this form. ENREG_UTI_QUITTER and
						' QUITTER_FIN do the same.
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
							
						Case "ENREG_STD_BLF"
							BL_SaveATTas(dSTANDARD, False)
						Case "ENREG_STD_BLS"
							' After saving the BLS variant, cmbFicBLS is rebuilt for the
							' angle-gusset type.
							BL_SaveATTas(dSTANDARD, True)
							ini_cmbFicBLS(cmbFicBLS, e_JType.AngleGusset)
							
						Case "ENREG_XST"
							ATT_SaveXST()
						Case "ENREG_SENDTO"
							PRG_SendAnEmail()
					End Select
				End If
				
				'NOTES  _NOTE_ou _NOTE2_
			ElseIf wStrLeft(c, "EDITER_") Then
				If LireValeurs Then
					xcmd_NOTE(c, e_JType.AngleGusset)
				End If
				
			ElseIf StrLeft(c, "QUITTER", False) Then 
				' ML_retour is reset before any QUITTER variant runs. Unlike the save paths, these
				' do not call LireValeurs.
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
				
				'xcmd_AFFICHER_
			ElseIf wStrLeft(c, "AFFICHER_") Then 
				If LireValeurs Then
					' The checkbox state is captured before xcmd_PROPDISP and then written back
					' through iniCHK. iniLoadForm is True only during that write-back.
					A04_Elev_PGOU_ini = (chk_PGOU_ini.CheckState = System.Windows.Forms.CheckState.Checked)
					xcmd_PROPDISP(c, e_JType.AngleGusset)
					iniLoadForm = True
					iniCHK(chk_PGOU_ini, A04_Elev_PGOU_ini)
					iniLoadForm = False
				End If
			End If
	End Select

	End Sub

	''' <summary>
	''' Resets ML_val slots 1 to 5 and 10 to 19 for the SECTION dialog. Slots 6 to 9 are left
	''' untouched.
	''' </summary>
	Sub ini_val_sec()
		Dim j As Short
		
		ML_val(1) = 998
		ML_val(2) = 999
		ML_val(3) = 0
		ML_val(4) = 0
		ML_val(5) = 0
		For j = 10 To 19
			ML_val(j) = 0
		Next 
		
	End Sub

	''' <summary>
	''' Copies every editable control into Att04 and related globals. In the code shown it returns
	''' True on every path, so its callers always proceed.
	''' </summary>
	Private Function LireValeurs() As Boolean
		
		Dim i As Short
		Dim j As Short
		Dim d As Short
		' The array is dimensioned 0 to 3, and only indexes 1 to d are used.
		Dim diag_angle(3) As Single
		Dim prim_angle As Single
		
		prim_angle = caltxt(txtPRIM_ANGLE.Text, True, False)
		Etude = txtTitre_Etude.Text
		TitreStructure = txtTitre_Structure.Text
		TitreAttache = txtTitre_Attache.Text
		Call Recup_RepPage(Me)
		A04_Elev_PGOU_ini = (chk_PGOU_ini.CheckState = System.Windows.Forms.CheckState.Checked)
		Att04.weld.matnu = CmbMat_numat(cmb_WELD_Q)
		Att04.weld.a_ini = Get_DIM(txt_WELD_a.Text, True, False)
		Att04.PSEC_Tourne = (chkPSEC_Tourne.CheckState = System.Windows.Forms.CheckState.Checked)
		Att04.PGOU_e = Get_DIM(txtPGOU_E.Text, False, False)
		
		Att04.PGOU_dx_avant = Get_DIM(txtPGOU_dx_avant.Text, False, False)
		Att04.PGOU_dx_arriere = Get_DIM(txtPGOU_dx_arriere.Text, False, False)
		' d is the combo index plus 1: index 0 gives 1 diagonal, index 2 gives 3. Only diagonals 1
		' to d are read below, and higher entries keep their previous values.
		d = cmbNbreDiag.SelectedIndex + 1
		
		Att04.prim_numat = CMB_ItemData(cmbP_MAT)
		Att04.PGOU_numat = CMB_ItemData(cmbG_MAT)
		Att04.FiletageNoCis = (chk_FiletageNoCis.CheckState = System.Windows.Forms.CheckState.Checked)
		Att04.DeformationGenante = (chk_DeformationGenante.CheckState = System.Windows.Forms.CheckState.Checked)
		Att04.NbBouMini = cmbNbBouMini.SelectedIndex + 1
		
		Att04.PGOU_NoVerifPince = (chk_PGOU_NoVerifPince.CheckState = System.Windows.Forms.CheckState.Checked)
		
		Att04.PGOU_BlockShearing = cmb_Verif_BlockShearing_Gusset.SelectedIndex
		
		Att04.PGOU_PostTrait_LstBord = Lst2bit(txt_PGOU_SupprBord_Lst.Text)
		Att04.PGOU_PostTrait = cmb_PGOU_PostTrait.SelectedIndex
		
		Att04.L_BlockShearing = cmb_Verif_BlockShearing_Angles.SelectedIndex
		
		For j = 1 To d
			diag_angle(j) = caltxt(txtDIAG_ANGLE(j - 1).Text, True, False)
		Next j
		
		' The bolt diameter is parsed from the selected item's text. The hole diameter comes from
		' bou at index + 1, so list item 0 maps to bou(1).
		Att04.memb1_bou_ini.diabou = Val(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbPDIA, cmbPDIA.SelectedIndex))
		Att04.memb1_bou_ini.DiaTrou = bou(cmbPDIA.SelectedIndex + 1).DiaTrou
		Att04.memb1_bou_ini.pince1 = Get_DIM(txtP1PINCE1.Text, True, False)
		Att04.memb1_bou_ini.nbre = caltxt(txtP1NOMBRE.Text, True, False)
		Att04.memb1_bou_ini.pince2 = Get_DIM(txtP1PINCE2.Text, True, False)
		Att04.memb1_bou_ini.ecart = Get_DIM(txtP1ECART.Text, True, False)
		Att04.memb1_bou_ini.NuQual = cmbPQUALITE.SelectedIndex + 1
		' Encoding by index: 0 gives 0, 1 gives a dimension, 2 gives minus the absolute value
		' (text "12" gives -12), 3 gives -999 and 4 gives 999. Any other index, including -1,
		' leaves the previous value.
		Select Case cmbPTRUSQ.SelectedIndex
			Case 0
				Att04.memb1_bou_ini.trusq = 0
			Case 1
				Att04.memb1_bou_ini.trusq = Get_DIM(txtPTRUSQ.Text, False, False)
			Case 2
				Att04.memb1_bou_ini.trusq = -Math.Abs(caltxt(txtPTRUSQ.Text, True, False))
			Case 3
				Att04.memb1_bou_ini.trusq = -999
			Case 4
				Att04.memb1_bou_ini.trusq = 999
		End Select
		
		Att04.memb2_bou_ini.pince1 = Get_DIM(txtP2PINCE1.Text, True, False)
		Att04.memb2_bou_ini.nbre = caltxt(txtP2NOMBRE.Text, True, False)
		Att04.memb2_bou_ini.pince2 = Get_DIM(txtP2PINCE2.Text, True, False)
		Att04.memb2_bou_ini.ecart = Get_DIM(txtP2ECART.Text, True, False)
		' Member 2 reuses member 1's diameter, hole, grade and trusq. Only its edge distances,
		' count and spacing are read separately.
		Att04.memb2_bou_ini.diabou = Att04.memb1_bou_ini.diabou
		Att04.memb2_bou_ini.DiaTrou = Att04.memb1_bou_ini.DiaTrou
		Att04.memb2_bou_ini.NuQual = Att04.memb1_bou_ini.NuQual
		Att04.memb2_bou_ini.trusq = Att04.memb1_bou_ini.trusq
		
		Att04.prim_angle = prim_angle
		Att04.nbre_diag = d
		Att04.prim_section = prim_sec
		Att04.prim_angle = prim_angle
		For j = 1 To d
			i = j - 1
			
			Att04.diag(j).TourneSec = (chkTourne(i).CheckState = System.Windows.Forms.CheckState.Checked)
			Att04.diag(j).numat = CMB_ItemData(cmbD_MAT(i))
			Att04.diag(j).section = diag_sec(j)
			Att04.diag(j).angle = diag_angle(j)
			
			Att04.diag(j).bou_ini.diabou = Val(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbDIA(i), cmbDIA(i).SelectedIndex))
			Att04.diag(j).bou_ini.DiaTrou = bou(cmbDIA(i).SelectedIndex + 1).DiaTrou
			Att04.diag(j).bou_ini.pince1 = Get_DIM(txtPINCE1(i).Text, True, False)
			' The bolt count for each diagonal comes from one of three separately named boxes,
			' picked by i, not from a control array.
			If i = 0 Then
				Att04.diag(j).bou_ini.nbre = caltxt(_txtNOMBRE_0.Text, True, False)
			End If
			If i = 1 Then
				Att04.diag(j).bou_ini.nbre = caltxt(_txtNOMBRE_1.Text, True, False)
			End If
			If i = 2 Then
				Att04.diag(j).bou_ini.nbre = caltxt(_txtNOMBRE_2.Text, True, False)
			End If
			Att04.diag(j).bou_ini.pince2 = Get_DIM(txtPINCE2(i).Text, True, False)
			Att04.diag(j).bou_ini.ecart = Get_DIM(txtECART(i).Text, True, False)
			Att04.diag(j).bou_ini.NuQual = cmbQUALITE(i).SelectedIndex + 1
			Select Case cmbTRUSQ(i).SelectedIndex
				Case 0
					Att04.diag(j).bou_ini.trusq = 0
				Case 1
					Att04.diag(j).bou_ini.trusq = Get_DIM(txtTRUSQ(i).Text, False, False)
				Case 2
					Att04.diag(j).bou_ini.trusq = -Math.Abs(caltxt(txtTRUSQ(i).Text, True, False))
				Case 3
					Att04.diag(j).bou_ini.trusq = -999
				Case 4
					Att04.diag(j).bou_ini.trusq = 999
			End Select
			
			' The first list item gives -1, the second gives 0 and the third gives 1.
			Att04.diag(j).POsition = cmbDIAG_POS_L(i).SelectedIndex - 1
			Att04.diag(j).jeu_prim = Get_DIM(txtDIAG_JEU(i).Text, False, False)
			Att04.diag(j).PGOU_Débord = Get_DIM(txtPGOU_Débord(i).Text, False, False)
			' CopieDiag1 is read only for diagonals 2 and 3, through chk_CopieDiag1(1) and
			' chk_CopieDiag1(2).
			If j > 1 Then
				Att04.diag(j).CopieDiag1 = (chk_CopieDiag1(i).CheckState = System.Windows.Forms.CheckState.Checked)
			End If
			
			Att04.diag(j).PGOU_Débord = Get_DIM(txtPGOU_Débord(i).Text, False, False)
		Next j
		
		LireValeurs = True
		
	End Function

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' OuvreOnglet is set before Cfg_Ed opens. Afterwards, Ini_lblOptEd refreshes this label
        ' from the new settings.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        Ini_lblOptEd(Me, True)
    End Sub

	Private Sub lblPGOU_Décalages_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPGOU_Décalages.Click
		' Zeroes both gusset offsets. The values reach Att04 only on the next LireValeurs.
		txtPGOU_dx_avant.Text = "0"
		txtPGOU_dx_arriere.Text = "0"
	End Sub
	
	Private Sub lblPnBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPnBOU.Click
		' Zeroes the bolt counts for members 1 and 2 together.
		txtP1NOMBRE.Text = "0"
		txtP2NOMBRE.Text = "0"
	End Sub
	
	Private Sub lblSnBOU_optim_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblSnBOU_optim.Click
		' The control-array index picks which diagonal's count box is reset. Index 1 clears
		' _txtNOMBRE_1.
		Dim Index As Short = lblSnBOU_optim.GetIndex(eventSender)
		If Index = 0 Then
			_txtNOMBRE_0.Text = "0"
		End If
		If Index = 1 Then
			_txtNOMBRE_1.Text = "0"
		End If
		If Index = 2 Then
			_txtNOMBRE_2.Text = "0"
		End If
	End Sub
End Class
