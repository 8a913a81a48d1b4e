' Event handlers for the BL07 form, plus a helper that turns a bolt group's spacing list into
' text. Most handlers return at once while IsInitializing is set, so loading values into the
' controls does not start checks. For paired control arrays, an edit to element 0 is copied to
' element 1 by a helper before VerifAuto runs. The friction combo works as a one-shot preset
' picker and always goes back to its first entry.
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL07
    Inherits System.Windows.Forms.Form

    Private Sub txtSecDy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecDy.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtSecDy.GetIndex(eventSender)


        ' Only element 0 is mirrored into element 1, so an edit made directly in element 1 is not
        ' copied back.
        If Index = 0 Then Call POUCopieTxt01(Me.txtSecDy(0), Me.txtSecDy(1))

        Call VerifAuto()

    End Sub
    Private Sub txtTitre_Attache_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Attache.Leave
        Call VerifAuto()
    End Sub
    Private Sub txtTitre_Etude_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.Leave
        Call VerifAuto()
    End Sub
    Private Sub txtTitre_Structure_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.Leave
        Call VerifAuto()
    End Sub
    ''' <summary>
    ''' Builds a space-separated list of the group's spacings, each formatted by valDIM. Arrays are
    ''' read from index 1 to nLstE, so a group with nLstE of 0 gives an empty string, and so does
    ''' any RepartMode other than the two handled.
    ''' </summary>
    Public Function ListRepart(ByVal nugrp As Short) As String
        Dim nf As Short
        Dim C As String
        Dim Res As String

        C = ""
        Res = ""

        Select Case GrpBou(nugrp).RepartMode
            Case BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_LstDist
                For nf = 1 To GrpBou(nugrp).nLstE
                    ' A count of 1 is written without a prefix. With LstE_N = {3, 1}, the result
                    ' is "3*d1 d2", where d1 and d2 are the valDIM texts.
                    If GrpBou(nugrp).LstE_N(nf) <> 1 Then
                        C = C & " " & CStr(GrpBou(nugrp).LstE_N(nf)) & "*" & valDIM(GrpBou(nugrp).LstE_D(nf), False, False)
                    Else
                        C = C & " " & valDIM(GrpBou(nugrp).LstE_D(nf), False, False)
                    End If
                Next nf
                ' Trim removes the leading space that comes before the first entry.
                Res = Trim(C)
            ' In this mode only the distances are listed and LstE_N is ignored.
            Case BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_LstX
                For nf = 1 To GrpBou(nugrp).nLstE
                    C = C & " " & valDIM(GrpBou(nugrp).LstE_D(nf), False, False)
                Next nf
                Res = Trim(C)
        End Select

        ListRepart = Res

    End Function

    Private Sub txtWLDf_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWLDf_a.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtWLDf_a.GetIndex(eventSender)

        If Index = 0 Then Call PLACopieTxt01(Me.txtWLDf_a(0), Me.txtWLDf_a(1))

        Call VerifAuto()
    End Sub

    Private Sub txtWLDw_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWLDw_a.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtWLDw_a.GetIndex(eventSender)


        If Index = 0 Then Call PLACopieTxt01(Me.txtWLDw_a(0), Me.txtWLDw_a(1))

        Call VerifAuto()
    End Sub

    Private Sub cmbWLDmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWLDmat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbWLDmat.GetIndex(eventSender)


        If Index = 0 Then Call PLACopieCmb01(Me.cmbWLDmat(0), Me.cmbWLDmat(1))

        Call VerifAuto()
    End Sub

    Private Sub upDown_BoltsDiameter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDown_BoltsDiameter.MouseUp
        ' Runs on mouse-up and uses the up-down value directly as the combo index, so that value
        ' must stay inside the range of cmbBouDia's items.
        Me.cmbBouDia.SelectedIndex = upDown_BoltsDiameter.Value
    End Sub

    Private Sub imgBoltWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgBoltWizard.Click
        xcmd("WIZ.ADD_BOLT")
    End Sub

    Private Sub chk_Haunch_in_StandardFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Haunch_in_StandardFiles.CheckedChanged
        If IsInitializing Then Exit Sub
        Call hisCHK(Me.chk_Haunch_in_StandardFiles)
    End Sub

    Private Sub chk_VerifSecRDM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_VerifSecRDM.CheckedChanged
        ' This check has no IsInitializing guard, so the dependent checkbox follows its parent's
        ' state even while the form is loading.
        chk_VerifSecRDM_WithExtStiffeners.Enabled = (chk_VerifSecRDM.CheckState = System.Windows.Forms.CheckState.Checked)
    End Sub
    Private Sub chk_VerifSecRDM_WithExtStiffeners_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_VerifSecRDM_WithExtStiffeners.CheckedChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbFROT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFROT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        With cmbFROT

            Select Case .SelectedIndex
                ' Entries 1 and 2 write a preset into txtFROT. Entry 0 writes nothing.
                Case 1
                    Me.txtFROT.Text = "0.3"
                Case 2
                    Me.txtFROT.Text = "0.18"
            End Select
            ' Setting the index back to 0 fires this handler again. With index 0 no case matches
            ' and the index is already 0, so the chain stops there. The same preset can then be
            ' picked again.
            .SelectedIndex = 0

        End With
    End Sub

End Class
