' Loads the BL02 form's controls from the qval(2, n) value table and the pied record, and reacts
' to the user's edits. Each value has a paired check box: affiche fills values through the affi*
' helpers, which clear the box and disable the input when Vimpose(n) is false, and ticking a box
' later re-enables that input. Change handlers return at once while IsInitializing is set and
' otherwise call VerifAuto. Image buttons save the pressed mouse button in DerButtonMouse on
' MouseDown so that the Click that follows can choose its command, and command buttons pass a text
' command to xcmd.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class BL02
    Inherits System.Windows.Forms.Form

    'Cette page est fortement similaire à un pied de rive.
    Public WithEvents cmbRaidART_Position As System.Windows.Forms.ComboBox
    Public WithEvents lblRaidART_Position As System.Windows.Forms.Label

    'Changement d'option
    Private Sub cmb_SensCrosses_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_SensCrosses.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbTIG_ModeFlexion_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_ModeFlexion.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
        xcmd(("TAB_ATT"))
    End Sub
    Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so dividing by
        ' &H100000 gives 1, 2 or 4. For example, Right gives &H200000 \ &H100000 = 2. That code is
        ' stored for the Click handlers.
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd((BL_module_interface.cmd_icoPROPSAVE()))
    End Sub
    Private Sub cmbPOTEAU_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOTEAU_mat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmdSECTION_POTEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_POTEAU.Click
        xcmd(("SECTION_POTEAU"))
    End Sub
    Private Sub imgEFF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEFF.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgSEC_POTEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_POTEAU.Click
        xcmd(("SECTION_POTEAU"))
    End Sub
    Private Sub imgSEC_POTEAU_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_POTEAU_Moins.Click

        ' WinForms raises MouseDown before Click, so DerButtonMouse already holds this press.
        ' Right goes to the first section and left to the previous one. Any other button matches
        ' no case and sends nothing.
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd(("SECTION_POTEAU_PREM"))
            Case CONSTANT.e_MouseButton.LEFT
                xcmd(("SECTION_POTEAU_PREC"))
        End Select
    End Sub
    Private Sub imgSEC_POTEAU_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_POTEAU_Moins.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgSEC_POTEAU_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_POTEAU_Plus.Click

        ' This mirrors the minus button: right goes to the last section and left to the next one.
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd(("SECTION_POTEAU_DERN"))
            Case CONSTANT.e_MouseButton.LEFT
                xcmd(("SECTION_POTEAU_SUIV"))
        End Select
    End Sub
    Private Sub imgSEC_POTEAU_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_POTEAU_Plus.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Sets the AutoVerif flag in slot 2 of OptAffAtt before calling chkAutoVerif_Click.
        OptAffAtt(2).AutoVerif = False
        chkAutoVerif_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(2).AutoVerif = True
        chkAutoVerif_Click()
    End Sub

    ''' <summary>
    ''' Copies stored values into every editable control. Values marked mm are shown as the stored
    ''' value times ten.
    ''' </summary>
    Private Sub affiche()
        Dim i As Short
        Dim ii As Short
        Dim iii As Short
        Dim iv As Short
        Dim Initial As Boolean
        ' The previous iniLoadForm is saved and put back at the end instead of being reset to
        ' False, so a caller that had already raised it keeps it raised.
        Initial = iniLoadForm 'Chgt du 200506
        iniLoadForm = True
        affiQvalmm(txtHPLA, chkHPLA, 1)
        affiQvalmm(txtLPLA, chkLPLA, 2)
        AffiQcmbvalmm(cmbEPLA, chkEPLA, 3, False)
        AffiQcmb(cmbTIG_DIA, chkDIABOU, 5)
        AffiCmb(cmbTIG_CLS, 6)
        affiQvalmm(txtLTIG, chkLTIG, 23)
        ' Index 1 is chosen only when the stored value is exactly 1.5. Any other value, including
        ' zero, selects index 0.
        Me.cmbTIG_ADHERENCE.SelectedIndex = IIf(qval(2, 22) = 1.5, 1, 0) 'Chgt du 040606
        IniLstEp(cmbEPRE, pied.PRE_e * 10, 0, 0, False, False)

        'récupération du rapport de préQualif.
        iniCHK((chk_Verif_PLA_soudable), pied.Verif_PLA_soudable)
        ' TIG.typ counts from 1 and the combo counts from 0, so typ 1 selects the first item.
        cmbTIG_TYP.SelectedIndex = pied.TIG.typ - 1 'Chgt du 110606
        ' The absolute value is used, so a negative FlexionMode selects the same item as its
        ' positive counterpart.
        cmbTIG_ModeFlexion.SelectedIndex = Math.Abs(pied.TIG.FlexionMode) 'Chgt du 130606
        iniCHK(chkTIG_PRE_NoShear, pied.TIG.PRE_NoShear)
        ' For a numeric field, Nothing is zero, so an unset direction defaults to 1 before it is
        ' matched in the combo.
        If pied.TIG.SensCrosses = Nothing Then pied.TIG.SensCrosses = 1 'Chgt du 040606
        Cmb_ListIndex_ItemData(cmb_SensCrosses, pied.TIG.SensCrosses, -2)
        IniLstEp(cmb_EpCalage, DBLval(valDIM((pied.Calage_Ep), False, False)), 0, 0, False, True)
        IniLstEp(cmb_EpPlaquette, DBLval(valDIM((pied.Plaquette_Ep), False, False)), 0, 0, False, True)

        'BECHE
        affiQvalmm(txtLBECHE, chkLBECHE, 34)
        profcar(gamBECHE, refBECHE, BCH_sec_tmp.nuprf, BCH_sec_tmp.car, BCH_sec_tmp.pro, 0)
        aff_sec_BECHE()
        iniCHK(chk_BCH_NoVerif_DIM, Beche_NoVerif_DIM)

        If BL2_encas Then
            ' When both slot 8 and slot 13 are zero, slot 8 is set to 1 in qval itself. This
            ' forces the first layout, and the change stays in the table after the form is shown.
            If qval(2, 8) = Nothing And qval(2, 13) = Nothing Then qval(2, 8) = 1
            ' The layout chooses the block of slots that is read. When slot 8 is non-zero, NBTIG,
            ' COTL and COTT come from 9, 10 and 11, and COTM from 12. Otherwise they come from 14,
            ' 15 and 16, and COTM is not loaded.
            If qval(2, 8) <> Nothing Then
                ii = 9
                affiQvalmm(txtCOTM, chkCOTM, 12)
                OptPOS(0).Checked = True 'Chgt du 070606
            Else
                ii = 14
                OptPOS(1).Checked = True 'Chgt du 070606
            End If
            AffiQcmb(cmbNBTIG, chkNBTIG, ii)
            affiQvalmm(txtCOTL, chkCOTL, ii + 1)

            affiQvalmm(txtCOTT, chkCOTT, ii + 2)

        Else
            ' Without BL2_encas, only the single COTT0 value in slot 21 is loaded.
            affiQvalmm(txtCOTT0, chkCOTT0, 21)
        End If
        'rebarbe arriere raid
        For i = 0 To 1
            ' The two stiffeners use blocks of slots six apart. Index 0 reads flag 41, height 43
            ' and thickness 44. Index 1 reads 47, 49 and 50.
            ii = i * 6
            If qval(2, 41 + ii) = 1 Then
                Me.chkRAID(i).CheckState = System.Windows.Forms.CheckState.Checked
                ' iv follows the VB6 convention of True as -1 and False as 0. Only the test
                ' against zero is used.
                iv = -1
            Else
                Me.chkRAID(i).CheckState = System.Windows.Forms.CheckState.Unchecked
                iv = 0
            End If
            Me.txtHRAID(i).Enabled = (iv <> 0)
            Me.chKHRAID(i).Enabled = (iv <> 0)
            Me.cmbERAID(i).Enabled = (iv <> 0)
            Me.chkERAID(i).Enabled = (iv <> 0)
            ' The Enabled values set just above can still be overridden here: the helpers disable
            ' the input when Vimpose is false for that slot.
            affiQvalmm(txtHRAID(i), chKHRAID(i), 43 + ii)
            AffiQcmbvalmm(cmbERAID(i), chkERAID(i), 44 + ii, True)
        Next

        iniLoadForm = Initial 'Chgt du 200506
    End Sub
    Private Sub AffiQcmbvalmm(ByRef cmb As System.Windows.Forms.ComboBox, ByRef chk As System.Windows.Forms.CheckBox, ByRef i As Short, ByRef ZéroPermis As Boolean)

        ' The stored value times ten is passed to IniLstEp, and the fifth argument is the negation
        ' of ZéroPermis.
        Call IniLstEp(cmb, qval(2, i) * 10, 0, 0, Not ZéroPermis, False)
        ' Enabled is changed only when the value is not imposed. Otherwise the combo keeps
        ' whatever state it already had.
        If (Not Vimpose(i)) Then
            chk.CheckState = System.Windows.Forms.CheckState.Unchecked
            cmb.Enabled = False
        Else
            chk.CheckState = System.Windows.Forms.CheckState.Checked
        End If

    End Sub
    Private Sub AffiCmb(ByRef cmb As System.Windows.Forms.ComboBox, ByRef i As Short)
        Dim li As Short

        Dim str As String
        ' The value is turned into text and compared with each item's text, so the match depends
        ' on the exact formatting. For example, 8.8 has to match an item that reads exactly like
        ' the text ChgComma returns.
        str = ChgComma(CStr(qval(2, i)), "", "", "", "", "", "")
        For li = 0 To cmb.Items.Count - 1
            If CStr(cmb.Items(li).ToString) = str Then
                cmb.SelectedIndex = li
                Exit Sub
            End If
        Next li

        'aucune sélection
        cmb.SelectedIndex = 0

    End Sub
    Private Sub AffiQcmb(ByRef cmb As System.Windows.Forms.ComboBox, ByRef chk As System.Windows.Forms.CheckBox, ByRef i As Short)
        Dim li As Short
        Dim str As String

        ' A zero value skips the search. The selection is also left unchanged when no item
        ' matches, unlike AffiCmb.
        If qval(2, i) <> Nothing Then
            str = VB6.Format(qval(2, i))
            For li = 0 To cmb.Items.Count - 1
                If CStr(cmb.Items(li).ToString) = str Then
                    cmb.SelectedIndex = li
                    Exit For
                End If
            Next li
        End If
        If (Not Vimpose(i)) Then
            chk.CheckState = System.Windows.Forms.CheckState.Unchecked
            cmb.Enabled = False
        Else
            chk.CheckState = System.Windows.Forms.CheckState.Checked
        End If

    End Sub
    Private Sub affiQval(ByRef txt As System.Windows.Forms.TextBox, ByRef chk As System.Windows.Forms.CheckBox, ByRef i As Short)

        ' A zero value leaves the text box as it was instead of writing "0".
        If qval(2, i) <> Nothing Then txt.Text = VB6.Format(qval(2, i))
        If (Not Vimpose(i)) Then
            chk.CheckState = System.Windows.Forms.CheckState.Unchecked
            txt.Enabled = False
        Else
            chk.CheckState = System.Windows.Forms.CheckState.Checked
        End If

    End Sub
    Private Sub affiQvalmm(ByRef txt As System.Windows.Forms.TextBox, ByRef chk As System.Windows.Forms.CheckBox, ByRef i As Short)

        ' The stored value times ten is written as text, so 2.5 shows as "25". Zero leaves the
        ' existing text.
        If qval(2, i) <> Nothing Then txt.Text = CStr(qval(2, i) * 10)
        If (Not Vimpose(i)) Then
            chk.CheckState = System.Windows.Forms.CheckState.Unchecked
            txt.Enabled = False
        Else
            chk.CheckState = System.Windows.Forms.CheckState.Checked
        End If

    End Sub
    Private Sub chk_Verif_PLA_soudable_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Verif_PLA_soudable.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chkCOTL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCOTL.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtCOTL.Enabled = (Me.chkCOTL.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkCOTM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCOTM.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtCOTM.Enabled = (Me.chkCOTM.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkCOTT_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCOTT.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtCOTT.Enabled = (Me.chkCOTT.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkCOTT0_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCOTT0.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtCOTT0.Enabled = (Me.chkCOTT0.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkDIABOU_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDIABOU.CheckStateChanged
        ' xx holds the Boolean comparison as a Short, either -1 or 0. Assigning it to Enabled
        ' turns any non-zero value back into True.
        Dim xx As Short
        If IsInitializing Then Exit Sub
        xx = Me.chkDIABOU.CheckState = System.Windows.Forms.CheckState.Checked
        With Me.cmbTIG_DIA
            .Enabled = xx
            ' When the diameter is made editable with nothing selected, the first item is picked
            ' so the combo never has an empty selection.
            If xx Then If .SelectedIndex = -1 Then .SelectedIndex = 0
        End With
        VerifAuto()
    End Sub
    Private Sub chkEPLA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEPLA.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.cmbEPLA.Enabled = (Me.chkEPLA.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkERAID_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkERAID.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' chkERAID is a control array. GetIndex identifies which of the two boxes raised the
        ' event, and the matching cmbERAID is changed.
        Dim Index As Short = chkERAID.GetIndex(eventSender)
        Me.cmbERAID(Index).Enabled = (Me.chkERAID(Index).CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkHBECHE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkHBECHE.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chkHPLA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkHPLA.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtHPLA.Enabled = (Me.chkHPLA.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chKHRAID_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chKHRAID.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = chKHRAID.GetIndex(eventSender)
        Me.txtHRAID(Index).Enabled = (Me.chKHRAID(Index).CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkLBECHE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLBECHE.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtLBECHE.Enabled = (Me.chkLBECHE.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkLPLA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLPLA.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtLPLA.Enabled = (Me.chkLPLA.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkLTIG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLTIG.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.txtLTIG.Enabled = (Me.chkLTIG.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkNBTIG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNBTIG.CheckStateChanged
        If IsInitializing Then Exit Sub
        Me.cmbNBTIG.Enabled = (Me.chkNBTIG.CheckState = System.Windows.Forms.CheckState.Checked)
        VerifAuto()
    End Sub
    Private Sub chkNoEffHoriz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNoEffHoriz.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Turning a stiffener on or off enables or disables all four of its inputs together, as
    ''' affiche does when loading.
    ''' </summary>
    Private Sub chkRAID_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRAID.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim xx As Short
        Dim Index As Short = chkRAID.GetIndex(eventSender)
        If chkRAID(Index).CheckState = System.Windows.Forms.CheckState.Checked Then xx = -1 Else xx = 0
        Me.txtHRAID(Index).Enabled = (xx <> 0)
        Me.chKHRAID(Index).Enabled = (xx <> 0)
        Me.cmbERAID(Index).Enabled = (xx <> 0)
        Me.chkERAID(Index).Enabled = (xx <> 0)
        VerifAuto() 'Chgt du 051206
    End Sub
    ''' <summary>
    ''' v is applied as a CheckState: 0 unchecked, 1 checked, 2 indeterminate. Unless IsInitializing
    ''' is set, each assignment raises that box's handler, which updates the paired input and calls
    ''' VerifAuto once per box. chkNBTIG and chk_Verif_PLA_soudable are not in this list.
    ''' </summary>
    Private Sub chkTOUT(ByRef v As Short)
        chkHPLA.CheckState = v
        chkLPLA.CheckState = v
        chkEPLA.CheckState = v
        chkDIABOU.CheckState = v
        chkLTIG.CheckState = v
        chkHBECHE.CheckState = v
        chkLBECHE.CheckState = v
        chkCOTT.CheckState = v
        chkCOTL.CheckState = v
        chkCOTT0.CheckState = v
        chkCOTM.CheckState = v
        chkERAID(0).CheckState = v
        chkERAID(1).CheckState = v
        chKHRAID(0).CheckState = v
        chKHRAID(1).CheckState = v
    End Sub
End Class
