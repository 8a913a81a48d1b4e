' Lets the user pick which views, dimensions and personalised drawing options are shown for the
' attachment drawing. The values live in shared BL2_ globals and in the OptAffAtt entry at index
' attTYP. BL02_Affi copies the stored values into the controls when the form loads or after a file
' is opened. valide reads the controls back, writes them to configuration under nprg and redraws.
' Nearly every control handler ends in ValideAuto, which runs valide only when automatic mode is
' on and iniLoadForm is False, so bulk updates raise iniLoadForm, change several controls, restore
' the flag and call ValideAuto once. Toolbar clicks, Enter and Escape all go through the
' dispatcher xcmd.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class BL02_OptAff
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------
    ' Module    : BL02_OptAff
    ' DateTime  : 04/06/2008 08:51
    ' Purpose   : sélection des options pour écran ATTACHE
    '---------------------------------------------------------------------------------------

    Const attTYP As Short = 2 ' les attaches de lier/pied
    ''' <summary>
    ''' Name passed to the configuration helpers: the section of the OPT_AFF and OPT_VUE_* strings
    ''' written by valide, the AutoAff flag written by chkAutoValide_Click, and the name given to
    ''' SetupFormRead and SetupFormSave.
    ''' </summary>
    Const nprg As String = "ML_ATT02"

    ''' <summary>
    ''' Sets every check box reached by Check_All to va (0 clears, 1 checks), then sets two boxes
    ''' explicitly afterwards. iniLoadForm stays True meanwhile so each CheckStateChanged does not
    ''' redraw on its own. The previous flag is restored rather than forced to False, so a caller
    ''' that is already loading stays in loading mode, and one ValideAuto follows.
    ''' </summary>
    Private Sub chkTOUT(ByRef va As Short)
        Dim OldIni As Boolean = iniLoadForm
        iniLoadForm = True
        Check_All(Me, va)

        chg_Dessus_SecBeche.CheckState = va
        chkBL2_Côté_AffLignesCachées.CheckState = va
        iniLoadForm = OldIni
        ValideAuto()
    End Sub
    ''' <summary>
    ''' Called by almost every change handler. It does nothing while the form is being filled
    ''' (iniLoadForm True) or when automatic mode is off for this attachment type; in that case the
    ''' options reach the drawing only through Valider, Appliquer, Imprimer or Save.
    ''' </summary>
    Public Sub ValideAuto()
        ' on calcul que si Valide Auto 
        If (iniLoadForm = True Or Not OptAffAtt(attTYP).AutoAff) Then Exit Sub
        valide()

    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Turns automatic mode off; chkAutoValide_Click then swaps the toolbar images and stores
        ' the flag.
        OptAffAtt(attTYP).AutoAff = False
        chkAutoValide_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        ' Turns automatic mode on; chkAutoValide_Click applies the current options at once and
        ' stores the flag.
        OptAffAtt(attTYP).AutoAff = True
        chkAutoValide_Click()
    End Sub

    Private Sub txtDxVUE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDxVUE.TextChanged
        If IsInitializing Then Exit Sub
        ' In automatic mode every keystroke in the spacing field redraws, using whatever valtxt
        ' makes of the partly typed text.
        ValideAuto()
    End Sub

    Private Sub chg_VueCote_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueCote.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' The spacing field and the hidden-lines box are enabled only while the side view is
        ' checked. valide still reads the disabled controls, so their values are kept and saved.
        Dim EnabVal As Boolean = (chg_VueCote.CheckState = CheckState.Checked)
        lblBL2_dx_VueCoté.Enabled = EnabVal
        txtDxVUE.Enabled = EnabVal
        chkBL2_Côté_AffLignesCachées.Enabled = EnabVal
        ValideAuto()
    End Sub

    Private Sub chg_VueDessus_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueDessus.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Same pattern for the top view: its four dependent options follow the top-view box.
        Dim EnabVal As Boolean = (chg_VueDessus.CheckState = CheckState.Checked)
        chg_VueDessus_CotPot.Enabled = EnabVal
        chg_Dessus_SecBeche.Enabled = EnabVal
        chg_Dessus_SecPoteau.Enabled = EnabVal
        chg_Dessus_CotPlatine.Enabled = EnabVal
        ValideAuto()
    End Sub

    Private Sub chg_VueElev_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueElev.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Same pattern for the elevation view and its three dimension options.
        Dim EnabVal As Boolean = (chg_VueElev.CheckState = CheckState.Checked)
        chg_Elev_Cot_Beche.Enabled = EnabVal
        chg_Elev_AffCot_Niveau.Enabled = EnabVal
        chkBL2_Elev_AffCot_BarAncr.Enabled = EnabVal
        ValideAuto()
    End Sub
    Public Sub BL02_Affi()
        ' Fills every control from the stored options: OptAffAtt_Affi loads the common part,
        ' BL02_Affi_Pers the personalised part, and the remaining lines copy the BL2_ globals. It
        ' runs with iniLoadForm True so the change events it raises cannot call valide halfway,
        ' when only some controls hold the new values.
        Dim OldIni As Boolean = iniLoadForm
        '---------------------------------------------------------------------------------------
        ' Procedure:    BL02_Affi
        ' DateTime:     28/02/2007 17:35
        ' Purpose :     affi init (cad)
        '---------------------------------------------------------------------------------------
        '
        iniLoadForm = True
        ' DERNIER FICHIER CHOISI
        Call OptAffAtt_Affi(Me, COMMUN.e_JType.Base_Isection) ' affiche les valeurs depuis fichier de sauvegarde
        BL02_Affi_Pers()
        ' les options de vues
        chg_VueElev.CheckState = System.Math.Abs(BL2_VueElev)
        ' The globals are Booleans, and Visual Basic stores True as -1; Math.Abs turns -1 into 1
        ' (Checked) and leaves 0 as Unchecked. Option Strict Off allows the implicit conversion to
        ' CheckState, and the same rule applies to every box set here.
        chg_VueCote.CheckState = System.Math.Abs(BL2_VueCote)
        chg_VueDessus.CheckState = System.Math.Abs(BL2_VueDessus)
        chg_VueDessus_CotPot.CheckState = System.Math.Abs(BL2_CotPot)
        ' BL2_AffTige holds the SelectedIndex saved by valide, an index into the three items added
        ' in Load (0 non, 1 début, 2 tout).
        cmb_ListIndex(cmbTIGE, BL2_AffTige)
        ' Shown as text here and parsed back with valtxt in valide.
        txtDxVUE.Text = CStr(DxEntreVue)
        'les options d'affichage ELEV
        chg_Elev_AffCot_Niveau.CheckState = System.Math.Abs(BL2_Elev_AffCot_Niveau)
        chg_Elev_Cot_Beche.CheckState = System.Math.Abs(BL2_Elev_AffCot_LongBeche)
        chkBL2_Elev_AffCot_BarAncr.CheckState = System.Math.Abs(BL2_Elev_AffCot_BarAncr)
        chg_VueElev1_AffPlaquettes.CheckState = System.Math.Abs(BL2_Elev_AffPlaquettes)
        'les options d'affichage DESSUS
        chg_Dessus_SecPoteau.CheckState = System.Math.Abs(BL2_Dessus_DessinPoteau)
        chg_Dessus_CotPlatine.CheckState = System.Math.Abs(BL2_Dessus_AffCot_DimPlatine)
        chg_Dessus_SecBeche.CheckState = System.Math.Abs(BL2_Dessus_Beche)
        chg_VueDessus_Tiges.CheckState = System.Math.Abs(BL2_Dessus_Tiges)
        chg_VueDessus_Plaquettes.CheckState = System.Math.Abs(BL2_Dessus_Plaquettes)
        'les options d'affichage CÔTE
        chkBL2_Côté_AffLignesCachées.CheckState = System.Math.Abs(BL2_Côté_AffLignesCachées)
        chg_VueElev2_AffPlaquettes.CheckState = System.Math.Abs(BL2_Coté_AffPlaquettes)
        '---------------------
        iniLoadForm = OldIni
    End Sub


    Private Sub chg_VueDessus_CotPot_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueDessus_CotPot.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueDessus_Plaquettes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueDessus_Plaquettes.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueDessus_Tiges_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueDessus_Tiges.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub chg_VueElev1_AffPlaquettes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueElev1_AffPlaquettes.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueElev2_AffPlaquettes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueElev2_AffPlaquettes.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBL2_Côté_AffLignesCachées_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL2_Côté_AffLignesCachées.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBL2_Elev_AffCot_BarAncr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL2_Elev_AffCot_BarAncr.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub chk_Pers_WldP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pers_WldP.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' The weld combo is usable only while its box is checked; its text is still read and
        ' stored by BL02_Recup_Pers.
        cmb_Pers_WldP.Enabled = (chk_Pers_WldP.CheckState = CheckState.Checked)
        ValideAuto()
    End Sub


    Private Sub chk_Pers_WldS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pers_WldS.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Same rule for the second weld combo.
        cmb_Pers_WldS.Enabled = (chk_Pers_WldS.CheckState = CheckState.Checked)
        ValideAuto()
    End Sub
    Private Sub chkPers_Epure_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPers_Epure.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub


    Private Sub chkPers_TraitCoupe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPers_TraitCoupe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    ''' <summary>
    ''' Both TextChanged and SelectedIndexChanged are handled, so typed text and list picks both
    ''' reach ValideAuto. A single pick can raise both events, and then two redraws happen in
    ''' automatic mode.
    ''' </summary>
    Private Sub cmb_Pers_WldP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldP.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub cmb_Pers_WldP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldP.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub cmb_Pers_WldS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldS.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub cmb_Pers_WldS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldS.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub cmbTIGE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIGE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' Click carries no button, so the button recorded in DerButtonMouse by MouseDown decides.
        ' Only the left button saves; middle and right do nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE

            Case e_MouseButton.RIGHT

            Case e_MouseButton.LEFT
                xcmd("SAVE")
        End Select
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' MouseButtons flags are Left 0x100000, Right 0x200000 and Middle 0x400000. Integer
        ' division by 1048576 (0x100000) turns them into 1, 2 and 4; for example, a right press
        ' gives 2097152 \ 1048576 = 2, the code the Click handlers compare with e_MouseButton.
        DerButtonMouse = eventArgs.Button \ 1048576
    End Sub
    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' Template actions for the Base_Isection type: middle button edits, right changes and left
        ' opens.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
                xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT
                xcmd("TPL.CHG")
            Case e_MouseButton.LEFT
                xcmd("TPL.OPEN")

        End Select

    End Sub
    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        DerButtonMouse = eventArgs.Button \ 1048576
    End Sub

    ''' <summary>
    ''' Becomes True after the first activation restores the last tab, and is cleared again on
    ''' close.
    ''' </summary>
    Private iniSS As Boolean
    ''' <summary>
    ''' Checked first by each change handler; while it is True, the handler returns without updating
    ''' dependent controls or redrawing.
    ''' </summary>
    Private IsInitializing As Boolean
    Private Sub BL02_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus; without iniSS, each return to the
        ' form would reset the user's current tab.
        If iniSS Then Exit Sub
        SSTab_LastTab(Me, SSTab1, False, -1)
        iniSS = True
    End Sub

    Private Sub BL02_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Return and Keys.Escape equal the ASCII codes 13 and 27, which is why they can be
        ' compared with the character code: Enter validates and closes, Escape closes without
        ' validating.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL02_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Builds the toolbar; the quoted tooltip texts contain #-nnn# tokens that are passed
        ' through unchanged.
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0.0!)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgIMPR, .imgTRACER, True, "Appliquer+Imprimer\Dessin")
            barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(imgMINI, .imgMINI, False, "")
            barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(imgLOAD, .imgOUVRIR, False, "Ouvrir: #-603#=parcourir #-607#=dernier")
            barOutilsAjout(imgCOULEURS, .imgCOLORS, True, "")
            barOutilsAjout(imgTPL, .imgTPL, False, "")
            barOutilsAjout(imgUNIT, .imgBTN_MLU, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "#-677#: #-603#=#-679# #-607#=#-681#")

        End With

        Ini_lblOptEd(Me, False)
        ' The three items must exist before BL02_Affi selects one by index, so the combo is filled
        ' first.
        With cmbTIGE
            .Items.Clear()

            .Items.Add("non")
            .Items.Add("début")
            .Items.Add("tout")
        End With


        ' BL02_Affi fills the controls, then SetupFormRead runs with nprg. chkAutoValide_Click
        ' runs last, so the buttons match the stored mode and, in automatic mode, the drawing is
        ' refreshed from the loaded values.
        BL02_Affi()
        SetupFormRead(Me, nprg)
        chkAutoValide_Click()

    End Sub

    Private Sub chkAutoValide_Click()
        Const IND As Short = attTYP
        ' Applies immediately when automatic mode is switched on outside loading. Valider,
        ' Appliquer and the ON image show only in manual mode, and the OFF image only in automatic
        ' mode. CShort stores the flag as -1 for True or 0 for False.
        If OptAffAtt(IND).AutoAff And iniLoadForm = False Then ValideAuto()
        imgVALIDER.Visible = Not OptAffAtt(IND).AutoAff
        imgAPPLIQUER.Visible = Not OptAffAtt(IND).AutoAff
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(IND).AutoAff
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(IND).AutoAff
        wcfgInt(nprg, "AutoAff", CShort(OptAffAtt(IND).AutoAff))
    End Sub


    Private Sub BL02_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' SetupFormSave and SSTab_SaveDer pair with SetupFormRead in Load and SSTab_LastTab in
        ' Activated. iniSS is cleared so the next showing restores the tab again, and the form is
        ' then disposed.
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False

        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        ' The right button opens the help topic for the current tab by appending its index, for
        ' example tab 1 gives "A02_AFF_TAB1". The left button opens the general topic "A02_AFF",
        ' and the middle button does nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                CHMatt(e_JType.Base_Isection, "A02_AFF_TAB" & SSTab1.SelectedIndex)
            Case e_MouseButton.MIDDLE

            Case e_MouseButton.LEFT
                CHMatt(e_JType.Base_Isection, "A02_AFF")
        End Select

    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub
    Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
        xcmd("AFFICHER_PEN")
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd("IMPRIMER")
    End Sub
    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE

            Case e_MouseButton.RIGHT
                xcmd("LOAD_DER")
            Case e_MouseButton.LEFT
                xcmd("LOAD")
        End Select
    End Sub
    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        DerButtonMouse = eventArgs.Button \ 1048576
    End Sub
    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("MAXI")
    End Sub
    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("MINI")
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub
    Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
        ' OuvreOnglet is set to 2 before the dialog opens, as is also done before Cfg_Ed.
        OuvreOnglet = 2
        RTF_Options.ShowDialog()
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
    '------------ Combo
    Sub ClearCMB(ByRef cmb As ComboBox)
        ' Empties a combo's text without letting its TextChanged handler redraw, then issues a
        ' single ValideAuto for the change.
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        cmb.Text = ""
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblopted.Click
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        ' Refreshes the label after the editor dialog closes, so it reflects any change made
        ' there.
        Ini_lblOptEd(Me, False)

    End Sub
    Sub BL02_Affi_Pers()
        ' Inverse of BL02_Recup_Pers: copies the personalised options of entry attTYP into the
        ' controls. Booleans are mapped to CheckState through Math.Abs, and the two weld texts go
        ' straight into the combos.
        Const IND As Short = attTYP
        chkPers_Epure.CheckState = System.Math.Abs(CInt(OptAffAtt(IND).Pers_Epure))
        chkPers_TraitCoupe.CheckState = System.Math.Abs(CInt(OptAffAtt(IND).Pers_TraitCoupe))

        chk_Pers_WldP.CheckState = System.Math.Abs(CInt(OptAffAtt(IND).Pers_WldP))
        cmb_Pers_WldP.Text = OptAffAtt(IND).Pers_WLD1TXT

        chk_Pers_WldS.CheckState = System.Math.Abs(CInt(OptAffAtt(IND).Pers_WldS))
        cmb_Pers_WldS.Text = OptAffAtt(IND).Pers_WLD2TXT

    End Sub

    Sub BL02_Recup_Pers()
        ' Only the Checked state gives True, so Unchecked and Indeterminate boxes both store
        ' False.
        Const IND As Short = attTYP
        OptAffAtt(IND).Pers_Epure = (chkPers_Epure.CheckState = CheckState.Checked)
        OptAffAtt(IND).Pers_TraitCoupe = (chkPers_TraitCoupe.CheckState = CheckState.Checked)
        OptAffAtt(IND).Pers_WldP = (chk_Pers_WldP.CheckState = CheckState.Checked)
        OptAffAtt(IND).Pers_WLD1TXT = cmb_Pers_WldP.Text
        OptAffAtt(IND).Pers_WldS = (chk_Pers_WldS.CheckState = CheckState.Checked)
        OptAffAtt(IND).Pers_WLD2TXT = cmb_Pers_WldS.Text

    End Sub
    Public Sub valide()
        ' recup des options de vues
        BL2_VueElev = (chg_VueElev.CheckState = CheckState.Checked)
        BL2_VueCote = (chg_VueCote.CheckState = CheckState.Checked)
        BL2_VueDessus = (chg_VueDessus.CheckState = CheckState.Checked)
        BL2_CotPot = (chg_VueDessus_CotPot.CheckState = CheckState.Checked)
        BL2_AffTige = cmbTIGE.SelectedIndex
        DxEntreVue = valtxt(txtDxVUE.Text)
        ' Token order is elevation, side, top, stud mode, spacing, a fixed 200, then top-view
        ' column dimension. With elevation and top on, side off, stud mode 2, spacing 50 and
        ' dimension on, the string is "True False True 2 50 200 True".
        wcfgStr(nprg, "OPT_AFF", BL2_VueElev & " " & BL2_VueCote & " " & BL2_VueDessus & " " & BL2_AffTige & " " & DxEntreVue & " 200 " & BL2_CotPot, False)
        ' les options d'affichage Elév
        BL2_Elev_AffCot_Niveau = (chg_Elev_AffCot_Niveau.CheckState = CheckState.Checked)
        BL2_Elev_AffCot_LongBeche = (chg_Elev_Cot_Beche.CheckState = CheckState.Checked)
        BL2_Elev_AffCot_BarAncr = (chkBL2_Elev_AffCot_BarAncr.CheckState = CheckState.Checked)
        BL2_Elev_AffPlaquettes = (chg_VueElev1_AffPlaquettes.CheckState = CheckState.Checked)
        ' Two fixed "0" tokens come before the four elevation flags.
        wcfgStr(nprg, "OPT_VUE_ELEV", "0 0 " & BL2_Elev_AffCot_Niveau & " " & BL2_Elev_AffCot_LongBeche & " " & BL2_Elev_AffCot_BarAncr & " " & BL2_Elev_AffPlaquettes, False)
        ' les options d'affichage Dessus
        BL2_Dessus_DessinPoteau = (chg_Dessus_SecPoteau.CheckState = CheckState.Checked)
        BL2_Dessus_AffCot_DimPlatine = (chg_Dessus_CotPlatine.CheckState = CheckState.Checked)
        BL2_Dessus_Beche = (chg_Dessus_SecBeche.CheckState = CheckState.Checked)
        BL2_Dessus_Tiges = (chg_VueDessus_Tiges.CheckState = CheckState.Checked)
        BL2_Dessus_Plaquettes = (chg_VueDessus_Plaquettes.CheckState = CheckState.Checked)
        wcfgStr(nprg, "OPT_VUE_DESSUS", BL2_Dessus_DessinPoteau & " " & BL2_Dessus_AffCot_DimPlatine & " " & BL2_Dessus_Beche & " " & BL2_Dessus_Tiges & " " & BL2_Dessus_Plaquettes, False)
        ' les options d'affichage Côté
        BL2_Côté_AffLignesCachées = (chkBL2_Côté_AffLignesCachées.CheckState = CheckState.Checked)
        BL2_Coté_AffPlaquettes = (chg_VueElev2_AffPlaquettes.CheckState = CheckState.Checked)
        ' The side-view options are stored under the key OPT_VUE_ELEV2.
        wcfgStr(nprg, "OPT_VUE_ELEV2", BL2_Côté_AffLignesCachées & " " & BL2_Coté_AffPlaquettes, False)

        '
        ' recup des options de personnalisations
        BL02_Recup_Pers()
        OptAffAtt_Recup(Me, COMMUN.e_JType.Base_Isection)

        redess()
    End Sub

    Private Sub lblBL2_VueDessus_Afficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBL2_VueDessus_Afficher.Click
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        Dim AllVal As Short
        ' Toggle-all rule for two-state boxes: the product is 1 only when all four are checked,
        ' giving AllVal = 1 - 1 = 0, which clears them all. If any box is unchecked, the product
        ' is 0, so AllVal is 1 and all are checked. iniLoadForm suppresses the four separate
        ' redraws, and one ValideAuto follows.
        AllVal = 1 - chg_Dessus_SecPoteau.CheckState * chg_VueDessus_Tiges.CheckState * chg_Dessus_SecBeche.CheckState * chg_VueDessus_Plaquettes.CheckState
        chg_VueDessus_Plaquettes.CheckState = AllVal
        chg_Dessus_SecBeche.CheckState = AllVal
        chg_VueDessus_Tiges.CheckState = AllVal
        chg_Dessus_SecPoteau.CheckState = AllVal
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub

    Private Sub lblBL2_VueDessus_Coter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBL2_VueDessus_Coter.Click
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        ' Same toggle rule for the two top-view dimension boxes.
        Dim AllVal As Short = 1 - chg_VueDessus_CotPot.CheckState * chg_Dessus_CotPlatine.CheckState
        chg_Dessus_CotPlatine.CheckState = AllVal
        chg_VueDessus_CotPot.CheckState = AllVal
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub
    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        Dim AllVal As Short
        ' Same toggle rule for the elevation level dimension and plate boxes.
        AllVal = 1 - chg_Elev_AffCot_Niveau.CheckState * chg_VueElev1_AffPlaquettes.CheckState
        chg_VueElev1_AffPlaquettes.CheckState = AllVal
        chg_Elev_AffCot_Niveau.CheckState = AllVal
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub

    Private Sub Label15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label15.Click
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        Dim AllVal As Short
        ' Same toggle rule for the footing length and anchor bar dimension boxes.
        AllVal = 1 - chg_Elev_Cot_Beche.CheckState * chkBL2_Elev_AffCot_BarAncr.CheckState
        chkBL2_Elev_AffCot_BarAncr.CheckState = AllVal
        chg_Elev_Cot_Beche.CheckState = AllVal
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub

    Private Sub chg_Dessus_SecBeche_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Dessus_SecBeche.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Dessus_CotPlatine_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Dessus_CotPlatine.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Dessus_SecPoteau_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Dessus_SecPoteau.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Elev_Cot_Beche_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Elev_Cot_Beche.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Elev_AffCot_Niveau_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Elev_AffCot_Niveau.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub lblALL_Frame1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblALL_Frame1.DoubleClick
        Dim OldLoad As Boolean = iniLoadForm
        iniLoadForm = True
        Dim AllVal As Short
        ' Same toggle rule over the three view boxes, on double-click. Their own change handlers
        ' return while IsInitializing is set, and otherwise still update their dependent controls.
        AllVal = 1 - chg_VueElev.CheckState * chg_VueDessus.CheckState * chg_VueCote.CheckState
        chg_VueCote.CheckState = AllVal
        chg_VueDessus.CheckState = AllVal
        chg_VueElev.CheckState = AllVal
        iniLoadForm = OldLoad
        ValideAuto()
    End Sub

    Private Sub _lblTitreDessin_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub xcmd(ByRef c As String)
        Dim a As String
        ' his receives every command before it is carried out. In the cases below, a > "" is the
        ' non-empty test, so a cancelled file dialog does nothing.
        his(c, False, False)
        Select Case c
            Case "MAXI"
                ' MAXI checks every box and MINI clears them, both through chkTOUT.
                chkTOUT(1)
            Case "MINI"
                chkTOUT(0)
            Case "LOAD_DER"
                ' Loads the newest BLG02 file in dSTANDARD, redraws, then refreshes the controls
                ' so they show the loaded options.
                a = COMMUN.FichierPlusRécent(dSTANDARD, "*." & "BLG02")
                If a > "" Then
                    OPTGRA_Load(a, 999)
                    BL_GRAPH.redess()
                    BL02_Affi()
                End If
            Case "LOAD"
                ' Lets the user pick a BLG02 file, loads it with BL02_OPTGRA_Load, redraws and
                ' refreshes the controls.
                a = Main_ShowOpen("#-501#|*." & "BLG02", "BLG02", 87, "", dSTANDARD, "", False, False)
                If a > "" Then
                    BL02_OPTGRA_Load(a)
                    BL_GRAPH.redess()
                    BL02_Affi()
                End If
            Case "SAVE"
                a = Main_ShowSave("", "#-501#|*." & "BLG02", "BLG02", 88, dSTANDARD)
                If a > "" Then
                    ' valide runs before saving, so the file holds what is on screen rather than
                    ' the last applied values.
                    valide()
                    BL02_OPTGRA_save(a)
                End If
            Case "TPL.EDIT"
                ATT_TPL_Edit(e_JType.Base_Isection)
            Case "TPL.CHG"
                ATT_TPL_Chg(Me, e_JType.Base_Isection)
            Case "TPL.OPEN"
                ATT_TPL_Open(Me, e_JType.Base_Isection)

            Case "IMPRIMER"
                ' Applies the current options before printing, so manual mode prints what is
                ' shown.
                valide()
                MLgraph(e_Periph_graph.impr, "")

            Case "AFFICHER_PEN"
                Cfg_Couleurs.ShowDialog()

            Case "QUITTER"
                ' Closes without valide, so changes not yet applied in manual mode never reach the
                ' globals or the configuration.
                Me.Close()
            Case "VALIDER"
                ' VALIDER applies and closes; APPLIQUER below applies and keeps the form open.
                valide()
                Me.Close()

            Case "APPLIQUER"
                valide()
        End Select
    End Sub


End Class
