' Edits the display and aggregate properties of the columns currently selected in the shared
' TabXXX array, which holds entries 1 to NbTabXXX, each with a selected flag. On load, the first
' selected column fills the input controls and each later selected column is compared with it, so
' each property's checkbox ends up unchecked, checked (all selected columns agree) or
' indeterminate (they differ). Each checkbox handler enables its input only when its box is fully
' checked, and exe writes a property back to the selected columns only under that same condition,
' so an indeterminate box leaves mixed values untouched. The toolbar images and the Escape key go
' through xcmd, which sets ML_retour and closes the form; closing then calls SetupFormSave and
' SSTab_SaveDer.
Option Strict Off
Option Explicit On
Friend Class PROP_TAB
	Inherits System.Windows.Forms.Form
	
	
	'Propriétés d'une colonne
	
	
	'%%%FICHE_MODIFIE: PROP_TAB                                   DATE: 26/05/04
	
	'%%%FICHE_MODIFIE: PROP_TAB                                   DATE: 12/11/03
	
	
	Private IsInitializing As Boolean
	''' <summary>
	''' Set once the last-used tab of SSTab1 has been restored in Activated, so later activations
	''' keep the tab the user picked; FormClosed clears it again.
	''' </summary>
	Private iniSS As Boolean 'Tabulation SSTab1
	
	
	''' <summary>
	''' Each checkbox handler below follows one pattern: its input control is enabled only for
	''' CheckState.Checked, so both Unchecked and Indeterminate (value 2, set by Load when the
	''' selected columns differ) leave the input greyed out.
	''' </summary>
	Private Sub CHG_Alignment_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_Alignment.CheckStateChanged
		If IsInitializing Then Return
		cmbAlignment.Enabled = CHG_Alignment.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Coef_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Coef.CheckStateChanged
		If IsInitializing Then Return
		txtCoef.Enabled = chg_Coef.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NbrTxt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NbrTxt.CheckStateChanged
		If IsInitializing Then Return
		cmbNbrTxt.Enabled = chg_NbrTxt.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Num_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Num.CheckStateChanged
		If IsInitializing Then Return
        txtNum.Enabled = chg_Num.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_numMinNonNul_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NumMinNonNul.CheckStateChanged
		If IsInitializing Then Return
        cmbNumMinNonNul.Enabled = chg_NumMinNonNul.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_MinNonNul_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MinNonNul.CheckStateChanged
		If IsInitializing Then Return
        cmbMinNonNul.Enabled = chg_MinNonNul.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Nbr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Nbr.CheckStateChanged
		If IsInitializing Then Return
        cmbNbr.Enabled = chg_Nbr.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NbrNul_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NbrNul.CheckStateChanged
		If IsInitializing Then Return
        cmbNbrNul.Enabled = chg_NbrNul.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NbrNonNul_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NbrNonNul.CheckStateChanged
		If IsInitializing Then Return
        cmbNbrNonNul.Enabled = chg_NbrNonNul.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub CHG_Format_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_Format.CheckStateChanged
		If IsInitializing Then Return
        cmbFormat.Enabled = CHG_Format.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Largeur_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Largeur.CheckStateChanged
		If IsInitializing Then Return
        txtLargeur.Enabled = chg_Largeur.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub CHG_MASQUER_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_MASQUER.CheckStateChanged
		If IsInitializing Then Return
        cmbMASQUER.Enabled = CHG_MASQUER.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Max_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Max.CheckStateChanged
		If IsInitializing Then Return
        cmbMax.Enabled = chg_Max.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_MaxAbs_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MaxAbs.CheckStateChanged
		If IsInitializing Then Return
        cmbMaxAbs.Enabled = chg_MaxAbs.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_min_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Min.CheckStateChanged
		If IsInitializing Then Return
        cmbMin.Enabled = chg_Min.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NbCar_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NbCar.CheckStateChanged
		If IsInitializing Then Return
		txtNbCar.Enabled = chg_NbCar.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_nom_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_NOM.CheckStateChanged
		If IsInitializing Then Return
		txtNom.Enabled = CHG_NOM.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	
	''' <summary>
	''' Dispatches the toolbar and keyboard commands by name; SELECTION_MINI and SELECTION_MAXI pass
	''' 0 or 1 to Check_All for every control on this form.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		
		' TABLEAUX
		Dim X1(1) As Single
		Dim Y1(1) As Single
		
		
		Select Case c
			
			Case "SELECTION_MINI"
				Check_All(Me, 0)
				
			Case "SELECTION_MAXI"
				Check_All(Me, 1)
				
				
				
				' QUITTER
			Case "QUITTER"
				' Quitting reports 0 to the caller and closes without reading any control, so no
				' column is changed.
				ML_retour = 0
				Me.Close()
				
				' VALIDER
			Case "VALIDER"
				' ML_retour is set to -1 before the changes are applied; exe closes the form
				' itself when it finishes.
				ML_retour = -1
				exe(True)
				
		End Select
	End Sub
	
	''' <summary>
	''' Reads every property checkbox and its input, then walks the selected columns and writes each
	''' checked property that differs from the column's current value. For each box a pair of locals
	''' is kept: an l flag meaning the box is fully checked and a v value taken from the input.
	''' exeok records whether the current column was actually modified, and a modified column raises
	''' ML_retour. The same CheckState.Checked test used by the enable handlers is used here, so
	''' indeterminate boxes are never applied.
	''' </summary>
	Private Sub exe(ByRef funload As Boolean)
		
		Dim f_aff As Short
		
		Dim shortt As Short
		Dim strNum As String
		Dim i As Short
		Dim nt As Short
		Dim exeok As Boolean
		
		Dim lMasquer As Boolean
		Dim lLargeur As Boolean
		Dim lNbCar As Boolean
		Dim lCoef As Boolean
		Dim lFormat As Boolean
		Dim lAlignt As Boolean
		Dim lNom As Boolean
		Dim lNum As Boolean
		
		Dim l_Nbr As Boolean
		Dim l_Som As Boolean
		Dim l_Max As Boolean
		Dim l_Min As Boolean
		Dim l_MinNonNul As Boolean
		Dim l_MaxAbs As Boolean
		Dim l_NumMin As Boolean
		Dim l_NumMax As Boolean
		Dim l_NumMinNonNul As Boolean
		Dim l_NumMaxAbs As Boolean
		
		Dim l_NbrNul As Boolean
		Dim l_NbrTxt As Boolean
		Dim l_NbrNonNul As Boolean
		
		Dim v_masquer As Boolean
        Dim vFormat As String = ""
		Dim vAlignt As CONSTANT.e_alignt_horiz
        Dim vNom As String = ""
		Dim vNum As String = ""
        Dim vLargeur As Short
		Dim vNbCar As Short
		Dim vCoef As Single
		
		Dim v_Nbr As Boolean
		Dim v_Som As Boolean
		Dim v_Max As Boolean
        Dim v_Min As Boolean
		Dim v_MinNonNul As Boolean
		Dim v_MaxAbs As Boolean
		Dim v_NumMin As Boolean
		Dim v_NumMax As Boolean
		Dim v_NumMinNonNul As Boolean
		Dim v_NumMaxAbs As Boolean
		
		Dim v_NbrNul As Boolean
		Dim v_NbrTxt As Boolean
		Dim v_NbrNonNul As Boolean
		
		Dim v_aff As Boolean
		
		Dim v_COMPA As e_comparatif
		Dim v_TxCOMPA As String
		
		
		v_TxCOMPA = ""
		vFormat = ""
		vNum = ""
		
		
        ' A Checked test, not a nonzero test, so Indeterminate (2) counts as not changed.
        lMasquer = (CHG_MASQUER.CheckState = System.Windows.Forms.CheckState.Checked)
		lAlignt = CHG_Alignment.CheckState = System.Windows.Forms.CheckState.Checked
		lNom = (CHG_NOM.CheckState = System.Windows.Forms.CheckState.Checked)
		
        lLargeur = (chg_Largeur.CheckState = System.Windows.Forms.CheckState.Checked)
        ' Width and character count are read through caltxt only when their boxes are checked;
        ' otherwise they stay 0 and are never compared.
        If lLargeur Then vLargeur = caltxt(txtLargeur.Text, True, False)

        lNbCar = (chg_NbCar.CheckState = System.Windows.Forms.CheckState.Checked)
        If lNbCar Then vNbCar = caltxt(txtNbCar.Text, True, False)

        lCoef = (chg_Coef.CheckState = System.Windows.Forms.CheckState.Checked)
        If lCoef Then
            vCoef = caltxt(txtCoef.Text, True, False)
            ' A coefficient that evaluates to 0 is replaced by 1, so typing "0" or leaving the box
            ' empty stores a coefficient of 1, not 0.
            If vCoef = 0 Then vCoef = 1
        End If
		
        lFormat = (CHG_Format.CheckState = System.Windows.Forms.CheckState.Checked)
        If lFormat Then vFormat = cmbFormat.Text
		
        l_Som = (chg_Som.CheckState = System.Windows.Forms.CheckState.Checked)
        ' Yes/no combos are read as True only for index 1; index 0 or no selection gives False.
        If l_Som Then v_Som = (cmbSom.SelectedIndex = 1)
		
        l_Max = (chg_Max.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_Max Then v_Max = (cmbMax.SelectedIndex = 1)
		
        l_Min = (chg_Min.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_Min Then v_Min = (cmbMin.SelectedIndex = 1)
		
        l_MinNonNul = (chg_MinNonNul.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_MinNonNul Then v_MinNonNul = (cmbMinNonNul.SelectedIndex = 1)
		
        l_MaxAbs = (chg_MaxAbs.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_MaxAbs Then v_MaxAbs = (cmbMaxAbs.SelectedIndex = 1)
		
        l_NumMin = (chg_NumMin.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NumMin Then v_NumMin = (cmbNumMin.SelectedIndex = 1)
		
        l_NumMinNonNul = (chg_NumMinNonNul.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NumMinNonNul Then v_NumMinNonNul = (cmbNumMinNonNul.SelectedIndex = 1)
		
        l_NumMax = (chg_NumMax.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NumMax Then v_NumMax = (cmbNumMax.SelectedIndex = 1)
		
        l_NumMaxAbs = (chg_NumMaxAbs.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NumMaxAbs Then v_NumMaxAbs = (cmbNumMaxAbs.SelectedIndex = 1)
		
		
        l_Nbr = (chg_Nbr.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_Nbr Then v_Nbr = (cmbNbr.SelectedIndex = 1)
		
        l_NbrNul = (chg_NbrNul.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NbrNul Then v_NbrNul = (cmbNbrNul.SelectedIndex = 1)
		
        l_NbrTxt = (chg_NbrTxt.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NbrTxt Then v_NbrTxt = (cmbNbrTxt.SelectedIndex = 1)
		
        l_NbrNonNul = (chg_NbrNonNul.CheckState = System.Windows.Forms.CheckState.Checked)
        If l_NbrNonNul Then v_NbrNonNul = (cmbNbrNonNul.SelectedIndex = 1)
		
        ' f_aff is a Short, so the Boolean comparison stores -1 for checked and 0 otherwise; the
        ' later tests only check for nonzero.
        f_aff = (CHG_FTR_Aff.CheckState = System.Windows.Forms.CheckState.Checked)
        If f_aff Then
            v_aff = (cmbFTR_Aff.SelectedIndex = 1)
            ' The condition index from cmbCOMPA is stored directly as an e_comparatif value, so
            ' the combo order filled by IniCmbCondition must match that enumeration.
            v_COMPA = cmbCOMPA.SelectedIndex
            v_TxCOMPA = txtCOMPA.Text
        End If
		
        ' The masquer value is read only here, after the other inputs, but like them only when its
        ' box is checked.
        If lMasquer Then v_masquer = (cmbMASQUER.SelectedIndex = 1)
		
		If lAlignt Then
            'UPGRADE_WARNING: Couldn't resolve default property of object cmbAlignment.SelectedItem.Index. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			Select Case cmbAlignment.SelectedItem.Index
				' The image combo's item indexes start at 1 and follow the order used in Load: 1
				' left, 2 center, 3 right; any other index leaves vAlignt at its default.
				Case 3
					vAlignt = CONSTANT.e_alignt_horiz.right
				Case 1
					vAlignt = CONSTANT.e_alignt_horiz.left
				Case 2
					vAlignt = CONSTANT.e_alignt_horiz.center
			End Select
		End If
		
        If lNom Then vNom = txtNom.Text
		
        lNum = (chg_Num.CheckState = System.Windows.Forms.CheckState.Checked)
        If lNum Then vNum = txtNum.Text
		
		'MAJ DE LA COLONNE SELECTIONNEE
		
		strNum = ""
		' Only entries with the selected flag are touched; the array is scanned from 1, the same
		' range Load uses to fill the controls.
		For i = 1 To NbTabXXX
			If TabXXX(i).selected Then
				exeok = False
				
				'##################
				' Masquer
				If lMasquer And Not (i = 0) Then
                    TabXXX(i).masquer = v_masquer
					exeok = True
				End If
				
				' The title is compared after trimming, so a stored title that differs from the
				' input only by surrounding spaces is not rewritten.
				If (lNom) And Not (Trim(TabXXX(i).Title) = vNom) Then
					TabXXX(i).Title = vNom
					exeok = True
				End If
				
				If (lAlignt) And (TabXXX(i).alignment <> vAlignt) Then
					TabXXX(i).alignment = vAlignt
					exeok = True
				End If
				
				If (lLargeur) And (TabXXX(i).Width <> vLargeur) Then
					TabXXX(i).Width = vLargeur
					exeok = True
				End If
				
				' A character count of 255 or more is silently ignored, leaving the column's
				' length as it was.
				If (lNbCar) And (TabXXX(i).length <> vNbCar) And vNbCar < 255 Then
					TabXXX(i).length = vNbCar
					exeok = True
				End If
				
				If lCoef And (TabXXX(i).coef <> vCoef) Then
					TabXXX(i).coef = vCoef
					exeok = True
				End If
				
				' Columns whose datatype is _enum never take a format from this form, even when
				' the format box is checked.
				If lFormat And (TabXXX(i).Forma <> vFormat) And (TabXXX(i).datatype <> e_datatype._enum) Then
					TabXXX(i).Forma = vFormat
					exeok = True
				End If
				
				' The aggregate flags below (sum, max, min, non-zero min, absolute max, their
				' position variants and the counts) each follow the same compare-then-write rule.
				If l_Som And (TabXXX(i).Som <> v_Som) Then
					TabXXX(i).Som = v_Som
					exeok = True
				End If
				
				If l_Max And (TabXXX(i).max <> v_Max) Then
					TabXXX(i).max = v_Max
					exeok = True
				End If
				
				If l_Min And (TabXXX(i).Min <> v_Min) Then
					TabXXX(i).Min = v_Min
					exeok = True
				End If
				
				If l_MinNonNul And (TabXXX(i).MinNonNul <> v_MinNonNul) Then
					TabXXX(i).MinNonNul = v_MinNonNul
					exeok = True
				End If
				
				If l_MaxAbs And (TabXXX(i).MaxAbs <> v_MaxAbs) Then
					TabXXX(i).MaxAbs = v_MaxAbs
					exeok = True
				End If
				
                If l_NumMax And (TabXXX(i).NumMax <> v_NumMax) Then
                    TabXXX(i).NumMax = v_NumMax
                    exeok = True
                End If

				If l_NumMin And (TabXXX(i).NumMin <> v_NumMin) Then
					TabXXX(i).NumMin = v_NumMin
					exeok = True
				End If
				
				If l_NumMinNonNul And (TabXXX(i).NumMinNonNul <> v_NumMinNonNul) Then
					TabXXX(i).NumMinNonNul = v_NumMinNonNul
					exeok = True
				End If
				
                If l_NumMaxAbs And (TabXXX(i).NumMaxAbs <> v_NumMaxAbs) Then
                    TabXXX(i).NumMaxAbs = v_NumMaxAbs
                    exeok = True
                End If

                If l_Nbr And (TabXXX(i).Nbr <> v_Nbr) Then
                    TabXXX(i).Nbr = v_Nbr
                    exeok = True
                End If
				
				If l_NbrNul And (TabXXX(i).NbrNul <> v_NbrNul) Then
					TabXXX(i).NbrNul = v_NbrNul
					exeok = True
				End If
				
				If l_NbrTxt And (TabXXX(i).NbrTxt <> v_NbrTxt) Then
					TabXXX(i).NbrTxt = v_NbrTxt
					exeok = True
				End If
				
				If l_NbrNonNul And (TabXXX(i).NbrNonNul <> v_NbrNonNul) Then
					TabXXX(i).NbrNonNul = v_NbrNonNul
					exeok = True
				End If
				
				
                ' The number edit applies only to names holding "?" followed later by "="; names
                ' without both are left unchanged.
                If lNum Then
                    strNum = Trim(TabXXX(i).Name)
                    shortt = InStr(strNum, "?")
                    If shortt Then
                        ' The search for "=" starts at the "?" position, so an "=" before the "?"
                        ' is ignored.
                        shortt = InStr(shortt, strNum, "=")
                        If shortt Then
                            ' Everything up to and including the "=" is kept and the new number
                            ' replaces the rest: with name "ABC?NUM_X=5" the "?" is at 4 and the
                            ' "=" at 10, so typing 7 gives "ABC?NUM_X=7". This change does not set
                            ' exeok.
                            TabXXX(i).Name = Microsoft.VisualBasic.Left(strNum, shortt) & vNum
                        End If
                    End If
                End If
				
                ' The three display-filter fields are written together whenever any one of them
                ' differs, so a checked filter box always copies the mode, condition and
                ' comparison text as a unit.
                If f_aff <> 0 AndAlso ((TabXXX(i).Aff_Filtrer <> v_aff) Or (TabXXX(i).Aff_condition <> v_COMPA) Or (TabXXX(i).Aff_comparateur <> v_TxCOMPA)) Then
                    TabXXX(i).Aff_Filtrer = v_aff
                    TabXXX(i).Aff_condition = v_COMPA
                    TabXXX(i).Aff_comparateur = v_TxCOMPA
                    exeok = True
                End If
				
                ' nt counts modified columns; ML_retour is raised as soon as one selected column
                ' actually changed.
                If exeok Then
                    nt += 1
                    ML_retour = True
                End If
			End If
		Next i
		
		' FIN
		Me.Close()
	End Sub
	
	''' <summary>
	''' Same enable pattern as the handlers at the top of the class.
	''' </summary>
	Private Sub chg_NumMax_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NumMax.CheckStateChanged
		If IsInitializing Then Return
        cmbNumMax.Enabled = chg_NumMax.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NumMin_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NumMin.CheckStateChanged
		If IsInitializing Then Return
        cmbNumMin.Enabled = chg_NumMin.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_NumMaxabs_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NumMaxAbs.CheckStateChanged
		If IsInitializing Then Return
        cmbNumMaxAbs.Enabled = chg_NumMaxAbs.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub chg_Som_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Som.CheckStateChanged
		If IsInitializing Then Return
        cmbSom.Enabled = chg_Som.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	''' <summary>
	''' The comparison condition and text are usable only when the display mode is index 1
	''' ("Filtrer"); "Toujours" at index 0 disables them.
	''' </summary>
	Private Sub cmbFTR_Aff_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFTR_Aff.SelectedIndexChanged
		If IsInitializing Then Return
        Dim b As Boolean = (cmbFTR_Aff.SelectedIndex = 1)
        cmbCOMPA.Enabled = b
        txtCOMPA.Enabled = b
	End Sub
	
	''' <summary>
	''' Activated can fire many times while the form is open; iniSS limits the tab restore to the
	''' first activation after each opening.
	''' </summary>
	Private Sub PROP_TAB_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Not iniSS Then
			SSTab_LastTab(Me, Me.SSTab1, False, -1)
			iniSS = True
		End If
	End Sub
	
	''' <summary>
	''' Escape behaves like the quit button: nothing is applied and ML_retour is 0.
	''' </summary>
	Private Sub PROP_TAB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim keyascii As Short = Asc(eventArgs.KeyChar)
		
		' Escape closes the form without applying anything, the same as the quit button.
		If keyascii = System.Windows.Forms.Keys.Escape Then
			xcmd("QUITTER")
		End If
		
		
		' The key is passed back unchanged; a code of 0 would mark the keystroke as handled so the
		' focused control does not receive it.
		eventArgs.KeyChar = Chr(keyascii)
		If keyascii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Builds the toolbar and combos, then seeds the controls from the selected columns and sets
	''' each property checkbox to 0, 1 or 2. For every property, f holds the checkbox state and v
	''' the first selected column's value; the first column sets f to 1 and fills the control, and
	''' each later column sets f to 2 if its value differs from v. Example: two selected columns
	''' with widths 1440 and 2000 show 1440 in txtLargeur with chg_Largeur indeterminate, so
	''' validating without ticking it keeps both widths.
	''' </summary>
	Private Sub PROP_TAB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim f_masquer As Short
		Dim f_alignt As Short
        Dim f_nom As Short
        Dim f_largeur As Short
		Dim f_NbCar As Short
		Dim f_coef As Short
		Dim f_format As Short
		
		Dim f_Som As Short
		Dim f_Max As Short
		Dim f_Min As Short
		Dim f_MinNonNul As Short
		Dim f_MaxAbs As Short
		Dim f_NumMin As Short
		Dim f_NumMax As Short
		Dim f_NumMinNonNul As Short
		Dim f_NumMaxAbs As Short
		
		Dim f_Nbr As Short
		Dim f_NbrNul As Short
		Dim f_NbrTxt As Short
		Dim f_NbrNonNul As Short
		
		Dim f_num As Short
		Dim f_aff As Short
		
		Dim aff As Boolean
		Dim COMPA As e_comparatif
		Dim vTxCOMPA As String = ""
		Dim i As Short
		Dim v_Nbr As Boolean
		Dim v_Som As Boolean
		Dim v_Max As Boolean
		Dim v_Min As Boolean
		Dim v_MinNonNul As Boolean
		Dim v_MaxAbs As Boolean
        Dim v_NumMin As Boolean
		Dim v_NumMax As Boolean
		Dim v_NumMinNonNul As Boolean
		Dim v_NumMaxAbs As Boolean
		
		Dim v_NbrNul As Boolean
		Dim v_NbrTxt As Boolean
		Dim v_NbrNonNul As Boolean
		
        Dim chainedim As String = ""
		Dim vFormat As String = ""
		Dim vAlignt As CONSTANT.e_alignt_horiz
        Dim vMasquer As Short
        Dim vNom As String = ""
        Dim vLargeur As Short
		Dim vNbCar As Short
		Dim vCoef As Single
		Dim vStrNum As String = ""
		Dim symb As Short
		Dim strNum As String = ""
        Dim vNum As String = ""
		Dim mm As Boolean
		Dim ee As Boolean
		Dim tt As Boolean
        Dim vv As Boolean
		Dim j As Short
		
		
        ' The quit image starts the toolbar and the other four images are appended after it in
        ' this order.
        barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgMINI, ICO.imgMINI, True, "")
        barOutilsAjout(imgMAXI, ICO.imgMAXI, False, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		
		Me.imgDEFAUT.Image = ICO.imgDEFAUT.Image
	    Me.ToolTip1.SetToolTip(Me.imgDEFAUT, "largeurs/défaut")

		' CAPTION
        Me.Text = "Propriétés/Colonnes/Table/" & MsgNum(Table_Objet, False)

		' INITIALISATION DES CHAMPS DE SAISIE
		With cmbAlignment
            ' Three alignment items are added; their 1-based positions are the indexes that Load
            ' selects and that exe converts back to left, center and right.
            .ImageList = ICO.ImageList_Plorg.GetOcx()

            With .ComboItems
                .Add(, "LLORG1", "", "LLORG1")
                .Add(, "LLORG4", "", "LLORG4")
                .Add(, "LLORG7", "", "LLORG7")
            End With

		End With
		
		' Index 0 is "Toujours" and index 1 is "Filtrer"; the filter code elsewhere in this form
		' treats only index 1 as filtering.
		With cmbFTR_Aff
			.Items.Add("Toujours")
			.Items.Add("Filtrer")
		End With
        IniCmbCondition(cmbCOMPA)

        ' Starts at 0 so that closing by any path other than VALIDER reports nothing applied.
        ML_retour = 0

        SetupFormRead(Me, "")
		
		' iniLoadForm brackets the combo filling and the checkbox updates below and is cleared
		' only after all checkbox states are set.
		iniLoadForm = True
        CmbLoadMsgRang(cmbFormat, -164, True)
        CmbLoadMsgRang(cmbFormat, -165, False)
        CmbLoadMsgRang(cmbFormat, -166, False)
        CmbLoadMsgRang(cmbFormat, -167, False)
		
		' Each yes/no combo is filled the same way; the code in this form reads index 0 as False
		' and index 1 as True.
		cmb_ini_NONOUI(cmbMASQUER, -999)
		cmb_ini_NONOUI(cmbSom, -999)
		cmb_ini_NONOUI(cmbMax, -999)
		cmb_ini_NONOUI(cmbMin, -999)
		cmb_ini_NONOUI(cmbMinNonNul, -999)
        cmb_ini_NONOUI(cmbMaxAbs, -999)
        cmb_ini_NONOUI(cmbNumMin, -999)
		cmb_ini_NONOUI(cmbNumMinNonNul, -999)
        cmb_ini_NONOUI(cmbNumMax, -999)
        cmb_ini_NONOUI(cmbNumMaxAbs, -999)
		
		cmb_ini_NONOUI(cmbNbr, -999)
		cmb_ini_NONOUI(cmbNbrNul, -999)
		cmb_ini_NONOUI(cmbNbrTxt, -999)
		cmb_ini_NONOUI(cmbNbrNonNul, -999)
		
		
		
		'ALIGNEMENT COEF NUMERO NOM NBCAR FORMAT
		
		'SAUVE LES SELECTIONS ET LES CHECK
		'CHECK = 0 NON CHECKE
		'CHECK = 1 CHECKE
		'CHECK = 2 IDEM
		
		f_masquer = 0
		' Every flag starts at 0, so a property stays unchecked if no column is selected.
		f_alignt = 0
		f_nom = 0
		f_largeur = 0
		f_coef = 0
		f_format = 0
		f_Nbr = 0
		f_Som = 0
		f_Max = 0
		f_Min = 0
		f_MinNonNul = 0
		f_MaxAbs = 0
		f_NumMin = 0
		f_NumMinNonNul = 0
		f_NumMax = 0
		f_NumMaxAbs = 0
		
		f_NbrNul = 0
		f_NbrTxt = 0
		f_NbrNonNul = 0
		
		' The number field is hidden unless at least one selected column's name holds a "?", which
		' makes it visible below.
		chg_Num.Visible = False
        txtNum.Visible = False
		f_num = 0
		
		f_aff = 0
		
		j = 0
		
		' j is 0 until the first selected column is seen, then -1; that switch separates seeding
		' from comparison.
		For i = 1 To NbTabXXX
			If TabXXX(i).selected Then
				' The name is split around "?" and the first "=" after it: "ABC?NUM_X=5" gives
				' vStrNum "NUM_X" as the label and vNum "5" as the editable number.
				strNum = Trim(TabXXX(i).Name)
				symb = InStr(strNum, "?")
				vStrNum = ""
				vNum = ""
				If symb Then
					vStrNum = Mid(strNum, symb + 1)
					symb = InStr(vStrNum, "=")
					If symb Then
						vNum = Mid(vStrNum, symb + 1)
						vStrNum = Microsoft.VisualBasic.Left(vStrNum, symb - 1)
					End If
                    chg_Num.Visible = True
                    txtNum.Visible = True
				End If
				chainedim = chainedim & strNum & " "
				
				' For every later selected column, each property is compared with the values taken
				' from the first one; any difference marks its checkbox indeterminate (2).
				If j Then
					mm = TabXXX(i).alignment <> vAlignt
                    If mm Then f_alignt = 2

                    ' vMasquer here holds the first column's masquer converted to Short, so a True
                    ' value is compared as -1.
                    ee = (TabXXX(i).masquer <> vMasquer)
                    If ee Then f_masquer = 2

                    mm = Trim(TabXXX(i).Title) <> vNom
                    If mm Then f_nom = 2
					
                    mm = TabXXX(i).Width <> vLargeur
                    If mm Then f_largeur = 2
					
                    tt = TabXXX(i).length <> vNbCar
                    If tt Then f_NbCar = 2
					
                    tt = TabXXX(i).coef <> vCoef
                    If tt Then f_coef = 2
					
                    vv = Trim(TabXXX(i).Forma) <> vFormat
                    If vv Then f_format = 2
					
                    tt = TabXXX(i).Som <> v_Som
                    If tt Then f_Som = 2
					
                    tt = TabXXX(i).max <> v_Max
                    If tt Then f_Max = 2

                    tt = TabXXX(i).Min <> v_Min
                    If tt Then f_Min = 2

                    tt = TabXXX(i).MinNonNul <> v_MinNonNul
                    If tt Then f_MinNonNul = 2

                    tt = TabXXX(i).MaxAbs <> v_MaxAbs
                    If tt Then f_MaxAbs = 2

                    tt = TabXXX(i).NumMax <> v_NumMax
                    If tt Then f_NumMax = 2

                    tt = TabXXX(i).NumMin <> v_NumMin
                    If tt Then f_NumMin = 2

                    tt = TabXXX(i).NumMinNonNul <> v_NumMinNonNul
                    If tt Then f_NumMinNonNul = 2

                    tt = TabXXX(i).NumMaxAbs <> v_NumMaxAbs
                    If tt Then f_NumMaxAbs = 2


                    tt = TabXXX(i).Nbr <> v_Nbr
                    If tt Then f_Nbr = 2
					
					tt = TabXXX(i).NbrNul <> v_NbrNul
					If tt Then f_NbrNul = 2
					
					tt = TabXXX(i).NbrTxt <> v_NbrTxt
					If tt Then f_NbrTxt = 2
					
					tt = TabXXX(i).NbrNonNul <> v_NbrNonNul
					If tt Then f_NbrNonNul = 2
                    ' Columns without a "?" in their name leave the number flag untouched.
                    If (vStrNum > "") Then
                        If chg_Num.Text <> vStrNum Then
                            ' When the labels differ but StrLeft accepts both with "NUM_", the
                            ' checkbox caption becomes the generic "Numéros".
                            If StrLeft(vStrNum, "NUM_", False) And StrLeft(chg_Num.Text, "NUM_", False) Then
                                chg_Num.Text = "Numéros"
                            End If
                        End If
                        If Me.txtNum.Text <> vNum Then f_num = 2
                    End If

                    ' The three filter fields are compared as one unit, matching how exe writes
                    ' them together.
                    tt = (TabXXX(i).Aff_Filtrer <> aff) Or (TabXXX(i).Aff_condition <> COMPA) Or (TabXXX(i).Aff_comparateur <> vTxCOMPA)
                    If tt Then f_aff = 2


                Else
                    ' This branch runs once, for the first selected column; its values become the
                    ' reference for the comparisons above.
                    j = -1
                    vAlignt = TabXXX(i).alignment
                    f_alignt = 1
                    ' vMasquer is briefly reused as the alignment item index (1 left, 2 center, 3
                    ' right) before the next lines overwrite it with the masquer value.
                    Select Case TabXXX(i).alignment
                        Case CONSTANT.e_alignt_horiz.right
                            vMasquer = 3
                        Case CONSTANT.e_alignt_horiz.left
                            vMasquer = 1
                        Case CONSTANT.e_alignt_horiz.center
                            vMasquer = 2
                    End Select
                    'si les deux collonnes selectionnées sont de meme alignt on affiche le bon radio button
                    cmbAlignment.SelectedItem = cmbAlignment.ComboItems.Item(vMasquer)
					

					
                    f_masquer = 1
                    ' CShort turns True into -1, so Math.Abs is needed to select combo index 1.
                    vMasquer = CShort(TabXXX(i).masquer)
                    ' The same Abs trick applies to every yes/no combo below: True maps to index 1
                    ' and False to 0.
                    cmbMASQUER.SelectedIndex = Math.Abs(vMasquer)

                    f_nom = 1
                    vNom = Trim(TabXXX(i).Title)
                    txtNom.Text = vNom

                    f_largeur = 1
                    vLargeur = TabXXX(i).Width
                    txtLargeur.Text = vLargeur

                    f_NbCar = 1
                    vNbCar = TabXXX(i).length
                    txtNbCar.Text = vNbCar

                    f_coef = 1
                    vCoef = TabXXX(i).coef
                    txtCoef.Text = vCoef

                    f_format = 1
                    vFormat = Trim(TabXXX(i).Forma)
                    ' The format combo is positioned by matching the trimmed format text.
                    iniIndexCmbStr(cmbFormat, vFormat, -1, False)

                    f_Som = 1
                    v_Som = TabXXX(i).Som
                    cmbSom.SelectedIndex = Math.Abs(-(v_Som))

                    f_Max = 1
                    v_Max = TabXXX(i).max
                    cmbMax.SelectedIndex = Math.Abs(-(v_Max))

                    f_Min = 1
                    v_Min = TabXXX(i).Min
                    cmbMin.SelectedIndex = Math.Abs(-(v_Min))

                    f_MinNonNul = 1
                    v_MinNonNul = TabXXX(i).MinNonNul
                    cmbMinNonNul.SelectedIndex = Math.Abs(-(v_MinNonNul))

                    f_MaxAbs = 1
                    v_MaxAbs = TabXXX(i).MaxAbs
                    cmbMaxAbs.SelectedIndex = Math.Abs(-(v_MaxAbs))

                    f_NumMax = 1
                    v_NumMax = TabXXX(i).NumMax
                    cmbNumMax.SelectedIndex = Math.Abs(-(v_NumMax))

                    f_NumMin = 1
                    v_NumMin = TabXXX(i).NumMin
                    cmbNumMin.SelectedIndex = Math.Abs(-(v_NumMin))

                    f_NumMaxAbs = 1
                    v_NumMaxAbs = TabXXX(i).NumMaxAbs
                    cmbNumMaxAbs.SelectedIndex = Math.Abs(-(v_NumMaxAbs))
                    f_NumMinNonNul = 1
                    v_NumMinNonNul = TabXXX(i).NumMinNonNul
                    cmbNumMinNonNul.SelectedIndex = Math.Abs(-(v_NumMinNonNul))

                    f_Nbr = 1
                    v_Nbr = TabXXX(i).Nbr
                    cmbNbr.SelectedIndex = Math.Abs(-(v_Nbr))

                    f_NbrNul = 1
                    v_NbrNul = TabXXX(i).NbrNul
                    cmbNbrNul.SelectedIndex = Math.Abs(-(v_NbrNul))

                    f_NbrTxt = 1
                    v_NbrTxt = TabXXX(i).NbrTxt
                    cmbNbrTxt.SelectedIndex = Math.Abs(-(v_NbrTxt))

                    f_NbrNonNul = 1
                    v_NbrNonNul = TabXXX(i).NbrNonNul
                    cmbNbrNonNul.SelectedIndex = Math.Abs(-(v_NbrNonNul))

                    ' The checkbox caption shows the part of the name between "?" and "=", and the
                    ' text box shows the part after "=".
                    If (vStrNum > "") Then
                        f_num = 1
                        chg_Num.Text = vStrNum
                        txtNum.Text = vNum
                    End If

                    ' The display mode, condition index and comparison text are loaded together;
                    ' cmbCOMPA is positioned by the stored condition value.
                    f_aff = 1
                    aff = TabXXX(i).Aff_Filtrer
                    cmbFTR_Aff.SelectedIndex = Math.Abs(-(aff))
                    COMPA = TabXXX(i).Aff_condition
                    cmbCOMPA.SelectedIndex = COMPA
                    vTxCOMPA = TabXXX(i).Aff_comparateur
                    txtCOMPA.Text = vTxCOMPA
				End If
				
			End If
		Next i
		
		' Assigning these Short values sets CheckState 0, 1 or 2; the enable handlers above react
		' to them, so indeterminate or unchecked properties start with their inputs disabled.
		CHG_MASQUER.CheckState = f_masquer
		CHG_Alignment.CheckState = f_alignt
		CHG_NOM.CheckState = f_nom
		chg_Largeur.CheckState = f_largeur
		chg_NbCar.CheckState = f_NbCar
		CHG_Format.CheckState = f_format
		chg_Coef.CheckState = f_coef
		chg_Som.CheckState = f_Som
		chg_Max.CheckState = f_Max
		chg_Min.CheckState = f_Min
		chg_MinNonNul.CheckState = f_MinNonNul
		chg_MaxAbs.CheckState = f_MaxAbs
		chg_NumMin.CheckState = f_NumMin
		chg_NumMax.CheckState = f_NumMax
		chg_NumMaxAbs.CheckState = f_NumMaxAbs
		chg_NumMinNonNul.CheckState = f_NumMinNonNul
		chg_Nbr.CheckState = f_Nbr
		chg_NbrNul.CheckState = f_NbrNul
		chg_NbrTxt.CheckState = f_NbrTxt
		chg_NbrNonNul.CheckState = f_NbrNonNul
		chg_Num.CheckState = f_num
		CHG_FTR_Aff.CheckState = f_aff
		
		' lblListCol lists the trimmed name of each selected column, separated by spaces.
		iniLoadForm = False
		
		Me.lblListCol.Text = chainedim
	End Sub
	
	''' <summary>
	''' Closing by any path saves the form setup and the current tab, then clears iniSS so the next
	''' opening restores the tab again.
	''' </summary>
	Private Sub PROP_TAB_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "")
		SSTab_SaveDer(Me, Me.SSTab1, False)
		iniSS = False
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CMN_AppelAide_TabDoc("PROP_COLTAB")
	End Sub
	
	''' <summary>
	''' Only fills the default width 1440 and character count 10; they are applied on validation
	''' only if chg_Largeur and chg_NbCar are checked.
	''' </summary>
	Private Sub imgDEFAUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDEFAUT.Click
		txtLargeur.Text = CStr(1440)
		txtNbCar.Text = CStr(10)
	End Sub
	
	''' <summary>
	''' The four toolbar images each route through xcmd so that the mouse and Escape share one code
	''' path.
	''' </summary>
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("SELECTION_MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("SELECTION_MINI")
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
End Class
