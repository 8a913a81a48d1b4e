' Sets up a form of numeric, list and check-box inputs and keeps their enabled and visible states
' in step with one another. On load it builds the toolbar and small icons, fills the fixed lists
' and loads values. It then applies the two group-count selectors and runs the auto-verify toggle.
' Almost every input handler returns early while IsInitializing is set, and otherwise ends by
' calling VerifAuto. The shared flag iniLoadForm marks both the load phase and programmatic copies
' between the paired position lists, so nested handlers skip work that would repeat.
Imports VB = Microsoft.VisualBasic

Partial Friend Class BL06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The group-0 and group-1 up-down boxes for each axis are separate members rather than a
    ''' control array. Handlers that loop over groups therefore pick them with an If on the group
    ''' index.
    ''' </summary>
    Public WithEvents _TXTBouAil_nx_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAil_nx_0 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAme_nx_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAme_nx_0 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAil_ny_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAil_ny_0 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAme_ny_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _TXTBouAme_ny_0 As System.Windows.Forms.NumericUpDown

    '========================================================================================
    '==================================== CONFIGURATION =====================================
    '========================================================================================
    '------------------------------- programme et communes ----------------------------------
    '//////////////////////////////////////////////////////////////////////////////////////
    Private Sub BL06_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim n As Short
        Call COMMUN.SetupFormRead(Me, nprg)

        ' barOutilsInit comes before the barOutilsAjout calls, which add the toolbar buttons one
        ' after another; only imgAPPLIQUER and imgTRACER pass False as the third argument.
        With ICO
            Call COMMUN.barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            Call COMMUN.barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            Call COMMUN.barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            Call COMMUN.barOutilsAjout_AutoVerif(Me)
            Call COMMUN.barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            Call COMMUN.barOutilsAjout(imgEFFORTS, .imgEFFORTS, True, CStr(-477)) 'efforis console
            Call COMMUN.barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#") 'justification
            Call COMMUN.barOutilsAjout(imgTRACER, .imgTRACER, False, "")
            Call COMMUN.barOutilsAjout(imgVISION, .imgVISION, True, "")
            Call COMMUN.barOutilsAjout(imgDISP, .imgoption_aff, True, "")
            Call COMMUN.barOutilsAjout(imgAIDE, .imgAIDE, True, "")

            '-
            Call COMMUN.imgPETITPLUS(imgPSEC_PLUS)
            Call COMMUN.imgPETITMOINS(imgPSEC_Moins)
            Call COMMUN.imgPETITPLUS(imgPLAsec_Plus)
            Call COMMUN.imgPETITMOINS(imgPLAsec_Moins)
            ' The optimise icons copy their Image from ICO instead of going through the COMMUN
            ' plus/minus helpers used for the other small buttons.
            imgPLA_Optim_Sec.Image = ICO.imgPETIT_OPTIM.Image
            imgPLA_Optim_Lng.Image = ICO.imgPETIT_OPTIM.Image
            Call COMMUN.imgPETITPLUS(imgPLEsec_Plus)
            Call COMMUN.imgPETITMOINS(imgPLEsec_Moins)
            Call COMMUN.imgPETITPLUS(imgPLIsec_Plus)
            Call COMMUN.imgPETITMOINS(imgPLIsec_Moins)
            imgOptim_Dia_Ame.Image = ICO.imgPETIT_OPTIM.Image
            imgOptim_Dia_Aile.Image = ICO.imgPETIT_OPTIM.Image
        End With

        '---
        Call ini_icoPROP(Me, 6, True, False)

        '------------------------------ initialisation majeure ----------------------------------
        iniLoadForm = True
        Call COMMUN.Cmb_AddLstItem(cmbClasseAttHR, CStr(-883), CStr(-884), "", "", "")
        Call COMMUN.Cmb_AddLstItem(cmbPLA_pos, CStr(-675), CStr(-472), CStr(-676), "", "")
        ' n runs from 1 to 2 so both array slots, 0 and 1, of the web and flange position lists
        ' are filled.
        For n = 1 To 2
            ini_CmbBou_PosP0(cmbBouAme_PosP0(n - 1))
            ini_CmbBou_PosP0(cmbBouAil_PosP0(n - 1))
        Next
        Call COMMUN.Cmb_AddLstItem(cmb_Verif_Dmax, CStr(120), CStr(95), CStr(-259), "", "")
        ' affi_val must run before the two NbGrp handlers below, since those read the group counts
        ' it has just set.
        Call affi_val()
        ' The handlers are called directly so the group controls start enabled or disabled to
        ' match the loaded counts; like any call, they still return at once if IsInitializing is
        ' set.
        Call cmbBouAme_NbGrp_SelectedIndexChanged(cmbBouAme_NbGrp, New System.EventArgs())
        Call cmbBouAil_NbGrp_SelectedIndexChanged(cmbBouAil_NbGrp, New System.EventArgs())
        iniLoadForm = False

        ' Runs after iniLoadForm is cleared, so when AutoVerif is on, the first verification
        ' happens here with every value in place.
        Call chkAutoVerif_Click()

    End Sub
    Private Sub BL06_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' iniSS makes the last-tab restore happen on the first activation only; later activations
        ' leave the user's current tab alone.
        If iniSS = False Then
            Call SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
            iniSS = True
        End If
    End Sub
#Region "Touches clavier"
    Private Sub BL06_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape asks xcmd to close the form. The key code is written back unchanged, and the key
        ' is swallowed only when its code is 0, which Escape never is.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER") 'appel la fermeture de la fenetre
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
#End Region

    '--------------
    Private Sub cmdPLAsec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPLAsec.Click
        ' The command buttons below do no work themselves; each passes a command name to xcmd.
        Call xcmd("PLA_SEC")
    End Sub
    Private Sub cmdPLEsec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPLEsec.Click
        Call xcmd("PLE_SEC")
    End Sub
    Private Sub cmdPLIsec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPLIsec.Click
        Call xcmd("PLI_SEC")
    End Sub
    Private Sub cmdPouSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPOUsec.Click
        Call xcmd("POU_SEC")
    End Sub

    '---
    Private Sub cmdRAZ_lng_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRAZ_lng.Click
        Call xcmd("RAZ_LNG")
    End Sub
    Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
        Call xcmd("TAB_ATT")
    End Sub
    '----------- chaise
    Private Sub cmbPLA_pos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLA_pos.SelectedIndexChanged
        ' Returns early while IsInitializing is set, so values assigned during setup do not start
        ' a verification; the same guard opens the handlers that follow.
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub cmbPLAmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLAmat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub cmbPLArev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLArev.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    '----------- efforts
    Private Sub cmbPLEmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLEmat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbPLErev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLErev.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbPLImat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLImat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbPLIrev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLIrev.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    '----------- potelet
    Private Sub cmbPOUmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUmat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbPOUrev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUrev.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub chk_PLe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PLe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' ok drives the enabled state of every outer-plate input. OnChgPLESec and test_BouAilNbGrp
        ' run only when the box is checked. BouAile_Enabled runs in both cases because the flange
        ' bolts depend on this box. VerifAuto comes last so it sees the settled states.
        Dim ok As Boolean = (chk_PLe.CheckState = System.Windows.Forms.CheckState.Checked)
        cmdPLEsec.Enabled = ok
        imgPLEsec_Moins.Visible = ok
        imgPLEsec_Plus.Visible = ok
        If ok = True Then Call OnChgPLESec()
        cmbPLEmat.Enabled = ok
        cmbPLErev.Enabled = ok
        txtPLElng.Enabled = ok
        Call BouAile_Enabled()
        If ok = True Then Call test_BouAilNbGrp()
        Call VerifAuto()
    End Sub
    Private Sub chk_PLi_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PLi.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Same sequence as the outer-plate handler, for the inner-plate inputs.
        Dim ok As Boolean = (chk_PLi.CheckState = System.Windows.Forms.CheckState.Checked)
        cmdPLIsec.Enabled = ok
        imgPLIsec_Moins.Visible = ok
        imgPLIsec_Plus.Visible = ok
        If ok = True Then Call OnChgPLISec()
        cmbPLImat.Enabled = ok
        cmbPLIrev.Enabled = ok
        txtPLIlng.Enabled = ok
        Call BouAile_Enabled()
        If ok = True Then Call test_BouAilNbGrp()
        Call VerifAuto()
    End Sub
    Public Sub BouAile_Enabled()
        Dim ok As Boolean
        ok = ((chk_PLi.CheckState = System.Windows.Forms.CheckState.Checked) Or ((chk_PLe.CheckState = System.Windows.Forms.CheckState.Checked) And (POU_sec.pro.typ = METAL.e_SectionForm.I)))
        lblBouDiaAiles.Enabled = ok
        cmbBouAil_Dia.Enabled = ok
        cmbBouAil_NbGrp.Enabled = ok
        txtBouAil_jeu.Enabled = ok
        Dim i As Short
        ' Both groups are set alike here without consulting cmbBouAil_NbGrp, so this can enable
        ' group 1 even when only one group is selected.
        For i = 0 To 1
            lblBouAil_nuGrp(i).Enabled = ok
            cmbBouAil_PosP0(i).Enabled = ok
            txtBouAil_Dx(i).Enabled = ok
            txtBouAil_Dy(i).Enabled = ok
            If i = 0 Then
                _TXTBouAil_nx_0.Enabled = ok
                _TXTBouAil_ny_0.Enabled = ok
            Else
                _TXTBouAil_nx_1.Enabled = ok
                _TXTBouAil_ny_1.Enabled = ok
            End If
            txtBouAil_ex(i).Enabled = ok
            txtBouAil_ey(i).Enabled = ok
        Next i
    End Sub
    '------------------------------
    'boutons attache
    Private Sub chk_AtmosProtégée_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub chk_BouAME_SymX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_BouAME_SymX.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub chk_BouAIL_SymX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_BouAIL_SymX.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbBouCls_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouCls.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbClasseAttHR_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseAttHR.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    '------------------------ remplissage bouloneries --------------------------------
    Private Sub cmbBouFic_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouFic.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim nomBLB As String = ""
        Dim tClas(12) As METAL.Tclas
        ' The file name is dprg plus the selected list text plus ".BLB". Dir returns an empty
        ' string when no such file exists, and then nothing on the form changes.
        Dim fichier As String = dprg & cmbBouFic.Text & ".BLB"
        Dim n As Short
        Dim clsHR As Single
        If Dir(fichier) > "" Then
            'lecture du fichier BLB
            Call METAL.LoadFicBou(fichier, clsHR, nomBLB, nomBLB, n, tClas, nbou, bou, clsHR)
            'remplissage de la liste des classes de boulons
            With cmbBouCls
                Dim BouCls As Single
                ' The current class is kept across the rebuild. If nothing is selected, BouCls_ini
                ' is the value to match. If tClas(3).ClasBou equals BouCls, SelectedIndex becomes
                ' 2 and the tooltip shows that class's sig times 1000 through valPRS with its
                ' unit.
                If .SelectedIndex = -1 Then BouCls = BouCls_ini Else BouCls = COMMUN.cmb_val(cmbBouCls)
                .Items.Clear()
                Dim i As Short
                For i = 1 To n
                    .Items.Add(CStr(tClas(i).ClasBou))
                    If BouCls = tClas(i).ClasBou Then .SelectedIndex = i - 1 : ToolTip1.SetToolTip(cmbBouCls, valPRS(tClas(i).sig * 1000) & Unit_PRS())
                Next i
                ' When no entry matches, the first class is selected and its value goes into the
                ' tooltip. Each SelectedIndex assignment here raises
                ' cmbBouCls_SelectedIndexChanged and so VerifAuto.
                If .SelectedIndex = -1 Then
                    .SelectedIndex = 0
                    ToolTip1.SetToolTip(cmbBouCls, valPRS(tClas(1).sig * 1000) & Unit_PRS())
                End If
            End With
            Call BOLERO1.Ini_CmbBou(cmbBouAme_Dia, BouDiaAme_ini)
            Call BOLERO1.Ini_CmbBou(cmbBouAil_Dia, BouDiaAil_ini)
            ' A positive clsHR shows the HR class list and hides the deformation and thread
            ' options. Zero does the reverse, and a negative value hides all four.
            lblClasseAttHR.Visible = (clsHR > 0) 'detection attaches HR
            cmbClasseAttHR.Visible = (clsHR > 0)
            chk_DeformationGenante.Visible = (clsHR = 0)
            chk_Filetage_NoCis.Visible = (clsHR = 0)
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub chk_DeformationGenante_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_DeformationGenante.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub chk_Filetage_NoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Filetage_NoCis.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub chk_NoTest_MaxEdgeX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NoTest_MaxEdgeX.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    '---------------------------------------------------------------------------
    'bouton verif
    Private Sub chkAutoVerif_Click()
        ' MND selects this form's entry in OptAffAtt. While AutoVerif is on, the manual validate
        ' and apply buttons are hidden and the OFF icon is shown. The setting is then written to
        ' configuration under nprg with the key "AutoVerif".
        Dim MND As Integer = 6
        If OptAffAtt(MND).AutoVerif = True And iniLoadForm = False Then VerifAuto()
        imgVALIDER.Visible = Not OptAffAtt(MND).AutoVerif
        imgAPPLIQUER.Visible = Not OptAffAtt(MND).AutoVerif
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(MND).AutoVerif
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(MND).AutoVerif
        Call wcfgInt(nprg, "AutoVerif", OptAffAtt(MND).AutoVerif)
    End Sub
    '--------------------------------------------------------------------------
    '------------------------------ bouloons fonds d'ame ----------------------------------
    Private Sub cmbBouAme_Dia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAme_Dia.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbBouAme_NbGrp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAme_NbGrp.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim ok As Boolean
        Dim n As Short, i As Short
        For n = 1 To 2
            ' SelectedIndex of the count list is the number of active groups. Index 0 disables
            ' both groups, 1 enables group 1 only (i = 0), and 2 enables both.
            ok = (n <= (cmbBouAme_NbGrp.SelectedIndex))
            i = n - 1
            lblBouAme_nuGrp(i).Enabled = ok
            cmbBouAme_PosP0(i).Enabled = ok
            txtBouAme_Dx(i).Enabled = ok
            txtBouAme_Dy(i).Enabled = ok
            ' The up-down boxes have no array, so the group number picks which pair to set.
            If n = 1 Then
                _TXTBouAme_nx_0.Enabled = ok
                _TXTBouAme_ny_0.Enabled = ok
            Else
                _TXTBouAme_nx_1.Enabled = ok
                _TXTBouAme_ny_1.Enabled = ok
            End If
            txtBouAme_ex(i).Enabled = ok
            txtBouAme_ey(i).Enabled = ok
        Next
        Call VerifAuto()
    End Sub
    Private Sub cmbBouAme_PosP0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAme_PosP0.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' GetIndex tells which element of the position array raised the event. VerifAuto runs
        ' first, so this verification still sees the old group-1 value.
        Dim numIndex As Short = cmbBouAme_PosP0.GetIndex(eventSender)
        Call VerifAuto()
        If iniLoadForm = False Then
            ' iniLoadForm is raised around the copy so the nested event from element 1 skips this
            ' block, then the saved value is put back. If group 0 changes while group 1 is
            ' disabled, group 1 takes the same position, and the nested event runs VerifAuto again
            ' with that copied value.
            Dim iniLF_O As Boolean = iniLoadForm : iniLoadForm = True
            If numIndex = 0 And cmbBouAme_PosP0(1).Enabled = False Then
                cmbBouAme_PosP0(1).SelectedIndex = cmbBouAme_PosP0(0).SelectedIndex
            End If
            iniLoadForm = iniLF_O
        End If
    End Sub

    '------------------------------ bouloons ailes ----------------------------------
    Private Sub cmbBouAil_Dia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAil_Dia.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub
    Private Sub cmbBouAil_NbGrp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAil_NbGrp.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim ok As Boolean
        Dim n As Short, i As Short
        For n = 1 To 2
            ' Same rule as for the web bolts: the count list index gives how many of the two
            ' flange groups are active.
            ok = (n <= (cmbBouAil_NbGrp.SelectedIndex))
            i = n - 1
            lblBouAil_nuGrp(i).Enabled = ok
            cmbBouAil_PosP0(i).Enabled = ok
            txtBouAil_Dx(i).Enabled = ok
            txtBouAil_Dy(i).Enabled = ok
            If i = 0 Then _TXTBouAil_nx_0.Enabled = ok
            If i = 1 Then _TXTBouAil_nx_1.Enabled = ok
            txtBouAil_ex(i).Enabled = ok
            If i = 0 Then _TXTBouAil_ny_0.Enabled = ok
            If i = 1 Then _TXTBouAil_ny_1.Enabled = ok
            txtBouAil_ey(i).Enabled = ok
        Next n
        Call VerifAuto()
    End Sub
    Private Sub cmbBouAil_PosP0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAil_PosP0.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' Mirrors the web handler. A change to flange group 0 is copied into group 1 while group 1
        ' is disabled, with iniLoadForm raised so the nested event does not copy again.
        Dim numIndex As Short = cmbBouAil_PosP0.GetIndex(eventSender)
        Call VerifAuto()
        If iniLoadForm = False Then
            Dim iniLF_O As Boolean = iniLoadForm : iniLoadForm = True
            If numIndex = 0 And cmbBouAil_PosP0(1).Enabled = False Then
                cmbBouAil_PosP0(1).SelectedIndex = cmbBouAil_PosP0(0).SelectedIndex
            End If
            iniLoadForm = iniLF_O
        End If
    End Sub
End Class
