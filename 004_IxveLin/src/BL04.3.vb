' Event handlers for a settings form. The settings cover one primary member, up to three diagonals
' held in control arrays indexed 0 to 2, and gusset options. Almost every change handler exits
' while IsInitializing is set, adjusts related visibility or copies values, then calls VerifAuto.
' A change to the index-0 combo is passed to CopyCMB together with the index-1 and index-2 combos.
' The shared iniLoadForm flag is raised while values are filled in by code and restored
' afterwards. Load fills the lists, calls affiche and LockMLvalues, clears iniLoadForm, and then
' syncs the auto-verify toolbar.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class BL04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key passed to SetupFormRead and wcfgInt, so the form's settings and the AutoVerif choice are
    ''' stored under it.
    ''' </summary>
    Private Const nprg As String = "ML_ATT04"

    ''' <summary>
    ''' Count fields for the primary and the three diagonals are separate NumericUpDown fields
    ''' rather than a control array, so code reaches them by name.
    ''' </summary>
    Public WithEvents txtP2NOMBRE As System.Windows.Forms.NumericUpDown
    Public WithEvents txtP1NOMBRE As System.Windows.Forms.NumericUpDown
    Public WithEvents _txtNOMBRE_0 As System.Windows.Forms.NumericUpDown
    Public WithEvents _txtNOMBRE_2 As System.Windows.Forms.NumericUpDown
    Public WithEvents _txtNOMBRE_1 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Shown only while the post-treatment combo is at index 1.
    ''' </summary>
    Public WithEvents chk_PGOU_ini As System.Windows.Forms.CheckBox


    ''' <summary>
    ''' The IsInitializing guard, repeated in every change handler, keeps VerifAuto from running
    ''' while the designer sets initial control values.
    ''' </summary>
    Private Sub chk_DeformationGenante_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_DeformationGenante.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub


    Private Sub chk_FiletageNoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_FiletageNoCis.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_PGOU_NoVerifPince_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PGOU_NoVerifPince.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chkPSEC_Tourne_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPSEC_Tourne.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmb_PGOU_PostTrait_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PGOU_PostTrait.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
        ' Index 1 is "Suppression Bords" in the list order set at load (simple = 0, Suppression
        ' Bords = 1, Rectangulaire = 2), so the edge list and chk_PGOU_ini appear only for that
        ' choice.
        Dim bOK As Boolean = (cmb_PGOU_PostTrait.SelectedIndex = 1)
        txt_PGOU_SupprBord_Lst.Visible = bOK
        chk_PGOU_ini.Visible = bOK
    End Sub

    Private Sub cmb_WELD_Q_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_WELD_Q.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbDIA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDIA.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' GetIndex gives the sender's position in the control array. Only a change on diagonal 0
        ' is propagated, through CopyCMB, to the combos of diagonals 1 and 2.
        Dim Index As Short = cmbDIA.GetIndex(eventSender)
        If Index = 0 Then
            Call CopyCMB(cmbDIA(0), cmbDIA(1), cmbDIA(2))
        End If
        VerifAuto()
    End Sub

    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' iniLoadForm is set while a load is already refreshing the form. Entry 0 is ignored, so
        ' choosing it loads nothing.
        If iniLoadForm Then Exit Sub
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub
        Dim sFile As String
        ' Builds the path from dSTANDARD, the selected item text and the suffix ".BLS" plus 4
        ' formatted as "00". For example, item "A" gives dSTANDARD & "A.BLS04".
        sFile = dSTANDARD & cmbFicBLS.Items(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(CShort(4), "00")
        ' LireValeurs runs before BL04_load, so whatever it does with the current values happens
        ' before the file's values arrive.
        Call LireValeurs()
        Call BL04_module_AttCORN_Gousset.BL04_load(sFile, True, False, True)
        Dim iniLoadFormEchange As Boolean = iniLoadForm
        ' Raising iniLoadForm while affiche refreshes the controls stops this handler from
        ' starting a second load if the selection is changed by code. The saved value is restored
        ' rather than set to False so that an outer load keeps its state.
        iniLoadForm = True
        Call affiche()
        iniLoadForm = iniLoadFormEchange
        VerifAuto()
    End Sub

    Private Sub cmbPDIA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPDIA.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbPQUALITE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPQUALITE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbPTRUSQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPTRUSQ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The primary member uses unit label URTF_DIM(4); the diagonals use labels 100 to 102.
        Call txtTRUSQ_visible(cmbPTRUSQ, txtPTRUSQ, URTF_DIM(4))
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Selection 1 shows both the value box and the unit label, and selection 2 shows only the
    ''' value box. Selections 0, 3 and 4 ("auto", "mini", "maxi") and no selection hide both,
    ''' because both flags start False.
    ''' </summary>
    Public Sub txtTRUSQ_visible(ByRef cmb As System.Windows.Forms.ComboBox, ByRef txtV As System.Windows.Forms.TextBox, ByRef lblU As System.Windows.Forms.Label)
        Dim bMnt, bInt As Boolean
        Select Case cmb.SelectedIndex
            Case 1 'mnt
                bInt = True : bMnt = True
            Case 2 'int
                bInt = True
        End Select
        txtV.Visible = bInt
        lblU.Visible = bMnt
    End Sub

    Private Sub cmbQUALITE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbQUALITE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbQUALITE.GetIndex(eventSender)
        If Index = 0 Then
            Call CopyCMB(cmbQUALITE(0), cmbQUALITE(1), cmbQUALITE(2))
        End If
        VerifAuto()
    End Sub

    Private Sub cmbTRUSQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTRUSQ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbTRUSQ.GetIndex(eventSender)
        ' Visibility is updated for the changed diagonal itself before a change on diagonal 0 is
        ' copied to the others. For Index = 2 the label is URTF_DIM(102).
        Call txtTRUSQ_visible(cmbTRUSQ(Index), txtTRUSQ(Index), URTF_DIM(100 + Index))
        If Index = 0 Then
            Call CopyCMB(cmbTRUSQ(0), cmbTRUSQ(1), cmbTRUSQ(2))
        End If
        VerifAuto()
    End Sub

    Private Sub cmdCopierToutDiag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopierToutDiag.Click
        ' Copies every diagonal-0 setting onto diagonal Index. iniLoadForm is raised during the
        ' copy and VerifAuto runs once at the end, after all fields are set.
        Dim Index As Short = cmdCopierToutDiag.GetIndex(eventSender)
        Dim iniLoadFormEchange As Boolean = iniLoadForm
        iniLoadForm = True

        chk_CopieDiag1(Index).CheckState = System.Windows.Forms.CheckState.Checked
        cmbDIA(Index).SelectedIndex = cmbDIA(0).SelectedIndex
        cmbTRUSQ(Index).SelectedIndex = cmbTRUSQ(0).SelectedIndex
        cmbQUALITE(Index).SelectedIndex = cmbQUALITE(0).SelectedIndex
        txtPINCE1(Index).Text = txtPINCE1(0).Text
        txtPINCE2(Index).Text = txtPINCE2(0).Text
        ' The count fields are not an array, so the target is chosen by index; for Index 0 nothing
        ' is copied.
        If Index = 1 Then _txtNOMBRE_1.Text = _txtNOMBRE_0.Text
        If Index = 2 Then _txtNOMBRE_2.Text = _txtNOMBRE_0.Text
        txtECART(Index).Text = txtECART(0).Text
        txtDIAG_JEU(Index).Text = txtDIAG_JEU(0).Text
        txtPGOU_Débord(Index).Text = txtPGOU_Débord(0).Text

        iniLoadForm = iniLoadFormEchange
        VerifAuto()
    End Sub

    Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
        Call xcmd("TAB_ATT")
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Each image sets the option directly and then lets chkAutoVerif_Click apply and save it.
        OptAffAtt(4).AutoVerif = False : Call chkAutoVerif_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(4).AutoVerif = True : Call chkAutoVerif_Click()
    End Sub

    ''' <summary>
    ''' Entry 4 of OptAffAtt holds this form's options. VerifAuto runs only when auto-verify is on
    ''' and no load is in progress. The manual Validate and Apply buttons show only when auto-verify
    ''' is off, and only one of the two toggle images is visible at a time. The flag is written to
    ''' configuration on every call.
    ''' </summary>
    Private Sub chkAutoVerif_Click()
        Dim i As Integer = 4
        If OptAffAtt(i).AutoVerif And Not iniLoadForm Then VerifAuto()
        imgVALIDER.Visible = Not OptAffAtt(i).AutoVerif
        imgAPPLIQUER.Visible = Not OptAffAtt(i).AutoVerif
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(i).AutoVerif
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(i).AutoVerif
        wcfgInt(nprg, "AutoVerif", OptAffAtt(i).AutoVerif)
    End Sub

    Private Sub chkTourne_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTourne.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = chkTourne.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub cmbD_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbD_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbD_MAT.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub cmbDIAG_POS_L_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDIAG_POS_L.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbDIAG_POS_L.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub cmbG_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbG_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbNbBouMini_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbBouMini.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbNbreDiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbreDiag.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The list holds "1" to "3", so SelectedIndex + 1 is the diagonal count. For example,
        ' index 1 gives 2, which enables tab 3 and disables tab 4 together with the third
        ' diagonal's copy controls.
        Dim i As Short = cmbNbreDiag.SelectedIndex + 1
        Dim b As Boolean = (i > 1)
        SSTab1.TabPages(3).Enabled = b
        chk_CopieDiag1(1).Visible = b
        cmdCopierToutDiag(1).Visible = b
        b = (i > 2)
        SSTab1.TabPages(4).Enabled = b
        chk_CopieDiag1(2).Visible = b
        cmdCopierToutDiag(2).Visible = b
        VerifAuto()
    End Sub

    Private Sub cmbP_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbP_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmdD_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdD_SEC.Click
        ' Array index 0 to 2 maps to commands DIAG_SEC_1 to DIAG_SEC_3. Nothing runs while LockML
        ' is set.
        Dim i As Short = cmdD_SEC.GetIndex(eventSender)
        If Not LockML Then
            Call xcmd("DIAG_SEC_" & i + 1)
            VerifAuto()
        End If
    End Sub

    Private Sub cmdP_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdP_SEC.Click
        If Not LockML Then
            Call xcmd("PRIM_SEC")
            VerifAuto()
        End If
    End Sub

    Private Sub BL04_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' iniSS makes the last-tab restore happen only on the first activation, not each time the
        ' form regains focus.
        If Not iniSS Then
            Call SSTab_LastTab(Me, SSTab1)
            Call SSTab_LastTab(Me, SSMain)
            Call SSTab_LastTab(Me, SSDiag(0), True)
            Call SSTab_LastTab(Me, SSDiag(1), True)
            Call SSTab_LastTab(Me, SSDiag(2), True)
            iniSS = True
        End If
    End Sub

    Private Sub BL04_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Escape sends the QUITTER command; other keys pass through unchanged.
            Case System.Windows.Forms.Keys.Escape : Call xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL04_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        uLong_Renamed = 1

        Call SetupFormRead(Me, nprg)

        ' Values are locked only when BL_Lock_ValPTQ is set and assUTI is a non-empty string.
        LockML = (BL_Lock_ValPTQ And (assUTI > ""))

        With ICO
            Call barOutilsInit(imgQUIT, .ImgQUITTER)
            Call barOutilsAjout(imgVALIDER, .imgVALIDER)
            Call barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False)
            Call barOutilsAjout_AutoVerif(Me)
            Call barOutilsAjout(imgSAVE, .imgSAUVE)
            Call barOutilsAjout(imgEFFORTS_MEMB, .imgEFFORTS, , "#-477# #-780#")
            Call barOutilsAjout(imgEFFORTS_DIAG, .imgEFFORTS, False, "#-477# #-779#")
            Call barOutilsAjout(imgNOTE, .imgNOTE)
            Call barOutilsAjout(imgTRACER, .imgTRACER, False)
            Call barOutilsAjout(imgDISP, .imgOPTION_AFF)
            Call barOutilsAjout(imgAIDE, .imgAIDE)
        End With

        Call ini_icoPROP(Me, e_JType.Paterne_Att)

        ' One pass per diagonal fills the diagonal's combos at index ii = 0 to 2 and adds "1" to
        ' "3" to the count list. Position items are cleared first, but the TRUSQ items are added
        ' without clearing.
        For i As Short = 1 To 3
            Dim ii As Short = i - 1
            cmbNbreDiag.Items.Add(CStr(i))
            Call inicmbDiaBou(cmbDIA(ii))
            cmbDIAG_POS_L(ii).Items.Clear()
            Call Cmb_AddLstItem(cmbDIAG_POS_L(ii), CStr(-782), CStr(-771), CStr(-781))
            ' Same five-item order as cmbPTRUSQ, which txtTRUSQ_visible relies on for indexes 1
            ' and 2.
            Call Cmb_AddLstItem(cmbTRUSQ(ii), "auto", CStr(-318), CStr(-340), "mini", "maxi")
        Next i

        Call inicmbDiaBou(cmbPDIA)
        With cmbNbBouMini.Items
            .Add("mini") : .Add("mini=2") : .Add("mini+1")
        End With
        Call Cmb_AddLstItem(cmbPTRUSQ, "auto", CStr(-318), CStr(-340), "mini", "maxi")
        ' Item order fixes index 1 as the choice that shows the edge list and chk_PGOU_ini.
        Call Cmb_AddLstItem(cmb_PGOU_PostTrait, "simple", "Suppression Bords", "Rectangulaire")

        Call Cmb_AddLstItem(cmb_Verif_BlockShearing_Gusset, "Auto", "Non")
        Call Cmb_AddLstItem(cmb_Verif_BlockShearing_Angles, "Auto", "Non")

        ' iniLoadForm stays True through iniCHK, affiche and LockMLvalues. It is cleared just
        ' before chkAutoVerif_Click so that this final call can run VerifAuto when auto-verify is
        ' on.
        iniLoadForm = True
        Call iniCHK(chk_PGOU_ini, A04_Elev_PGOU_ini)
        Call affiche()
        Call LockMLvalues()

        iniLoadForm = False
        Call chkAutoVerif_Click()
    End Sub
End Class
