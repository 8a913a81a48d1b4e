' Loads one Att04 record into this form's controls, greys out fields when LockML is set, saves the
' tab layout on close, and passes icon clicks to xcmd as command strings. affiche writes every
' control from Att04 with iniLoadForm held True, and puts the earlier flag value back at the end.
' LockMLvalues then uses the Lock* helpers, which style a control from the shared LockML flag. The
' primary and diagonal sections are kept in prim_sec and diag_sec, so chgPsec can step the primary
' section later and refresh its label.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class BL04
    Inherits System.Windows.Forms.Form

    Public Sub affiche()
        Dim iniLoadFormSave As Boolean
        ' The old flag is saved and restored at the end, not reset to False, so a call made while
        ' the form is already loading leaves the caller's flag as it was.
        iniLoadFormSave = iniLoadForm
        iniLoadForm = True

        Dim d, ni, nlast As Short
        Dim trusq As e_trusq


        CmbMat_InitTyp(cmb_WELD_Q, Att04.weld.matnu, e_MaterialType.steel, "", 0, "", 0)
        txt_WELD_a.Text = valDIM(Att04.weld.a_ini, True, False)

        cmb_ListIndex(cmb_Verif_BlockShearing_Gusset, Att04.PGOU_BlockShearing)
        cmb_ListIndex(cmb_Verif_BlockShearing_Angles, Att04.L_BlockShearing)

        iniCHK(chk_PGOU_NoVerifPince, Att04.PGOU_NoVerifPince)
        txtPGOU_E.Text = valDIM(Att04.PGOU_e, False, False)
        txtPGOU_dx_avant.Text = valDIM(Att04.PGOU_dx_avant, False, False)
        txtPGOU_dx_arriere.Text = valDIM(Att04.PGOU_dx_arriere, False, False)

        iniIndexCmbVal(cmbPDIA, Att04.memb1_bou_ini.diabou, -1)
        IniCmbBouQual(cmbPQUALITE, Att04.memb1_bou_ini.NuQual)

        txtP1PINCE1.Text = valDIM(Att04.memb1_bou_ini.pince1, True, False)
        txtP1NOMBRE.Text = Att04.memb1_bou_ini.nbre
        txtP1PINCE2.Text = valDIM(Att04.memb1_bou_ini.pince2, True, False)
        txtP1ECART.Text = valDIM(Att04.memb1_bou_ini.ecart, True, False)

        ' The single trusq number packs a mode and a value: 0 is auto, -999 is mini, 999 is maxi,
        ' any other positive number is a dimension, and any other negative number is a ratio,
        ' shown without its sign (-3 shows "3"). The ±999 tests must come before the sign tests,
        ' or those two values would become a dimension and a ratio.
        If Att04.memb1_bou_ini.trusq = 0 Then
            trusq = e_trusq.auto
        ElseIf Att04.memb1_bou_ini.trusq = -999 Then
            trusq = e_trusq.mini
        ElseIf Att04.memb1_bou_ini.trusq = 999 Then
            trusq = e_trusq.maxi
        ElseIf Att04.memb1_bou_ini.trusq > 0 Then
            trusq = e_trusq.valeur
            txtPTRUSQ.Text = valDIM(Att04.memb1_bou_ini.trusq, False, False)
        ElseIf Att04.memb1_bou_ini.trusq < 0 Then
            trusq = e_trusq.rapport
            txtPTRUSQ.Text = CStr(-Att04.memb1_bou_ini.trusq)
        End If
        ' The enum value is used directly as the list index, so the order of e_trusq must match
        ' the order of the combo's items. In the auto, mini and maxi modes txtPTRUSQ is not
        ' written and keeps its earlier text.
        cmbPTRUSQ.SelectedIndex = trusq

        txtP2PINCE1.Text = valDIM(Att04.memb2_bou_ini.pince1, True, False)
        txtP2NOMBRE.Text = Att04.memb2_bou_ini.nbre
        txtP2PINCE2.Text = valDIM(Att04.memb2_bou_ini.pince2, True, False)
        txtP2ECART.Text = valDIM(Att04.memb2_bou_ini.ecart, True, False)

        ' Both counts are stored from 1, but list indexes start at 0, so a stored 2 selects index
        ' 1.
        cmbNbBouMini.SelectedIndex = Att04.NbBouMini - 1
        cmbNbreDiag.SelectedIndex = Att04.nbre_diag - 1

        iniCHK(chk_DeformationGenante, Att04.DeformationGenante)
        iniCHK(chk_FiletageNoCis, Att04.FiletageNoCis)

        cmb_PGOU_PostTrait.SelectedIndex = Att04.PGOU_PostTrait
        txt_PGOU_SupprBord_Lst.Text = Bit2Lst(Att04.PGOU_PostTrait_LstBord)

        txtPRIM_ANGLE.Text = VB6.Format(Att04.prim_angle, "0.##")
        BL_CmbMat_Init(cmbP_MAT, Att04.prim_numat, "")
        ' The section is kept in a form field so that chgPsec can step from it later.
        prim_sec = Att04.prim_section
        cmdP_SEC.Text = LibelléSection(prim_sec, False, 1, 1000, False, -1)

        BL_CmbMat_Init(cmbG_MAT, Att04.PGOU_numat, "")
        iniCHK(chkPSEC_Tourne, Att04.PSEC_Tourne)

        ' The diagonal controls are filled only for 1 to 3 diagonals. For any other count, every
        ' diagonal control, including the copy checkboxes, keeps its earlier content. Att04.diag
        ' is indexed from 1 (d), and the control arrays from 0 (ni).
        If Att04.nbre_diag > 0 And Att04.nbre_diag <= 3 Then

            For d = 1 To Att04.nbre_diag
                ni = d - 1
                With Att04.diag(d)
                    BL_CmbMat_Init(cmbD_MAT(ni), .numat, "")
                    diag_sec(d) = .section
                    iniIndexCmbVal(cmbDIA(ni), .bou_ini.diabou, -1)
                    txtPINCE1(ni).Text = valDIM(.bou_ini.pince1, True, False)
                    ' The three count text boxes are not in a control array, so the index picks
                    ' one of them by name.
                    If ni = 0 Then _txtNOMBRE_0.Text = CStr(Att04.diag(d).bou_ini.nbre)
                    If ni = 1 Then _txtNOMBRE_1.Text = CStr(Att04.diag(d).bou_ini.nbre)
                    If ni = 2 Then _txtNOMBRE_2.Text = CStr(Att04.diag(d).bou_ini.nbre)
                    txtPINCE2(ni).Text = valDIM(.bou_ini.pince2, True, False)
                    txtECART(ni).Text = valDIM(.bou_ini.ecart, True, False)
                    IniCmbBouQual(cmbQUALITE(ni), .bou_ini.NuQual)

                    If .bou_ini.trusq = 0 Then
                        trusq = e_trusq.auto
                    ElseIf .bou_ini.trusq = -999 Then
                        trusq = e_trusq.mini
                    ElseIf .bou_ini.trusq = 999 Then
                        trusq = e_trusq.maxi
                    ElseIf .bou_ini.trusq > 0 Then
                        trusq = e_trusq.valeur
                        txtTRUSQ(ni).Text = valDIM(.bou_ini.trusq, False, False)
                    ElseIf .bou_ini.trusq < 0 Then
                        trusq = e_trusq.rapport
                        txtTRUSQ(ni).Text = CStr(-.bou_ini.trusq)
                    End If
                    cmbTRUSQ(ni).SelectedIndex = trusq

                    cmdD_SEC(ni).Text = LibelléSection(.section, False, 1, 1000, False, -1)
                    iniCHK(chkTourne(ni), .TourneSec)
                    txtDIAG_ANGLE(ni).Text = CStr(.angle)
                    ' The stored position is shifted by one to give the list index, so position -1
                    ' selects the first item.
                    cmbDIAG_POS_L(ni).SelectedIndex = .POsition + 1
                    txtDIAG_JEU(ni).Text = valDIM(.jeu_prim, False, False)
                    txtPGOU_Débord(ni).Text = valDIM(.PGOU_Débord, False, False)

                End With
            Next d

            ' Unused slots up to three are filled from the last defined diagonal. With nbre_diag =
            ' 1, slots d = 2 and 3 (ni 1 and 2) take their material and section from diag(1), and
            ' their other fields from the controls at index 0, which were filled just above.
            nlast = Att04.nbre_diag - 1
            For d = Att04.nbre_diag + 1 To 3
                ni = d - 1
                With Att04.diag(Att04.nbre_diag)
                    BL_CmbMat_Init(cmbD_MAT(ni), .numat, "")
                    diag_sec(d) = .section
                    cmdD_SEC(ni).Text = LibelléSection(.section, False, 1, 1000, False, -1)
                    cmbDIAG_POS_L(ni).SelectedIndex = cmbDIAG_POS_L(nlast).SelectedIndex
                End With
                ' The diameter list is built first and then given the last diagonal's selection,
                ' so the 12 passed here only affects how the list is initialised.
                iniIndexCmbVal(cmbDIA(ni), 12, -1)
                cmbDIA(ni).SelectedIndex = cmbDIA(nlast).SelectedIndex
                txtPINCE1(ni).Text = txtPINCE1(nlast).Text
                If ni = 0 Then
                    If nlast = 0 Then _txtNOMBRE_0.Text = _txtNOMBRE_0.Text
                    If nlast = 1 Then _txtNOMBRE_0.Text = _txtNOMBRE_1.Text
                    If nlast = 2 Then _txtNOMBRE_0.Text = _txtNOMBRE_2.Text
                End If
                If ni = 1 Then
                    If nlast = 0 Then _txtNOMBRE_1.Text = _txtNOMBRE_0.Text
                    If nlast = 1 Then _txtNOMBRE_1.Text = _txtNOMBRE_1.Text
                    If nlast = 2 Then _txtNOMBRE_1.Text = _txtNOMBRE_2.Text
                End If
                If ni = 2 Then
                    If nlast = 0 Then _txtNOMBRE_2.Text = _txtNOMBRE_0.Text
                    If nlast = 1 Then _txtNOMBRE_2.Text = _txtNOMBRE_1.Text
                    If nlast = 2 Then _txtNOMBRE_2.Text = _txtNOMBRE_2.Text
                End If

                txtPINCE2(ni).Text = txtPINCE2(nlast).Text
                txtECART(ni).Text = txtECART(nlast).Text
                ' The quality list is built with -2 and then takes the last diagonal's selected
                ' index.
                IniCmbBouQual(cmbQUALITE(ni), -2)
                cmbQUALITE(ni).SelectedIndex = cmbQUALITE(nlast).SelectedIndex
                txtTRUSQ(ni).Text = txtTRUSQ(nlast).Text
                txtPGOU_Débord(ni).Text = txtPGOU_Débord(nlast).Text
                cmbTRUSQ(ni).SelectedIndex = cmbTRUSQ(nlast).SelectedIndex
            Next d
            ' The copy flags for diagonals 2 and 3 are read whatever nbre_diag is, as long as it
            ' is from 1 to 3.
            For d = 2 To 3
                ni = d - 1
                iniCHK(chk_CopieDiag1(ni), Att04.diag(d).CopieDiag1)
            Next d
        End If
        iniLoadForm = iniLoadFormSave
    End Sub

    ''' <summary>
    ''' Sets up the plus/minus images and runs OnChgDSec for all three diagonal slots, then styles
    ''' the locked fields. The per-diagonal locks cover only the first nbre_diag slots, and
    ''' OnChgPSec runs last, after the locks are applied.
    ''' </summary>
    Public Sub LockMLvalues()
        Dim di As Short
        Dim i As Short
        ini_plus_moins(imgPSEC_PLUS, imgPSEC_Moins)

        For i = 1 To 3
            di = i - 1
            ini_plus_moins(imgDSEC_Plus(di), imgDSEC_Moins(di))
            OnChgDSec(i)
        Next i

        ' Passing True keeps these two lists select-only even when LockML is False.
        LockCmb(Me.cmbNbBouMini, True)
        LockCmb(Me.cmbNbreDiag, True)
        Lockchk(chk_DeformationGenante)
        LockTxt(txtPRIM_ANGLE)
        LockCmb(cmbP_MAT, True)
        Lockchk(chkPSEC_Tourne)
        LockLbl(cmdP_SEC)
        For i = 1 To Att04.nbre_diag
            di = i - 1
            Lockchk(chkTourne(di))
            LockLbl(cmdD_SEC(di))
            LockTxt(txtDIAG_ANGLE(di))
            LockCmb(cmbD_MAT(di), True)
        Next i

        OnChgPSec()
    End Sub

    ''' <summary>
    ''' A locked checkbox is shown in italics, and an unlocked one in normal text.
    ''' </summary>
    Public Sub Lockchk(ByRef chk As CheckBox)
        chk.Font = VB6.FontChangeItalic(chk.Font, LockML)
    End Sub
    Public Sub LockLbl(ByRef lbl As Label)
        ' The OLE colours with the high bit set are system colours: index &HF is button face, used
        ' for the greyed locked look, and 5 is the window background.
        lbl.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(LockML, &H8000000F, &H80000005)))
    End Sub

    Public Sub LockTxt(ByRef txt As TextBox)
        With txt
            ' ReadOnly stops typing but keeps the text selectable, and the grey background shows
            ' the locked state.
            .ReadOnly = LockML
            .BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(LockML, &H8000000F, &H80000005)))
        End With
    End Sub

    Public Sub LockCmb(ByRef cmb As ComboBox, Optional ByVal AlwaysDropDownList As Boolean = False)
        With cmb
            ' DropDownList allows only existing items to be chosen. DropDown, used when unlocked,
            ' also accepts typed text.
            If LockML Or AlwaysDropDownList Then
                .DropDownStyle = ComboBoxStyle.DropDownList
            Else
                .DropDownStyle = ComboBoxStyle.DropDown
            End If
            .BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(LockML, &H8000000F, &H80000005)))
        End With
    End Sub

    ''' <summary>
    ''' Saves the form setup and the selected main tab. For main tabs 1 to 4 it also saves the
    ''' selection of the nested tab control on that page: index 1 is SSMain, and 2 to 4 map to
    ''' SSDiag(0) to SSDiag(2). Main tab 0 has no nested save.
    ''' </summary>
    Private Sub BL04_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        Select Case SSTab1.SelectedIndex
            Case 1
                SSTab_SaveDer(Me, SSMain, False)
            Case 2
                SSTab_SaveDer(Me, SSDiag(0), True)
            Case 3
                SSTab_SaveDer(Me, SSDiag(1), True)
            Case 4
                SSTab_SaveDer(Me, SSDiag(2), True)
        End Select

        ' The shared diagonal highlight and the iniSS flag are reset before the form is disposed.
        allum_nudiag = 0
        iniSS = False

        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.AngleGusset, "saisie04")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgDISP_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        ' MouseButtons stores Left as &H100000, Right as &H200000 and Middle as &H400000, so
        ' dividing gives 1, 2 or 4. The other MouseDown handlers below record the button in the
        ' same way.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgDSEC_Moins_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgDSEC_Plus_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Plus.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgEFFORTS_DIAG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS_DIAG.Click
        xcmd("EFFORTS_DIAG")
    End Sub

    Private Sub imgEFFORTS_MEMB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS_MEMB.Click
        xcmd("EFFORTS_MEMB")
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE)
    End Sub

    Private Sub imgNOTE_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        xcmd(cmd_icoPROPDISP)
    End Sub

    Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT)
    End Sub

    Private Sub imgQUIT_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    ''' <summary>
    ''' d is the step passed to Offset_Section to move from the current primary section. The label
    ''' is then refreshed and OnChgPSec runs, as it does at the end of LockMLvalues.
    ''' </summary>
    Public Sub chgPsec(ByRef d As Short)
        prim_sec = Offset_Section(prim_sec, d, False)
        cmdP_SEC.Text = LibelléSection(prim_sec, False, 1, 1000, False, -1)
        OnChgPSec()
    End Sub

End Class
