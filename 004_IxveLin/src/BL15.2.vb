' Copies the dimensions, loads, symmetry flags and per-group layout values from the form's
' controls into the shared tool15 record, then runs BL15_calcul and redess when auto-verification
' is on and the form is not loading. Nearly every text box calls VerifAuto on each edit, so a
' keystroke can trigger a fresh read, calculation and redraw. The X and Z count boxes are paired
' with up/down spinners that copy values both ways. Two toggle images switch
' OptAffAtt(15).AutoVerif, swap which buttons are visible and store the setting.
Option Strict Off
Option Explicit On

Partial Friend Class BL15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills tool15 from the controls and sets True on reaching the end; VerifAuto stops before
    ''' calculating if this returns False.
    ''' </summary>
    Private Function LireValeurs() As Boolean
        Dim i As Short

        With tool15.PlatD
            .Lx = Get_DIM(txtLX.Text, False, False)
            .Lz = Get_DIM(txtLZ.Text, False, False)
            .dia = Get_DIM(txtBOU_DIA.Text, False, False)
            .dtr = Get_DIM(txtBOU_DTR.Text, False, False)
        End With
        ' The combo index is used directly as the group count: index 2 makes the loop below read
        ' groups 1 and 2, while index 0 or no selection (-1) reads none.
        tool15.NbGrp = CShort(cmbBOU_nbgrp.SelectedIndex)
        tool15.modeCALCUL = CShort(cmbModeCalcul.SelectedIndex)

        tool15.EFF_NY = Get_EFP(txtEff_Ny.Text)
        tool15.EFF_MZ = Get_MOM(txtEFF_Mz.Text)
        tool15.EFF_MX = Get_MOM(txtEFF_Mx.Text)
        ' Only a fully Checked box counts as true; the Indeterminate state reads as false.
        tool15.symX = (chk_SymX.CheckState = System.Windows.Forms.CheckState.Checked)
        tool15.symZ = (chk_symZ.CheckState = System.Windows.Forms.CheckState.Checked)

        ' Group numbers start at 1, and the same i indexes both tool15.GRP and each control array,
        ' so group i always comes from the i-th set of controls.
        For i = 1 To tool15.NbGrp
            With tool15.GRP(i)
                ' Subtracting 1 shifts the combo position into a signed code: entry 0 gives -1,
                ' entry 1 gives 0, entry 2 gives 1, and no selection gives -2.
                .PointX = CShort(cmbPointX(i).SelectedIndex - 1)
                .PointZ = CShort(cmbPointZ(i).SelectedIndex - 1)
                .sensx = CShort(cmbAlignX(i).SelectedIndex - 1)
                .SensZ = CShort(cmbAlignZ(i).SelectedIndex - 1)
                .BOUdx = Get_DIM(txtDX(i).Text, False, False)
                .BOUex = Get_DIM(txtEX(i).Text, False, False)
                ' CShort raises an exception when the parsed count can't fit in a Short, and that
                ' exception leaves LireValeurs.
                .BOUnx = CShort(caltxt(txtNX(i).Text, True, False))
                .BOUdz = Get_DIM(txtDZ(i).Text, False, False)
                .BOUez = Get_DIM(txtEZ(i).Text, False, False)
                .BOUnz = CShort(caltxt(txtNZ(i).Text, True, False))
            End With
        Next i
        LireValeurs = True

    End Function
    '
    '
    '
    Sub VerifAuto()
        '
        If (iniLoadForm = True) Or (OptAffAtt(15).AutoVerif = False) Then Exit Sub
        '
        If LireValeurs() = False Then Exit Sub
        ' BL15_calcul works on the tool15 values just refreshed by LireValeurs, and redess only
        ' runs after the calculation has finished.
        Call BL15_calcul()
        Call redess()
        '
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call AppelAide("outil01", "FRA_MEL_ATT_outils")
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        Call xcmd(cmd_icoPROPSAVE())
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
        ' division gives 1, 2 or 4. MouseDown fires before Click, so DerButtonMouse already holds
        ' the button when xcmd runs.
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        Call xcmd("TRACER")
    End Sub

    Private Sub imgTRACER_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTRACER.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub

    Private Sub txtDX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDX.TextChanged
        ' While the form is still being set up, text written into the boxes must not start a read
        ' and recalculation of half-filled controls.
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtDX.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtDZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtDZ.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtEX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEX.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtEX.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtEZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtEZ.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtLx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLX.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtLz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLZ.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_DIA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DIA.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBOU_DTR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DTR.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtEff_Ny_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEff_Ny.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtEFF_Mz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF_Mz.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtEFF_Mx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF_Mx.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtNX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNX.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtNX.GetIndex(eventSender)
        ' All three pairs are compared whatever box fired, and a spinner is only written when its
        ' text differs from its current value. This stops the text written back by the spinner's
        ' ValueChanged handler from setting the spinner again.
        If _txtNX_1.Text <> _upd_txtNX_1.Value.ToString Then
            ' Empty text is skipped, so clearing the box leaves the spinner as it was. Non-numeric
            ' text, or a value outside the spinner's Minimum or Maximum, is also skipped.
            If ValeurOk(_txtNX_1.Text, _upd_txtNX_1) Then _upd_txtNX_1.Value = CInt(_txtNX_1.Text)
        End If
        If _txtNX_2.Text <> _upd_txtNX_2.Value.ToString Then
            If ValeurOk(_txtNX_2.Text, _upd_txtNX_2) Then _upd_txtNX_2.Value = CInt(_txtNX_2.Text)
        End If
        If _txtNX_3.Text <> _upd_txtNX_3.Value.ToString Then
            If ValeurOk(_txtNX_3.Text, _upd_txtNX_3) Then _upd_txtNX_3.Value = CInt(_txtNX_3.Text)
        End If
        VerifAuto()

    End Sub

    Private Sub txtNZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtNZ.GetIndex(eventSender)
        ' Same two-way sync as the X counts, applied to the three Z count boxes and their
        ' spinners.
        If _txtNZ_1.Text <> _upd_txtNZ_1.Value.ToString Then
            If ValeurOk(_txtNZ_1.Text, _upd_txtNZ_1) Then _upd_txtNZ_1.Value = CInt(_txtNZ_1.Text)
        End If
        If _txtNZ_2.Text <> _upd_txtNZ_2.Value.ToString Then
            If ValeurOk(_txtNZ_2.Text, _upd_txtNZ_2) Then _upd_txtNZ_2.Value = CInt(_txtNZ_2.Text)
        End If
        If _txtNZ_3.Text <> _upd_txtNZ_3.Value.ToString Then
            If ValeurOk(_txtNZ_3.Text, _upd_txtNZ_3) Then _upd_txtNZ_3.Value = CInt(_txtNZ_3.Text)
        End If
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Has no Handles clause; the two AUTOCALCUL images call it after changing the flag. Turning
    ''' auto mode on recalculates at once, unless the form is still loading.
    ''' </summary>
    Private Sub chkAutoVerif_Click()

        Dim i As Integer
        '
        i = 15
        '
        If OptAffAtt(i).AutoVerif = True And iniLoadForm = False Then VerifAuto()

        ' With auto mode on, the manual buttons and the ON image are hidden and only the OFF image
        ' shows. Clicking whichever image is visible therefore flips the mode.
        imgVALIDER.Visible = Not OptAffAtt(i).AutoVerif
        imgAPPLIQUER.Visible = Not OptAffAtt(i).AutoVerif
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(i).AutoVerif
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(i).AutoVerif

        ' CShort of a Boolean gives -1 for True and 0 for False, and that number is what gets
        ' stored under AutoVerif.
        Call wcfgInt(nprg, "AutoVerif", CShort(OptAffAtt(i).AutoVerif = True))

    End Sub
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' The flag must change before chkAutoVerif_Click runs, because that method reads it to
        ' choose which buttons to show and whether to recalculate.
        OptAffAtt(15).AutoVerif = False
        Call chkAutoVerif_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(15).AutoVerif = True
        Call chkAutoVerif_Click()
    End Sub
    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        Call xcmd(cmd_icoPROPDISP())
    End Sub

    Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    '
    Private Sub _upd_txtNX_1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNX_1.ValueChanged
        ' Writing the text raises TextChanged on the paired box, so a spinner click passes through
        ' the text-to-spinner check and then VerifAuto.
        _txtNX_1.Text = _upd_txtNX_1.Value.ToString
    End Sub
    Private Sub _upd_txtNX_2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNX_2.ValueChanged
        _txtNX_2.Text = _upd_txtNX_2.Value.ToString
    End Sub
    Private Sub _upd_txtNX_3_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNX_3.ValueChanged
        _txtNX_3.Text = _upd_txtNX_3.Value.ToString
    End Sub
    Private Sub _upd_txtNZ_1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNZ_1.ValueChanged
        _txtNZ_1.Text = _upd_txtNZ_1.Value.ToString
    End Sub
    Private Sub _upd_txtNZ_2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNZ_2.ValueChanged
        _txtNZ_2.Text = _upd_txtNZ_2.Value.ToString
    End Sub
    Private Sub _upd_txtNZ_3_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _upd_txtNZ_3.ValueChanged
        _txtNZ_3.Text = _upd_txtNZ_3.Value.ToString
    End Sub
End Class
