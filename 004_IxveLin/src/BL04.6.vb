' Event handlers for a form that edits a connection made of one primary section and three
' diagonals, whose settings sit in three parallel sets of controls indexed 0 to 2. Most edit
' handlers do nothing while IsInitializing is set. When the diagonal 0 control changes, they may
' copy its value to diagonals 1 and 2 through the Copy helpers, which are gated by the
' chk_CopieDiag1 boxes. They then call VerifAuto, which reads the values, runs BL04_calcul and
' redraws. The plus and minus images turn the mouse button stored in DerButtonMouse into xcmd
' commands, and OnChgPSec and OnChgDSec refresh the display after a section changes.
Option Strict Off
Option Explicit On

Imports IxveLin.COMMUN
Imports IxveLin.RTF_module

Partial Friend Class BL04
    Inherits System.Windows.Forms.Form

    Private Sub SSDiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSDiag.SelectedIndexChanged
        ' Keeps the three diagonal tab controls on the same page: whichever one changes, its new
        ' index is pushed to indexes 0 to 2. Setting the others raises this handler again for
        ' them, but each of those calls pushes the same index. PreviousTab is a static table keyed
        ' by control index, so it persists across calls and stores one entry per control.
        Dim Index As Short = SSDiag.GetIndex(eventSender)
        Static PreviousTab As Hashtable = New Hashtable()
        Dim i As Short
        Dim prevIndex As Short = CShort(PreviousTab(Index))
        Dim newIndex As Short = CShort(SSDiag(Index).SelectedIndex)
        For i = 0 To 2
            SSDiag(i).SelectedIndex = newIndex
        Next
        PreviousTab(Index) = SSDiag(Index).SelectedIndex
    End Sub
    Private Sub SSMain_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSMain.SelectedIndexChanged
        ' Only the first diagonal tab control is set here; the SSDiag handler then spreads that
        ' index to the other two.
        Static PreviousTab As Short = CShort(SSMain.SelectedIndex)
        SSDiag(0).SelectedIndex = SSMain.SelectedIndex
        PreviousTab = CShort(SSMain.SelectedIndex)
    End Sub
    Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        Static PreviousTab As Short = CShort(SSTab1.SelectedIndex)
        ' The tab index minus one gives the diagonal number, and anything outside 0 to 3 falls
        ' back to 0. For example, tab 2 gives 1, tab 0 gives -1 and so 0, and tab 5 gives 4 and so
        ' 0.
        Dim nudiag As Short = CShort(SSTab1.SelectedIndex - 1)
        If nudiag < 0 Or nudiag > 3 Then
            nudiag = 0
        End If
        ' Redraws only when the highlighted diagonal actually changes, so selecting the same
        ' diagonal again costs nothing.
        If allum_nudiag <> nudiag Then
            allum_nudiag = nudiag
            redess()
        End If
        PreviousTab = CShort(SSTab1.SelectedIndex)
    End Sub
    Private Sub txt_PGOU_SupprBord_Lst_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PGOU_SupprBord_Lst.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txt_WELD_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_WELD_a.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtDIAG_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDIAG_ANGLE.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtDIAG_ANGLE.GetIndex(eventSender)
        VerifAuto()
    End Sub
    Private Sub txtDIAG_JEU_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDIAG_JEU.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtDIAG_JEU.GetIndex(eventSender)
        ' Only an edit of diagonal 0 is copied to the others; edits made directly on diagonals 1
        ' or 2 stay local.
        If Index = 0 Then
            CopyTXT(txtDIAG_JEU(0), txtDIAG_JEU(1), txtDIAG_JEU(2))
        End If
        VerifAuto()
    End Sub
    Private Sub txtECART_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtECART.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtECART.GetIndex(eventSender)
        If Index = 0 Then
            CopyTXT(txtECART(0), txtECART(1), txtECART(2))
        End If
        VerifAuto()
    End Sub
    Private Sub txtP1ECART_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP1ECART.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP1PINCE1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP1PINCE1.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP1PINCE2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP1PINCE2.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP2ECART_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP2ECART.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP2PINCE1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP2PINCE1.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP2PINCE2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtP2PINCE2.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtPGOU_Débord_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_Débord.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtPGOU_Débord.GetIndex(eventSender)
        If Index = 0 Then
            CopyTXT(txtPGOU_Débord(0), txtPGOU_Débord(1), txtPGOU_Débord(2))
        End If
        VerifAuto()
    End Sub
    Private Sub txtPGOU_dx_arriere_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_dx_arriere.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtPGOU_dx_avant_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_dx_avant.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtPGOU_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtPINCE1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPINCE1.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtPINCE1.GetIndex(eventSender)
        If Index = 0 Then
            CopyTXT(txtPINCE1(0), txtPINCE1(1), txtPINCE1(2))
        End If
        VerifAuto()
    End Sub
    Private Sub txtPINCE2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPINCE2.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtPINCE2.GetIndex(eventSender)
        If Index = 0 Then
            CopyTXT(txtPINCE2(0), txtPINCE2(1), txtPINCE2(2))
        End If
        VerifAuto()
    End Sub
    Private Sub txtPRIM_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRIM_ANGLE.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub imgpSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
        ' Right click jumps to the first section (PREM) and left click steps to the previous one
        ' (PREC). Any other button sends nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                xcmd("PSEC_PREM")
            Case e_MouseButton.LEFT
                xcmd("PSEC_PREC")
        End Select
    End Sub
    Private Sub imgpSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                xcmd("PSEC_DERN")
            Case e_MouseButton.LEFT
                xcmd("PSEC_SUIV")
        End Select
    End Sub
    Private Sub imgDSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Moins.Click
        Dim cmd As String
        ' Index is 0-based while the command uses 1-based diagonal numbers, hence Index + 1.
        Dim Index As Short = imgDSEC_Moins.GetIndex(eventSender)
        cmd = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                cmd = "PREM"
            Case e_MouseButton.LEFT
                cmd = "PREC"
        End Select
        ' For example, the second minus image (Index 1) with a left click sends "D2SEC_PREC". A
        ' button other than left or right leaves cmd empty, so the string ends at "D2SEC_".
        xcmd("D" & CStr(Index + 1) & "SEC_" & cmd)
    End Sub
    Private Sub imgDSEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Plus.Click
        Dim cmd As String
        Dim Index As Short = imgDSEC_Plus.GetIndex(eventSender)
        cmd = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                cmd = "DERN"
            Case e_MouseButton.LEFT
                cmd = "SUIV"
        End Select
        ' Same scheme as the minus image: the third plus image with a right click sends
        ' "D3SEC_DERN".
        xcmd("D" & CStr(Index + 1) & "SEC_" & cmd)
    End Sub
    Public Sub OnChgPSec()

        ' Refreshes the plus and minus images for the primary section before the layout below is
        ' recomputed.
        OnChange_Sec(prim_sec, imgPSEC_Moins, imgPSEC_PLUS, False)

        Dim s As e04_prim_type
        ' I, K, O and U shapes count as a post (poteau); C, L and T shapes count as a chord
        ' (membrure).
        Select Case prim_sec.pro.typ
            Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.O, e_SectionForm.U
                s = e04_prim_type.poteau
            Case e_SectionForm.C, e_SectionForm.L, e_SectionForm.T
                s = e04_prim_type.membrure
        End Select

        ' For a chord, the efforts image and the second main tab are shown and the weld frame is
        ' hidden. For a post it is the reverse.
        Dim lVisi_EFFORTS As Boolean = (s = e04_prim_type.membrure)

        imgEFFORTS_MEMB.Visible = lVisi_EFFORTS
        SSMain.TabPages.Item(1).Enabled = lVisi_EFFORTS
        frmWELD.Visible = Not lVisi_EFFORTS

        'REDEFINIR LE CHOIX TRUSQUIN SI TRONCONS EN L
        Dim nudsi As Short
        Dim g As String
        Dim d As String
        Dim D_map As Integer
        Dim d_max As Integer
        g = ""
        d = ""

        ' Only L sections get real values in the gauge combo labels. The height is scaled by 1000
        ' for the lookup, so h = 0.08 searches 80. The limits found are divided by 1000 again
        ' before formatting.
        If prim_sec.pro.typ = e_SectionForm.L Then
            Dim hw As Single
            hw = prim_sec.pro.h * 1000
            nudsi = rech_id_trusq(hw)
            ' A result of 0 or less means no entry was found, so g and d stay empty and the items
            ' read just "mini" and "maxi".
            If nudsi > 0 Then
                With Trusq_L(nudsi)
                    g = "=" & valDIM(.trsq_maxi / 1000, False, False)
                    d = "=" & valDIM(.trsq_mini / 1000, False, False)
                End With
            End If
        End If
        'POSITIONNEMENT DU COMBO TRUSQ
        D_map = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cmbPTRUSQ, 3)
        d_max = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cmbPTRUSQ, 4)

        ' Item 3 gets the minimum (d) and item 4 the maximum (g). OnChgDSec swaps the variable
        ' names but gives the same result.
        cmbPTRUSQ.Items.Item(3) = "mini" & d
        cmbPTRUSQ.Items.Item(4) = "maxi" & g

        Microsoft.VisualBasic.Compatibility.VB6.SetItemData(cmbPTRUSQ, 3, D_map)
        Microsoft.VisualBasic.Compatibility.VB6.SetItemData(cmbPTRUSQ, 4, d_max)

        VerifAuto()
    End Sub
    Public Sub OnChgDSec(ByRef nudiag As Short)
        ' nudiag is 1-based for diag_sec but the control arrays are 0-based, so every control
        ' index here is nudiag - 1.
        OnChange_Sec(diag_sec(nudiag), imgDSEC_Moins(nudiag - 1), imgDSEC_Plus(nudiag - 1), False)

        Dim nudsi As Short
        Dim g As String
        Dim d As String
        Dim D_map As Integer
        Dim d_max As Integer
        d = ""
        g = ""
        'REDEFINIR LE CHOIX TRUSQUIN SI TRONCONS EN L
        If diag_sec(nudiag).pro.typ = e_SectionForm.L Then
            Dim hw As Single
            hw = diag_sec(nudiag).pro.h * 1000
            nudsi = rech_id_trusq(hw)
            If nudsi > 0 Then
                With Trusq_L(nudsi)
                    d = "=" & valDIM(.trsq_maxi / 1000, False, False)
                    g = "=" & valDIM(.trsq_mini / 1000, False, False)
                End With
            End If
        End If
        'POSITIONNEMENT DU COMBO TRUSQ
        D_map = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cmbTRUSQ(nudiag - 1), 3)
        d_max = Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cmbTRUSQ(nudiag - 1), 4)

        cmbTRUSQ(nudiag - 1).Items.Item(3) = "mini" & g
        cmbTRUSQ(nudiag - 1).Items.Item(4) = "maxi" & d

        Microsoft.VisualBasic.Compatibility.VB6.SetItemData(cmbTRUSQ(nudiag - 1), 3, D_map)
        Microsoft.VisualBasic.Compatibility.VB6.SetItemData(cmbTRUSQ(nudiag - 1), 4, d_max)

        VerifAuto()
    End Sub
    ''' <summary>
    ''' When LockML is set, both images are disabled and hidden. The tooltip texts come from msgout
    ''' codes -333 for plus and -332 for minus.
    ''' </summary>
    Public Sub ini_plus_moins(ByRef img_PLUS As System.Windows.Forms.PictureBox, ByRef img_Moins As System.Windows.Forms.PictureBox)

        With img_PLUS
            .Enabled = Not LockML
            .Visible = Not LockML
            .Image = ICO.imgPETIT_PLUS.Image
            ToolTip1.SetToolTip(img_PLUS, msgout(-333, "", "", ""))
        End With
        With img_Moins
            .Enabled = Not LockML
            .Visible = Not LockML
            .Image = ICO.imgPETIT_MOINS.Image
            ToolTip1.SetToolTip(img_Moins, msgout(-332, "", "", ""))
        End With

    End Sub
    Private Sub OffSet_SecDiag(ByRef nudiag As Short, ByRef sign As Short)

        ' Offset_Section returns a new section moved by sign, and it replaces the stored one
        ' before the button label and the display are rebuilt from it.
        diag_sec(nudiag) = Offset_Section(diag_sec(nudiag), sign, False)

        'REDEFINIR LES LIBELLES DES BOUTONS
        cmdD_SEC(nudiag - 1).Text = LibelléSection(diag_sec(nudiag), False, 1, 1000, False, -1)
        OnChgDSec(nudiag)
    End Sub
    Private Sub txtPTRUSQ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPTRUSQ.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' The single path from an edit to a result: values are read, then calculated, then redrawn.
    ''' The order matters because BL04_calcul works on what LireValeurs just loaded.
    ''' </summary>
    Public Sub VerifAuto()
        ' iniLoadForm is also raised by the Copy helpers, so the change events fired while copying
        ' end here. Only the original handler's call goes on to compute.
        If iniLoadForm Then Exit Sub
        ' Auto-verification can be turned off in the option set at index 4; edits are then only
        ' stored until a verification is requested.
        If Not OptAffAtt(4).AutoVerif Then Exit Sub

        ' If reading the fields fails, nothing is computed or redrawn, so the last valid result
        ' stays on screen.
        If Not LireValeurs() Then Exit Sub
        BL04_calcul()
        redess()

    End Sub
    Private Sub txtTitre_Attache_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Attache.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtTitre_Etude_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtTitre_Structure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    ''' <summary>
    ''' All four Copy helpers follow the same pattern: return if a copy or load is already in
    ''' progress, raise iniLoadForm, copy into each diagonal whose chk_CopieDiag1 box is checked,
    ''' then restore the flag.
    ''' </summary>
    Public Sub CopyCMB(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox, ByRef c2 As System.Windows.Forms.ComboBox)
        If iniLoadForm Then Exit Sub
        ' The flag is saved and restored rather than simply cleared. Because of the early return
        ' it is always False here, so restoring it ends the guard.
        Dim tmp As Boolean = iniLoadForm
        iniLoadForm = True
        ' Boxes 1 and 2 decide separately whether diagonals 1 and 2 follow diagonal 0. Box 0 is
        ' not read by these helpers.
        If chk_CopieDiag1(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            C1.SelectedIndex = c0.SelectedIndex
        End If
        If chk_CopieDiag1(2).CheckState = System.Windows.Forms.CheckState.Checked Then
            c2.SelectedIndex = c0.SelectedIndex
        End If
        iniLoadForm = tmp
    End Sub
    Public Sub CopyTXT(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox, ByRef t2 As System.Windows.Forms.TextBox)
        If iniLoadForm Then Exit Sub
        Dim tmp As Boolean = iniLoadForm
        iniLoadForm = True
        If chk_CopieDiag1(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            t1.Text = t0.Text
        End If
        If chk_CopieDiag1(2).CheckState = System.Windows.Forms.CheckState.Checked Then
            t2.Text = t0.Text
        End If
        iniLoadForm = tmp
    End Sub
    Public Sub CopyCHK(ByRef c0 As System.Windows.Forms.CheckBox, ByRef C1 As System.Windows.Forms.CheckBox, ByRef c2 As System.Windows.Forms.CheckBox)
        If iniLoadForm Then Exit Sub
        Dim tmp As Boolean = iniLoadForm
        iniLoadForm = True
        If chk_CopieDiag1(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            C1.CheckState = c0.CheckState
        End If
        If chk_CopieDiag1(2).CheckState = System.Windows.Forms.CheckState.Checked Then
            c2.CheckState = c0.CheckState
        End If
        iniLoadForm = tmp
    End Sub
    Public Sub CopyUPD(ByRef t0 As System.Windows.Forms.NumericUpDown, ByRef t1 As System.Windows.Forms.NumericUpDown, ByRef t2 As System.Windows.Forms.NumericUpDown)
        If iniLoadForm Then Exit Sub
        Dim tmp As Boolean = iniLoadForm
        iniLoadForm = True
        If chk_CopieDiag1(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            ' NumericUpDown values are copied through their Text, the same way as the text boxes.
            t1.Text = t0.Text
        End If
        If chk_CopieDiag1(2).CheckState = System.Windows.Forms.CheckState.Checked Then
            t2.Text = t0.Text
        End If
        iniLoadForm = tmp
    End Sub
    Private Sub txtTRUSQ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTRUSQ.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtTRUSQ.GetIndex(eventSender)
        ' Gauge text follows the same copy rule as the other diagonal fields: only an edit at
        ' index 0 is propagated.
        If Index = 0 Then
            CopyTXT(txtTRUSQ(0), txtTRUSQ(1), txtTRUSQ(2))
        End If
        VerifAuto()
    End Sub
    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        ' The trace action is handled by xcmd under the command "TRACER".
        xcmd("TRACER")
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' The save command name is built by cmd_icoPROPSAVE rather than being a fixed string.
        xcmd(cmd_icoPROPSAVE())
    End Sub
    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' MouseButtons values are multiples of &H100000, so integer division gives Left = 1, Right
        ' = 2 and Middle = 4. In this file only the save image sets DerButtonMouse, and the plus
        ' and minus clicks read whatever value was stored last.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub txtP1NOMBRE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtP1NOMBRE.ValueChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtP2NOMBRE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtP2NOMBRE.ValueChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub _txtNOMBRE_0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtNOMBRE_0.ValueChanged
        If IsInitializing Then Exit Sub
        ' Only diagonal 0's count is copied to the others; the handlers for counts 1 and 2 below
        ' just recheck.
        CopyUPD(_txtNOMBRE_0, _txtNOMBRE_1, _txtNOMBRE_2)
        VerifAuto()
    End Sub
    Private Sub _txtNOMBRE_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtNOMBRE_1.ValueChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub _txtNOMBRE_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtNOMBRE_2.ValueChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chk_PGOU_ini_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_PGOU_ini.CheckedChanged
        If IsInitializing Then Exit Sub
        ' This box changes only the drawing, so it redraws without rereading values or
        ' recalculating.
        redess()
    End Sub
    Private Sub cmb_Verif_BlockShearing_Gusset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Verif_BlockShearing_Gusset.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chk_PGOU_NoVerifPince_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_PGOU_NoVerifPince.CheckedChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chk_FiletageNoCis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_FiletageNoCis.CheckedChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chk_DeformationGenante_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_DeformationGenante.CheckedChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmb_Verif_BlockShearing_Angles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Verif_BlockShearing_Angles.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub


    Private Sub txtRepChapitre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtRepChapitr2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_CopieDiag1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_CopieDiag1.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Changing a copy box only triggers a recheck. Values already entered on diagonal 0 are
        ' not copied until that field is edited again.
        VerifAuto()
    End Sub

End Class
