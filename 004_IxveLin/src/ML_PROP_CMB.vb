' Edits the properties of load combinations through a form that runs in one of two modes, chosen
' by show_input: it can change chosen fields across every combination flagged selec_tmp, or it can
' enter one new combination appended after nbcmb. Load builds one checkbox and one text box per
' load case, copies current values in through AffCmb and sets each "change" checkbox, and those
' checkboxes enable or disable their editors. Toolbar clicks, Escape and macro replay in Activated
' all go through xcmd, which sends apply and validate to exe. exe reads the form into the shared
' value fields, then calls ModifCmb on each target combination, which writes only checked
' properties whose value differs.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class ML_PROP_CMB
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by xcmd when the form is being closed, so that the macro loop in Activated stops
    ''' dispatching further actions.
    ''' </summary>
    Dim ExitSub As Boolean


	''' <summary>
	''' Counts the applies that can still be undone; UNDO decrements it and the undo icon is shown
	''' only while it is positive.
	''' </summary>
	Dim N_undo As Short

	Dim IsInitializing As Boolean

	''' <summary>
	''' Each chg flag holds 0 (unchecked), 1 (checked) or 2 (the selected combinations disagree,
	''' which shows as the indeterminate CheckState). After exe assigns a Boolean comparison to it,
	''' the flag holds -1 or 0, and both still test correctly in If and in And with a Boolean.
	''' </summary>
	Dim chgNom As Short
	Dim nom As String
	''' <summary>
	''' chgcoef and coef are indexed 1 to nbcas, so at most 80 load cases fit. Slot 0 is not used.
	''' </summary>
	Dim chgcoef(80) As Short
	''' <summary>
	''' Coefficients parsed from the text boxes by exe; all cases are parsed, but only those with
	''' their chgcoef flag set are written by ModifCmb.
	''' </summary>
	Dim coef(80) As Single
	Dim chgDEPv As Short
	Dim DEPv As Boolean
	Dim chgDEPt As Short
	Dim DEPt As Boolean
	Dim chgDEPe As Short
	Dim DEPe As Boolean
	Dim chgDEPs As Short
	Dim DEPs As Boolean
	Dim chgBARcm As Short
	Dim BARcm As Boolean
	Dim chgBARba As Short
	Dim BARba As Boolean
	Dim chgBARcb As Short
	Dim BARcb As Boolean
	Dim chgCOLOR As Short
	''' <summary>
	''' OLE colour value; it is converted to and from lbl_COLOR.BackColor with ColorTranslator.
	''' </summary>
	Dim color As Integer
	''' <summary>
	''' Index of an existing combination whose values prefill a single new entry. It is only used
	''' when it lies in 1..nbcmb.
	''' </summary>
	Friend nucmb0 As Short

    ''' <summary>
    ''' Each property checkbox enables its editor only while fully checked, so an indeterminate box
    ''' leaves the editor disabled. The change is then recorded with hisCHK.
    ''' </summary>
    Private Sub chg_BARcm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_BARcm.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbBARcm.Enabled = chg_BARcm.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_BARcm)
	End Sub

    Private Sub chg_BARcb_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_BARcb.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbBARcb.Enabled = chg_BARcb.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_BARcb)
	End Sub

    Private Sub chg_BARba_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_BARba.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbBARba.Enabled = chg_BARba.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_BARba)
	End Sub

    Private Sub chg_DEPe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DEPe.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbDEPe.Enabled = chg_DEPe.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_DEPe)
	End Sub

    Private Sub chg_DEPs_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DEPs.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbDEPs.Enabled = chg_DEPs.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_DEPs)
	End Sub

    Private Sub chg_depv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_DEPv.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbDEPv.Enabled = CHG_DEPv.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(CHG_DEPv)
	End Sub

    Private Sub chg_dept_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DEPt.CheckStateChanged
		If IsInitializing Then Exit Sub
		cmbDEPt.Enabled = chg_DEPt.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(chg_DEPt)
	End Sub

    Private Sub chg_nom_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHG_NOM.CheckStateChanged
		If IsInitializing Then Exit Sub
		txtNom.Enabled = CHG_NOM.CheckState = System.Windows.Forms.CheckState.Checked
        hisCHK(CHG_NOM)
	End Sub

    ''' <summary>
    ''' Sets all seven yes/no properties at once. Item 0 is blank, item 1 is "Tout=" with b2s(False)
    ''' and item 2 is "Tout=" with b2s(True), so state becomes -1 (do nothing), 0 (no) or 1 (yes).
    ''' Name, coefficients and colour are left alone.
    ''' </summary>
    Private Sub cmb_CHG_TOUT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_CHG_TOUT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim state As Short
        hisCMB(cmb_CHG_TOUT)
		state = cmb_CHG_TOUT.SelectedIndex - 1
		If state = -1 Then Exit Sub
		' Checking each box also raises its CheckStateChanged handler, which enables the matching
		' combo before its index is set.
		chg_BARcm.CheckState = System.Windows.Forms.CheckState.Checked
		cmbBARcm.SelectedIndex = state
		chg_BARcb.CheckState = System.Windows.Forms.CheckState.Checked
		cmbBARcb.SelectedIndex = state
		chg_BARba.CheckState = System.Windows.Forms.CheckState.Checked
		cmbBARba.SelectedIndex = state
		CHG_DEPv.CheckState = System.Windows.Forms.CheckState.Checked
		cmbDEPv.SelectedIndex = state
		chg_DEPt.CheckState = System.Windows.Forms.CheckState.Checked
		cmbDEPt.SelectedIndex = state
		chg_DEPe.CheckState = System.Windows.Forms.CheckState.Checked
		cmbDEPe.SelectedIndex = state
		chg_DEPs.CheckState = System.Windows.Forms.CheckState.Checked
		cmbDEPs.SelectedIndex = state
	End Sub
	
    ''' <summary>
    ''' Combo changes are only recorded in history here; their values are read later by exe.
    ''' </summary>
    Private Sub cmbBARcm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBARcm.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbBARcm)
    End Sub

    Private Sub cmbBARcb_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBARcb.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbBARcb)
    End Sub

    Private Sub cmbBARba_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBARba.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbBARba)
    End Sub

    Private Sub cmbDEPe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDEPe.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbDEPe)
    End Sub

    Private Sub cmbDEPs_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDEPs.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbDEPs)
    End Sub

    Private Sub cmbdepv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDEPv.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbDEPv)
    End Sub

    Private Sub cmbdept_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDEPt.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbDEPt)
    End Sub

    ''' <summary>
    ''' Text edits are recorded with hisTXT when focus leaves the box, not on each keystroke.
    ''' </summary>
    Private Sub txtNom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNom.Leave
        hisTXT(txtNom)
    End Sub

    Private Sub txtCOEF_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCOEF.Leave
        ' txtCOEF is a control array, so the sender's position gives the load case index minus
        ' one.
        Dim index As Short = txtCOEF.GetIndex(eventSender)
        hisTXT(txtCOEF(index))
    End Sub


    Private Sub chg_Coef_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_COEF.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = chg_COEF.GetIndex(eventSender)
        ' A CheckState of 1 is Checked; the indeterminate value 2 leaves the coefficient box
        ' disabled.
        txtCOEF(index).Enabled = chg_COEF(index).CheckState = 1
        hisCHK(chg_COEF(index))
    End Sub

	''' <summary>
	''' Central dispatcher for every command, whether it comes from a toolbar, a key or a macro. It
	''' records the command with his first and clears ExitSub, so that callers can tell whether the
	''' form was closed by this command.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		Dim sav As Boolean
		hisActivControl(Me)
		his("CMD " & c, False, False)
		
		ExitSub = False
		Select Case c
			
			Case "COLOR"
                ' The colour dialog opens on the current label colour. The colour checkbox is
                ' ticked only when the user picks a different colour, and Cancel leaves everything
                ' unchanged.
                With MainForm.Dia1Color
                    .Color = lbl_COLOR.BackColor
                    If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    Else
                        If lbl_COLOR.BackColor <> .Color Then
                            lbl_COLOR.BackColor = .Color
                            chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
                        End If
                    End If
                End With
			
			Case "UNDO"
				' Each apply adds one undo level; the icon is hidden again once every level has
				' been consumed.
				undo()
				N_undo = N_undo - 1
				imgUNDO.Visible = (N_undo > 0)
                redess()
			
			Case "SELECTION_MINI"
				Check_All(Me, 0)
			
			Case "SELECTION_MAXI"
				Check_All(Me, 1)
			
			Case "QUITTER"
				Me.Close()
				ExitSub = True
			
			Case "APPLIQUER"
				' sav is never set, so it stays False and exe does not close the form, unlike
				' VALIDER.
				exe(sav)
				
				N_undo = N_undo + 1
				imgUNDO.Visible = True
				
                ' In single-input mode the form stays open for the next new combination and its
                ' title shows the next number, nbcmb + 1. Once nbcmb reaches 998 the form closes
                ' instead.
                If show_input = e_show_input.SHOW_SINGLE_INPUT Then
                    If nbcmb < 998 Then
                        Me.Text = MsgNum("#-410#/#-598#", False) & " " & nbcmb + 1
                    Else
                        Me.Close()
                        ExitSub = True
                    End If
                End If
			
			Case "VALIDER"
				exe(True)
				ExitSub = True
			
		End Select
	End Sub

	''' <summary>
	''' Reads the form and writes it to the target combinations. Refresh, recalculation and closing
	''' happen only when at least one combination was counted in il. An invalid name aborts before
	''' anything is written, and funload requests closing afterwards.
	''' </summary>
	Private Sub exe(ByRef funload As Boolean)
		
		Dim i, il As Short
		Dim chg, chgCmb As Boolean
		Dim m As String
		Dim imprim As Boolean
		Dim asterisk As Boolean
		Dim nom_ini As String

        nom_ini = ""
		
		il = 0
		' Recalculation after changes happens only when sys(20) equals 1.
		imprim = (sys(20) = 1)
		
		' When ticked, every selected combination loses its CopiedFromAuto flag, even one whose
		' properties did not change.
		Dim renum As Boolean = chk_ResetFlag_CopieFromAuto.CheckState = System.Windows.Forms.CheckState.Checked
		
		Select Case show_input
			Case e_show_input.SHOW_SELECTED_PROPERTIES
                ' XXX_selec_tmp_LST is called with txtLST before the list is checked. If the list
                ' is blank and no macro is running, the form closes without changes.
                Call XXX_selec_tmp_LST(nbcmb, cmb_cmn, txtLST, True, nbcmb)
                If LTrim(txtLST.Text) = "" And Not macrorun() Then
                    Me.Close()
                    ExitSub = True
                    Exit Sub
                End If
                
                autosav("Modif Combinaisons " & txtLST.Text, "", "", "")
				
				For i = 1 To nbcas
					' Only fully checked boxes count, so properties shown as mixed (indeterminate)
					' stay untouched on every selected combination.
					chgcoef(i) = chg_COEF(i - 1).CheckState = System.Windows.Forms.CheckState.Checked
				Next i
				
				chgNom = chg_NOM.CheckState = System.Windows.Forms.CheckState.Checked
				chgBARcm = chg_BARcm.CheckState = System.Windows.Forms.CheckState.Checked
				chgBARcb = chg_BARcb.CheckState = System.Windows.Forms.CheckState.Checked
				chgBARba = chg_BARba.CheckState = System.Windows.Forms.CheckState.Checked
				chgDEPv = CHG_DEPv.CheckState = System.Windows.Forms.CheckState.Checked
				chgDEPt = chg_DEPt.CheckState = System.Windows.Forms.CheckState.Checked
				chgDEPe = chg_DEPe.CheckState = System.Windows.Forms.CheckState.Checked
				chgDEPs = chg_DEPs.CheckState = System.Windows.Forms.CheckState.Checked
                chgCOLOR = chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
				
			Case e_show_input.SHOW_SINGLE_INPUT ' une cmb unique
                autosav("Créer/Combinaison " & (nbcmb + 1), "", "", "")
				
				' A new combination takes every property from the form, so all flags are forced
				' on.
				chgBARcm = True : chgBARcb = True : chgBARba = True : chgDEPv = True : chgDEPt = True : chgDEPe = True : chgDEPs = True
                chgCOLOR = True
				For i = 1 To nbcas
					chgcoef(i) = True
				Next i
				chgNom = True
		End Select
		
		If chgNom Then
			nom = txtNom.Text
            Dim lettre As String
            Dim nnom As String
			' The first character must be a letter; an empty name skips both checks and is written
			' as empty.
			If nom > "" Then
				lettre = Strings.Left(nom, 1)
				If (lettre < "A" Or lettre > "Z") And (lettre < "a" Or lettre > "z") Then
					affmsg(-77, "nom combinaison", "", "", "")
					txtNom.Focus()
                    Exit Sub
				End If
			End If
            nnom = nom
            ' A trailing "*" asks for automatic numbering. It is removed from the stem and passed
            ' to ModifCmb as the fifth argument, which then appends a two-digit counter.
            If StrRight(nnom, "*", False) Then
                nnom = Strings.Left(nnom, Len(nnom) - 1)
                asterisk = True
            End If
            nom_ini = nnom
			If nom > "" Then
				For i = 1 To Len(nnom)
					lettre = Mid(nnom, i, 1)
					' After the first letter, the stem may contain only letters, digits, "-" and
					' "_". The first bad character is reported and the name box gets focus.
					If (lettre < "A" Or lettre > "Z") And (lettre < "0" Or lettre > "9") And (lettre <> "-") And (lettre <> "_") And (lettre < "a" Or lettre > "z") Then
                        affmsg(-725, lettre, "", "", "")
						txtNom.Focus()
                        Exit Sub
					End If
				Next i
			End If
		End If

        ' The yes/no combos use index 1 for True, which matches AffCmb filling them with
        ' Math.Abs(CInt(value)), since True gives 1 and False gives 0.
        If chgBARcm Then BARcm = cmbBARcm.SelectedIndex = 1
        If chgBARba Then BARba = cmbBARba.SelectedIndex = 1
        If chgBARcb Then BARcb = cmbBARcb.SelectedIndex = 1
        If chgDEPv Then DEPv = cmbDEPv.SelectedIndex = 1
        If chgDEPt Then DEPt = cmbDEPt.SelectedIndex = 1
        If chgDEPe Then DEPe = cmbDEPe.SelectedIndex = 1
        If chgDEPs Then DEPs = cmbDEPs.SelectedIndex = 1
        If chgCOLOR Then color = System.Drawing.ColorTranslator.ToOle(lbl_COLOR.BackColor)
		
		For i = 1 To nbcas
			coef(i) = caltxt(txtCOEF(i - 1).Text, True, False)
		Next i
        ' Numbering continues after the index that CBU_DernierIndice returns for the stem. If it
        ' returns 3 for "ELU", the first renamed combination becomes "ELU04" and the next "ELU05".
        Dim indice As Short = CBU_DernierIndice(nom_ini)

		Select Case show_input
			Case e_show_input.SHOW_SELECTED_PROPERTIES
                Dim j As Short
				il = 0
                For j = 1 To nbcmb
                    If cmb_cmn(j).selec_tmp Then
                        ModifCmb(chg, chgCmb, indice, il, asterisk, j, nom_ini)
                        ' renum here is the checkbox value, not the asterisk flag passed to
                        ' ModifCmb.
                        If renum Then cmb_tab(j).CopiedFromAuto = False
                    End If
                Next j
                
                m = ""
                If il = 0 Then
                    m = "aucune combinaison modifiée,"
                Else
                    m = il & " combinaisons modifiées"
                    ' DonModif(-1) is called only when at least one combination actually changed.
                    DonModif(-1)
                End If
                MainMESSAGE(m, False)
				his("' " & m, False, False)
				
			Case e_show_input.SHOW_SINGLE_INPUT ' une cmb unique
                ' The count is raised before ModifCmb, so the new combination takes the next free
                ' slot.
                nbcmb = nbcmb + 1
                ModifCmb(chg, chgCmb, indice, il, asterisk, nbcmb, nom_ini)
                cmb_tab(nbcmb).CopiedFromAuto = False
                ' il is forced to 1 so that refresh and recalculation run even if no value
                ' differed from what the slot already held.
                il = 1
		End Select

		If il > 0 Then
			If imprim Then
				' mllectu runs before calculML on each recalculation.
				mllectu()
				calculML(False, False, False)
			End If
			If ML_Tab_cmb.Visible Then redess()
		End If

        If funload Then
            Me.Close()
        ElseIf il > 0 And ML_Tab_cmb.Visible Then
            ' Apply without closing refreshes the combination table only when something changed
            ' and the table is shown.
            Aff_TabCmb()
		End If
		
	End Sub

	''' <summary>
	''' Applies the shared value fields to combination nucmb, keeping chg (anything changed) and
	''' chgCmb (coefficients changed) per call. nbmodif is raised once per changed combination and
	''' ML_retour is set to -1. indice is ByRef so that numbering continues across successive calls.
	''' </summary>
	Sub ModifCmb(ByRef chg As Boolean, ByRef chgCmb As Boolean, ByRef indice As Short, ByRef nbmodif As Short, ByRef renum As Boolean, ByRef nucmb As Short, ByRef nom_ini As String)
        
		chg = False
		chgCmb = False

        ' nom
        If chgNom Then
            Dim n As String
            If renum Then
                ' The counter is raised for every combination processed while numbering is on,
                ' whether or not its name ends up different.
                indice = indice + 1
                n = nom_ini & VB6.Format(indice, "00")
            Else
                n = nom_ini
            End If
            If ncmb(nucmb) <> n Then
                ncmb(nucmb) = n
                chg = True
            End If
        End If

        ' les coefs
        CBU_Get_Coefs(nucmb)
        Dim icas As Short
        For icas = 1 To nbcas
            If (chgcoef(icas)) And coef(icas) <> CombCoefs(icas) Then
                CombCoefs(icas) = coef(icas)
                chgCmb = True : chg = True
            End If
        Next
        If chgCmb Then CBU_Set_Coefs(nucmb)

        ' les propriétés
        With cmb_tab(nucmb)
            ' Each property is written only when its flag is set and the stored value differs, so
            ' unchanged combinations are not counted.
            If chgBARcm And (.BARcm <> BARcm) Then .BARcm = BARcm : chg = True
            If chgBARcb And (.BARcb <> BARcb) Then .BARcb = BARcb : chg = True
            If chgBARba And (.BARba <> BARba) Then .BARba = BARba : chg = True
            If chgDEPv And (.DEPv <> DEPv) Then .DEPv = DEPv : chg = True
            If chgDEPt And (.DEPt <> DEPt) Then .DEPt = DEPt : chg = True
            If chgDEPe And (.DEPe <> DEPe) Then .DEPe = DEPe : chg = True
            If chgDEPs And (.DEPs <> DEPs) Then .DEPs = DEPs : chg = True
            If chgCOLOR And (.Color <> color) Then .Color = color : chg = True
        End With

        If chg Then
            nbmodif = nbmodif + 1
            ML_retour = -1
        End If

	End Sub

	''' <summary>
	''' While NbNivmac is positive, each saisieDon call fills xi and xac, and the form replays them
	''' by kind: checkbox, text, combo, a command for xcmd, or anything else for cmdcmn. The loop
	''' stops early once xcmd has closed the form.
	''' </summary>
	Private Sub ML_PROP_CMB_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		xaX = 1000
		inisaisie()
		
        Do While NbNivmac > 0
            Dim vocal As Boolean = False
            saisieDon(vocal)
            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK"
                        chk_activate(Me)
                    Case "TXT"
                        Select Case xac(2)
                            Case "LST"
                                ' The combination list box gets its own text input through
                                ' I_txtline; every other text box goes through txt_activate.
                                I_txtline(txtLST)
                            Case Else
                                txt_activate(Me)
                        End Select
                    Case "CMB"
                        cmb_activate(Me)
                    Case "CMD"
                        xcmd(xac(2))
						If ExitSub Then Exit Sub
                    Case Else
                        cmd = xac(1)
                        cmdcmn("")
                End Select
            End If
        Loop


	End Sub

    Private Sub ML_PROP_CMB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Escape acts as the quit button.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub


	''' <summary>
	''' Builds the toolbar and combos, lays out one checkbox and text box per load case, prefills
	''' values according to the mode, then sizes the form. iniLoadForm stays True for the whole
	''' load.
	''' </summary>
	Private Sub ML_PROP_CMB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim ko As String
        Dim nbcmbsel As Short
		Dim nbIND As Short
		
        nom = ""

        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout(imgMINI, .imgMINI, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, False, "")
            barOutilsAjout(imgUNDO, .imgUNDO, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        img_prevCOLOR.Image = .imgPETIT_MOINS.Image
        img_nextCOLOR.Image = .imgPETIT_PLUS.Image
        End With

		imgUNDO.Visible = False
		N_undo = 0
		ML_retour = 0
		iniLoadForm = True
		
		With cmb_CHG_TOUT.Items
			.Add("")
			.Add("Tout=" & b2s(False, ""))
			.Add("Tout=" & b2s(True, ""))
		End With
		
		' Each yes/no combo is filled by cmb_ini_NONOUI, which exe and AffCmb rely on for index 0
		' meaning no and index 1 meaning yes.
		cmb_ini_NONOUI(Me.cmbBARcm, -999)
		cmb_ini_NONOUI(Me.cmbBARcb, -999)
		cmb_ini_NONOUI(Me.cmbBARba, -999)
		cmb_ini_NONOUI(Me.cmbDEPv, -999)
		cmb_ini_NONOUI(Me.cmbDEPt, -999)
		cmb_ini_NONOUI(Me.cmbDEPe, -999)
		cmb_ini_NONOUI(Me.cmbDEPs, -999)
		
		Dim lon, largcal, toplgn1 As Single
		' Positions are computed in twips and converted back to pixels, starting from the
		' designer-placed controls of case 1.
		Dim cl1 As Single = VB6.PixelsToTwipsX(chg_COEF(0).Left)
		Dim cl3 As Single = cl1
		Dim cl2 As Single
		Dim es, dc As Single
		
		With Me.txtCOEF(0)
			cl2 = VB6.PixelsToTwipsX(.Left)
			es = VB6.PixelsToTwipsY(.Height)
			dc = VB6.PixelsToTwipsY(.Top)
			largcal = VB6.PixelsToTwipsX(.Left + .Width)
		End With
		toplgn1 = dc
		nbIND = 1
		
		Dim nbc As Short = 1
        Dim icas As Short
		Dim t As String
        ' Cases are laid out in columns of 15 rows spaced by 1.2 box heights. With nbcas = 20,
        ' cases 1 to 15 fill the first column and case 16 starts a new column, one text-box right
        ' edge further right, at the top row.
        For icas = 2 To nbcas
            chg_COEF.Load(icas - 1)
            txtCOEF.Load(icas - 1)
            If nbc = 15 Then
                nbIND = nbIND + 1 : nbc = 1
                cl1 = cl1 + largcal
                cl2 = cl2 + largcal
                dc = toplgn1
            Else
                nbc = nbc + 1
                dc = dc + es * 1.2
            End If
            ' lon tracks the lowest box bottom and sets the form height. With a single case the
            ' loop never runs, lon stays 0 and the height comes from es alone.
            lon = maxi(dc + es, lon)
            With Me.chg_COEF(icas - 1)
                .Visible = True
                .Top = VB6.TwipsToPixelsY(dc)
                .Left = VB6.TwipsToPixelsX(cl1)
            End With
            With Me.txtCOEF(icas - 1)
                .Visible = True
                .Top = VB6.TwipsToPixelsY(dc)
                .Left = VB6.TwipsToPixelsX(cl2)
            End With
        Next icas
		
        Dim nwind As Short = 0
		Dim nappuiINT As Short = 0
		Dim nseisme As Short = 0
        Dim temp As Short = 0
		Dim npf As Short = 0
		Dim nELU As Short = 0
		
        For icas = 1 To nbcas
            chgcoef(icas) = False
            t = ncas(icas)
            ' Unnamed cases get a label by their nat type. Some types also carry their own running
            ' count, so the second unnamed wind case shows "(VENT2)".
            If t = "" Then
                Select Case nat(icas)
                    Case e_CaseType.RDM
                        t = "(RDM)"
                    Case e_CaseType.PERM
                        npf = npf + 1
                        t = "(PERM " & npf & ")"
                    Case e_CaseType.SNOW
                        t = "(NEIGE)"
                    Case e_CaseType.ACC
                        t = "(N ACC)"
                    Case e_CaseType.WIND
                        nwind = nwind + 1
                        t = "(VENT" & nwind & ")"
                    Case e_CaseType.TEMP
                        temp = temp + 1
                        t = "(temp" & temp & ")"
                    Case e_CaseType.PR
                        nappuiINT = nappuiINT + 1
                        t = "(PONT" & nappuiINT & ")"
                    Case e_CaseType.EX1, e_CaseType.EX2
                        nseisme = nseisme + 1
                        t = "(EXPL" & nseisme & ")"
                    Case e_CaseType.ELU
                        nELU = nELU + 1
                        t = "(POND" & nELU & ")"
                    Case Else
                        t = "(type????)"
                End Select
            Else
                With cha_tab(icas)
                    ' A named case whose nucasINI is nonzero shows that value in parentheses after
                    ' the name.
                    If .nucasINI Then t = t & "(" & .nucasINI & ")"
                End With
            End If
            chg_COEF(icas - 1).Text = icas & " " & t
            With cha_tab(icas)
                ToolTip1.SetToolTip(chg_COEF(icas - 1), tcas(icas))
                If SteelCode = e_GARBEROSteelCode.EC Then
                    ' Under the EC steel code, the coefficient tooltip shows the case's psi0, psi1
                    ' and psi2 values.
                    ToolTip1.SetToolTip(txtCOEF(icas - 1), ChgComma("PSI0=" & .psi0 & " PSI1=" & .psi1 & " PSI2=" & .psi2, "", "", "", "", "", ""))
                End If
            End With
            ' The tag is built from the case name, or from its number when the name is empty.
            txtCOEF(icas - 1).Tag = "COEF_" & IIf(ncas(icas) > "", ncas(icas), icas)
        Next icas

		chgNom = 0
		Dim cmbIni As Boolean = False
		nbcmbsel = 0
		If show_input = e_show_input.SHOW_SELECTED_PROPERTIES Then
            Dim i As Short
            For i = 1 To nbcmb
                cmb_cmn(i).exist = True
                If cmb_cmn(i).selec_tmp Then
                    ' The first selected combination fills the form and sets cmbIni. Every later
                    ' one only turns a flag to 2 where its value differs, so a property stays
                    ' checked only when all selected combinations agree.
                    AffCmb(i, cmbIni)
                    ' Counts selected combinations flagged CopiedFromAuto; the reset checkbox
                    ' appears only when there is at least one.
                    If cmb_tab(i).CopiedFromAuto Then nbcmbsel = nbcmbsel + 1
                End If
            Next i
            txtLST.Text = XXX_lst_selec_tmp(nbcmb, cmb_cmn)
		Else 'show_input = SHOW_SINGLE_INPUT
			txtNom.Text = NomCmbDef
			' Prefills from combination nucmb0 when it is in range. If StrDelRightNum changes its
			' name, the result plus "*" is proposed, so applying goes through the numbering path.
			If 0 < nucmb0 And nucmb0 <= nbcmb Then
				AffCmb(nucmb0, cmbIni)
                ko = ncmb(nucmb0)
                ko = StrDelRightNum(ko)
                If ko <> ncmb(nucmb0) Then txtNom.Text = ko & "*"
			End If
			chgNom = 1
            For icas = 1 To nbcas
                chgcoef(icas) = 1
            Next icas
			chgBARcm = 1 : chgBARcb = 1 : chgBARba = 1 : chgDEPv = 1 : chgDEPt = 1 : chgDEPe = 1 : chgDEPs = 1
            chgCOLOR = 1
		End If
		' The 0/1/2 flags map directly to Unchecked, Checked and Indeterminate. The assignments
		' also raise the checkbox handlers, which set each editor's enabled state.
		chg_NOM.CheckState = chgNom
		
        For icas = 1 To nbcas
            chg_COEF(icas - 1).CheckState = chgcoef(icas)
        Next icas
		
		chg_BARcm.CheckState = chgBARcm
		chg_BARcb.CheckState = chgBARcb
		chg_BARba.CheckState = chgBARba
		CHG_DEPv.CheckState = chgDEPv
		chg_DEPt.CheckState = chgDEPt
		chg_DEPe.CheckState = chgDEPe
        chg_DEPs.CheckState = chgDEPs
        chg_Color.CheckState = chgCOLOR
        ' In single-input mode with no valid nucmb0, color keeps its default value.
        lbl_COLOR.BackColor = System.Drawing.ColorTranslator.FromOle(color)

        Dim limit As Boolean = show_input = e_show_input.SHOW_SELECTED_PROPERTIES
		
		txtLST.Visible = limit
		lblLST.Visible = limit
        imgAPPLIQUER.Visible = True
        ' In BL mode, while BL_Lock_ValPTQ is set and assUTI is not empty, both validate and apply
        ' are hidden, which leaves the form read-only.
        If (rac = "BL") And BL_Lock_ValPTQ And (assUTI > "") Then
            imgVALIDER.Visible = False
            imgAPPLIQUER.Visible = False
        End If
		txtLST.Visible = limit
		lblLST.Visible = limit
		imgMINI.Visible = limit
		imgMAXI.Visible = limit
		' Selection tools and the list box apply only to multi-selection mode.
		chk_ResetFlag_CopieFromAuto.Visible = (nbcmbsel > 0 And limit)
        Select Case nbcmbsel
            Case Is > 1
                ko = nbcmbsel & " combinaisons proviennent du calcul auto"
            Case Else
                ko = nbcmbsel & " combinaison provient du calcul auto"
        End Select
        ToolTip1.SetToolTip(chk_ResetFlag_CopieFromAuto, ko)

        If show_input = e_show_input.SHOW_SINGLE_INPUT Then
            Me.Text = "#-410#/#-598#" & " " & nbcmb + 1
        Else
            Me.Text = "#-495#/#-598"
        End If
        SetupFormRead(Me, "")

		' The height allows two box heights below the lowest row. The width covers either the last
		' coefficient column or the property combos, whichever reaches further right.
		Me.Height = (VB6.TwipsToPixelsY(lon + es * 2))

		Dim x1 As Single = VB6.PixelsToTwipsX(Me.cmbBARcm.Left + Me.cmbBARcm.Width) + cl3
        Me.Width = VB6.TwipsToPixelsX(maxi(cl1 + largcal, x1))
		iniLoadForm = False
	End Sub


	''' <summary>
	''' On the first call (ini False) it copies combination nucmb into the value fields and editors,
	''' marks everything as checked and sets ini to True. On later calls it only compares with those
	''' stored values, and each difference turns the flag to 2.
	''' </summary>
	Sub AffCmb(ByRef nucmb As Short, ByRef ini As Boolean)

        CBU_Get_Coefs(nucmb)
        Dim icas As Short
        With cmb_tab(nucmb)
            If ini Then
                ' nom
                If nom <> ncmb(nucmb) Then chgNom = 2
                ' les coefs
                For icas = 1 To nbcas
                    If coef(icas) <> CombCoefs(icas) Then chgcoef(icas) = 2
                Next icas
                ' les propriétés
                If .BARcm <> BARcm Then chgBARcm = 2
                If .BARcb <> BARcb Then chgBARcb = 2
                If .BARba <> BARba Then chgBARba = 2
                If .DEPv <> DEPv Then chgDEPv = 2
                If .DEPt <> DEPt Then chgDEPt = 2
                If .DEPe <> DEPe Then chgDEPe = 2
                If .DEPs <> DEPs Then chgDEPs = 2
                If .Color <> color Then chgCOLOR = 2
            Else
                ' nom
                chgNom = 1
                nom = ncmb(nucmb)
                txtNom.Text = nom
                ' les coefs
                For icas = 1 To nbcas
                    chgcoef(icas) = 1
                    coef(icas) = CombCoefs(icas)
                    ' A zero coefficient is shown as an empty box.
                    txtCOEF(icas - 1).Text = IIf(coef(icas) <> 0, coef(icas), "")
                Next icas
                ' les propriétés
                chgBARcm = 1 : BARcm = .BARcm : cmbBARcm.SelectedIndex = Math.Abs(CInt(BARcm))
                chgBARba = 1 : BARba = .BARba : cmbBARba.SelectedIndex = Math.Abs(CInt(BARba))
                chgBARcb = 1 : BARcb = .BARcb : cmbBARcb.SelectedIndex = Math.Abs(CInt(BARcb))
                chgDEPv = 1 : DEPv = .DEPv : cmbDEPv.SelectedIndex = Math.Abs(CInt(DEPv))
                chgDEPt = 1 : DEPt = .DEPt : cmbDEPt.SelectedIndex = Math.Abs(CInt(DEPt))
                chgDEPe = 1 : DEPe = .DEPe : cmbDEPe.SelectedIndex = Math.Abs(CInt(DEPe))
                chgDEPs = 1 : DEPs = .DEPs : cmbDEPs.SelectedIndex = Math.Abs(CInt(DEPs))
                ' The colour is only stored here; Load later copies it into lbl_COLOR.
                chgCOLOR = 1 : color = .Color
                ini = True
            End If
        End With
	End Sub
	
	Private Sub ML_PROP_CMB_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form's setup is saved with SetupFormSave before the form is disposed.
        SetupFormSave(Me, "")
		Me.Dispose()
    End Sub
	
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        ' The help topic is chosen by the interface language.
        CHMcmn("GenComb", Langue_Interface.Value & "_MEL_CMB")
	End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("SELECTION_MAXI")
	End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("SELECTION_MINI")
	End Sub
	
	
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
    Private Sub imgUNDO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNDO.Click
		xcmd("UNDO")
	End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub

    Private Sub txtLST_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLST.Leave
        hisTXT(txtLST)
    End Sub


    ''' <summary>
    ''' Stepping through the basic colours marks the colour as changed. Unlike the dialog, it does
    ''' so even when the result is the colour already shown.
    ''' </summary>
    Private Sub img_prevCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
        With lbl_COLOR
            .BackColor = BasicColors_PrevColor(.BackColor)
            chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
        End With
    End Sub
    Private Sub img_nextCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
        With lbl_COLOR
            .BackColor = BasicColors_NextColor(.BackColor)
            chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
        End With
    End Sub
    ''' <summary>
    ''' Clicking the colour swatch opens the colour dialog through the COLOR command.
    ''' </summary>
    Private Sub lbl_COLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_COLOR.Click
        xcmd("COLOR")
    End Sub
End Class
