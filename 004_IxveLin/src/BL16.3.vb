' Drives a form for tool 16. Each text-field handler shown here ends in VerifAuto. When automatic
' checking is on and no load is under way, VerifAuto copies the fields into tool16 through
' LireValeurs, then runs BL16_calcul and redess in that order. Icon clicks pass command names to
' xcmd, and their MouseDown handlers first record the pressed button in DerButtonMouse. The X and
' Z count boxes are paired with up-down controls that copy values both ways, and the auto-check
' flag in OptAffAtt is saved to configuration when toggled.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
#If Not _MyType = "Console" Then
#End If
Partial Friend Class BL16
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Copies the form's fields into tool16. The group count is SelectedIndex + 1, so the first
	''' combo entry means one group, and an empty selection (-1) gives zero groups and skips the
	''' loop. Only groups 1 to NbGrp are read; the rest keep their earlier values. It returns True
	''' on every path, so VerifAuto always goes on to the calculation.
	''' </summary>
	Private Function LireValeurs() As Boolean
		
		With tool16
			.dia = Get_DIM(txtBOU_DIA.Text)
			.NbGrp = cmbBOU_nbgrp.SelectedIndex + 1
			.effTX = Get_EFP(txtEff_Tx.Text)
			.effTZ = Get_MOM(txtEFF_Tz.Text)
			.effMY = Get_MOM(txtEFF_My.Text)
			' A symmetry flag is True only when the box is Checked, so an Indeterminate box counts
			' as False.
			.symX = chk_SymX.CheckState = CheckState.Checked
			.symZ = chk_symZ.CheckState = CheckState.Checked
			Dim i As Short
			For i = 1 To .NbGrp
				With .GRP(i)
					.X = Get_DIM(txt_X(i).Text)
					.Z = Get_DIM(txt_Z(i).Text)
					' sens alignement des bouchons
					tool16.GRP(i).sensx = cmbAlignX(i).SelectedIndex - 1
					tool16.GRP(i).SensZ = cmbAlignZ(i).SelectedIndex - 1
					.BOUdx = Get_DIM(txtDX(i).Text)
					.BOUex = Get_DIM(txtEX(i).Text)
					.BOUnx = caltxt(txtNX(i).Text, True)
					.BOUdz = Get_DIM(txtDZ(i).Text)
					.BOUez = Get_DIM(txtEZ(i).Text)
					.BOUnz = caltxt(txtNZ(i).Text, True)
				End With
			Next i
		End With
		LireValeurs = True
		
	End Function

	''' <summary>
	''' Does nothing while the form is loading or while auto-check is off for slot 16. Reading the
	''' fields first makes BL16_calcul run on freshly updated tool16 values, and redess comes last.
	''' </summary>
	Sub VerifAuto()
		
        If COMMUN.iniLoadForm Or Not OptAffAtt(16).AutoVerif Then Exit Sub
        If Not LireValeurs() Then Exit Sub
		BL16_calcul()
		redess()
		
	End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("outil16", "FRA_MEL_ATT_outils")

    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click

        Me.xcmd(cmd_icoPROPSAVE)

    End Sub

    ''' <summary>
    ''' MouseButtons values are multiples of &amp;H100000, so integer division gives 1, 2 or 4. A
    ''' right click (&amp;H200000) yields 2. MouseDown fires before Click, so the button is recorded
    ''' before the command runs.
    ''' </summary>
    Private Sub imgSAVE_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button

    End Sub
    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click

        Me.xcmd("TRACER")

    End Sub

    ''' <summary>
    ''' Same button conversion as for the save icon.
    ''' </summary>
    Private Sub imgTRACER_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTRACER.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button

    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click

        Me.xcmd("VALIDER")

    End Sub

    ''' <summary>
    ''' IsInitializing stops recalculation while fields are filled in code at load time. The other
    ''' text handlers below use the same guard.
    ''' </summary>
    Private Sub txt_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_X.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txt_X.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txt_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Z.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txt_Z.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txtDX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDX.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtDX.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txtDZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtDZ.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txtEX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEX.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtEX.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txtEZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtEZ.GetIndex(eventSender)
        VerifAuto()

    End Sub

    Private Sub txtBOU_DIA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DIA.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub
    Private Sub txtEff_Tx_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEff_Tx.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub txtEFF_Tz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF_Tz.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub txtEFF_My_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEFF_My.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    ''' <summary>
    ''' All three X count boxes are checked, whatever box changed. A box's text goes into its
    ''' up-down only when it differs from the value's text and ValeurOk accepts it, so CInt only
    ''' sees accepted text. When the up-down writes its value back, the text already matches, and
    ''' the exchange stops.
    ''' </summary>
    Private Sub txtNX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNX.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtNX.GetIndex(eventSender)
        If _txtNX_1.Text <> _upd_txtNX_1.Value.ToString AndAlso ValeurOk(_txtNX_1.Text, _upd_txtNX_1) Then
            _upd_txtNX_1.Value = CInt(_txtNX_1.Text)
        End If
        If _txtNX_2.Text <> _upd_txtNX_2.Value.ToString AndAlso ValeurOk(_txtNX_2.Text, _upd_txtNX_2) Then
            _upd_txtNX_2.Value = CInt(_txtNX_2.Text)
        End If
        If _txtNX_3.Text <> _upd_txtNX_3.Value.ToString AndAlso ValeurOk(_txtNX_3.Text, _upd_txtNX_3) Then
            _upd_txtNX_3.Value = CInt(_txtNX_3.Text)
        End If
        VerifAuto()

    End Sub

    ''' <summary>
    ''' Same synchronisation as for the X counts, applied to the three Z boxes and their up-down
    ''' controls.
    ''' </summary>
    Private Sub txtNZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNZ.TextChanged
        If IsInitializing Then Exit Sub
        Dim index As Short = txtNZ.GetIndex(eventSender)
        If _txtNZ_1.Text <> _upd_txtNZ_1.Value.ToString AndAlso ValeurOk(_txtNZ_1.Text, _upd_txtNZ_1) Then
            _upd_txtNZ_1.Value = CInt(_txtNZ_1.Text)
        End If
        If _txtNZ_2.Text <> _upd_txtNZ_2.Value.ToString AndAlso ValeurOk(_txtNZ_2.Text, _upd_txtNZ_2) Then
            _upd_txtNZ_2.Value = CInt(_txtNZ_2.Text)
        End If
        If _txtNZ_3.Text <> _upd_txtNZ_3.Value.ToString AndAlso ValeurOk(_txtNZ_3.Text, _upd_txtNZ_3) Then
            _upd_txtNZ_3.Value = CInt(_txtNZ_3.Text)
        End If
        VerifAuto()

    End Sub
    ''' <summary>
    ''' Turning auto-check on outside loading recalculates at once. While it is on, the validate,
    ''' apply and ON icons are hidden and only the OFF icon shows; while it is off, this is
    ''' reversed. The setting is then written to configuration under "AutoVerif".
    ''' </summary>
    Private Sub chkAutoVerif_Click()

        If OptAffAtt(attTYP).AutoVerif And Not iniLoadForm Then VerifAuto()
        imgVALIDER.Visible = Not OptAffAtt(attTYP).AutoVerif
        imgAPPLIQUER.Visible = Not OptAffAtt(attTYP).AutoVerif
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(attTYP).AutoVerif
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(attTYP).AutoVerif
        wcfgInt(nprg, "AutoVerif", OptAffAtt(attTYP).AutoVerif)
    End Sub
    ''' <summary>
    ''' Switching auto-check off only changes the flag and the icons; no recalculation runs.
    ''' </summary>
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        OptAffAtt(16).AutoVerif = False
        chkAutoVerif_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(16).AutoVerif = True
        chkAutoVerif_Click()
    End Sub
    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click

        Me.xcmd(cmd_icoPROPDISP)

    End Sub

    ''' <summary>
    ''' Same button conversion as for the save icon.
    ''' </summary>
    Private Sub imgDISP_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    ''' <summary>
    ''' Writing the value as text raises the count box's TextChanged, so a spin click reaches
    ''' VerifAuto through txtNX_TextChanged.
    ''' </summary>
    Private Sub _upd_txtNX_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNX_1.ValueChanged
        _txtNX_1.Text = _upd_txtNX_1.Value.ToString
    End Sub
    Private Sub _upd_txtNX_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNX_2.ValueChanged
        _txtNX_2.Text = _upd_txtNX_2.Value.ToString
    End Sub
    Private Sub _upd_txtNX_3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNX_3.ValueChanged
        _txtNX_3.Text = _upd_txtNX_3.Value.ToString
    End Sub
    ''' <summary>
    ''' Same write-back for the Z counts, which reaches VerifAuto through txtNZ_TextChanged.
    ''' </summary>
    Private Sub _upd_txtNZ_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNZ_1.ValueChanged
        _txtNZ_1.Text = _upd_txtNZ_1.Value.ToString
    End Sub
    Private Sub _upd_txtNZ_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNZ_2.ValueChanged
        _txtNZ_2.Text = _upd_txtNZ_2.Value.ToString
    End Sub
    Private Sub _upd_txtNZ_3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upd_txtNZ_3.ValueChanged
        _txtNZ_3.Text = _upd_txtNZ_3.Value.ToString
    End Sub
End Class
#If Not _MyType = "Console" Then
#End If
