' Display-options form: Load copies shared global settings into check boxes and combos, and
' LireValeurs copies them back, persists them under "ML_ATT.UTI" and reloads the portal-attachment
' table when it is enabled. Toolbar, button and label clicks become string commands handled by
' xcmd. Two flags limit side effects: IsInitializing silences handlers while InitializeComponent
' builds the controls, and the shared iniLoadForm makes ValideAuto return early while controls are
' filled or changed in bulk. With AutoValide on, each control change goes through ValideAuto, so
' values are saved and BL_UTI2.redess runs at once; otherwise only VALIDER or APPLIQUER do this.
Option Strict Off
Option Explicit On
Friend Class BL_UTI_AFF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the file chosen in the dialog; it reaches the shared ATP_AffTAB_Nom only when
    ''' LireValeurs runs.
    ''' </summary>
    Dim xAtpTabDon_Nom As String 'appuis de portiques:nom du fichier de normalisation
    ''' <summary>
    ''' Loaded in the Load handler and persisted by chkAutoValide_Click; ValideAuto does nothing
    ''' while it is False.
    ''' </summary>
    Dim AutoValide As Boolean 'mise à jour automatique des modifications
    ''' <summary>
    ''' True only during InitializeComponent, so handlers fired while the designer sets initial
    ''' states return before touching settings.
    ''' </summary>
    Dim IsInitializing As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    ''' <summary>
    ''' Sets many controls at once, va 0 for minimum and 1 for maximum. iniLoadForm is forced True
    ''' so each change inside makes ValideAuto return early, then the caller's value is restored and
    ''' ValideAuto runs a single time. With va = 1, cmbTXTRV gets index 1 ("toujours") and cmbAffSec
    ''' index 2 ("toutes").
    ''' </summary>
    Private Sub chkTOUT(ByRef va As Short)
        Dim F_ini As Boolean
        F_ini = iniLoadForm
        iniLoadForm = True
        Check_All(Me, va)

        cmbTXTRV.SelectedIndex = va
        Select Case va
            Case 0
                cmbAffSec.SelectedIndex = 0
            Case 1
                cmbAffSec.SelectedIndex = 2
        End Select

        iniLoadForm = F_ini
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Routes every toolbar and button action by name. VALIDER reads values and closes the form,
    ''' APPLIQUER reads values and redraws, and QUITTER closes without reading, so unapplied edits
    ''' are lost unless auto-validation already saved them.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim a As String
        Select Case c
            Case "MINI"
                Me.chkTOUT(0)
            Case "MAXI"
                Me.chkTOUT(1)
            Case "COLORS"
                Cfg_Couleurs.ShowDialog()
                ValideAuto()
            Case "APPLIQUER"
                LireValeurs()
                BL_UTI2.redess()
            Case "ATP_TAB"
                ' The same string serves as the file extension in the filter and as the default
                ' passed to Main_ShowOpen.
                a = rac & "TAB_ATP"
                Dim wFiltre As String = "#-389#|*." & a
                Dim dtype As String = "#-710# d'attaches de portique"
                a = Main_ShowOpen(wFiltre, a, dtype, "", dSTANDARD, xAtpTabDon_Nom, False, False)
                ' A non-empty return replaces the stored name and ticks the table check box. An
                ' empty return leaves both unchanged.
                If a > "" Then
                    xAtpTabDon_Nom = a
                    chg_AttTabDon.CheckState = CheckState.Checked
                    AffCmdNomFic(cmdAttTabDon, xAtpTabDon_Nom)
                    ValideAuto()
                End If
            Case "QUITTER"
                Me.Close()
            Case "VALIDER"
                LireValeurs()
                Me.Close()
            ' Commands such as "PENBAR", "FNTATT" or "FNTNOE" come from the pen and font image
            ' clicks and are dispatched by prefix. Any other unknown command does nothing.
            Case Else
                If wStrLeft(c, "FNT") Then
                    xcmdFNT(c)
                    ValideAuto()
                ElseIf wStrLeft(c, "PEN") Then
                    xcmdPEN(c)
                    ValideAuto()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Copies every control into the shared settings and writes them out. The ValideAuto, APPLIQUER
    ''' and VALIDER paths all run it.
    ''' </summary>
    Public Sub LireValeurs()
        UTI_AffNumBar = chg_B.CheckState = CheckState.Checked
        UTI_AffNumGro = chg_G.CheckState = CheckState.Checked
        UTI_AffNumNoe = chg_N.CheckState = CheckState.Checked
        UTI_AffNumApp = chg_NumApp.CheckState = CheckState.Checked
        UTI_AffTxTrv = cmbTXTRV.SelectedIndex
        UTI_AffNomPrf = chg_AffNomPrf.CheckState = CheckState.Checked
        UTI_Disp_FictiveBeams = chk_Disp_FictiveBeams.CheckState = CheckState.Checked
        ' Unused slots of the fixed-length Boolean list are filled with False.
        WCfgLstBln("ML_ATT.UTI", "AFF.BAR", UTI_AffNumBar, UTI_AffNumGro, UTI_AffNomPrf, UTI_Disp_FictiveBeams, False, False, False, False, False, False, False)
        WCfgLstBln("ML_ATT.UTI", "AFF.NOE", UTI_AffNumNoe, UTI_AffNumApp, False, False, False, False, False, False, False, False, False)

        'général
        AttAff = chg_AttAff.CheckState = CheckState.Checked
        Att_AffGrp = chg_ATT_NUMGRP.CheckState = CheckState.Checked
        Att_AffGrp_Index = chg_ATT_GRP_index.CheckState = CheckState.Checked
        Att_AffNum = chg_ATT_NUM.CheckState = CheckState.Checked
        Att_Fill = cmb_ATT_Fill.SelectedIndex
        'ATT numéro de section et longueur de bout filetif
        Att_AffBou = chg_LstBou.CheckState = CheckState.Checked
        Att_AffBOU_Lng = chg_bou_lng.CheckState = CheckState.Checked
        Att_AffSec = cmbAffSec.SelectedIndex
        Att_AffSec_Lng = chg_sec_lng.CheckState = CheckState.Checked
        Att_AffSec_Mat = chg_sec_mat.CheckState = CheckState.Checked
        Att_AffSec_Nbr = chg_sec_nbr.CheckState = CheckState.Checked
        ' Fields are joined with single spaces in this fixed order, so their positions in the
        ' stored string depend on this concatenation. Combo values are stored as their
        ' SelectedIndex.
        WCfgStr("ML_ATT.UTI", "AFF.ATT", Att_AffNum & " " & Att_AffGrp & " " & Att_Fill & " " & UTI_AffTxTrv & " " & Att_AffGrp_Index, False)
        WCfgStr("ML_ATT.UTI", "AFF.ATT_SEC", Att_AffSec & " " & Att_AffSec_Lng & " " & Att_AffSec_Mat & " " & Att_AffSec_Nbr, False)
        WCfgStr("ML_ATT.UTI", "AFF.ATT_BOU", Att_AffBou & " " & Att_AffBOU_Lng, False)
        'Chemin DES ATTACHES DE PORTIQUES:
        ATP_AffTAB = chg_AttTabDon.CheckState = CheckState.Checked
        ' The name is stored even when the check box is clear, but the table is loaded only when
        ' it is ticked.
        ATP_AffTAB_Nom = xAtpTabDon_Nom
        ATP_WCfgTab()
        If ATP_AffTAB Then ATP_AffTAB_Charger()
    End Sub
    Private Sub chg_ATT_GRP_index_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ATT_GRP_index.CheckStateChanged
        If IsInitializing Then Exit Sub
        hisCHK(chg_ATT_GRP_index)
        ValideAuto()
    End Sub
    Private Sub chg_ATT_NUM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ATT_NUM.CheckStateChanged
        If IsInitializing Then Exit Sub
        hisCHK(chg_ATT_NUM)
        ValideAuto()
    End Sub

    ''' <summary>
    ''' The group-index option only makes sense with group numbering, so it is enabled only while
    ''' that box is checked.
    ''' </summary>
    Private Sub chg_ATT_NUMGRP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ATT_NUMGRP.CheckStateChanged
        If IsInitializing Then Exit Sub
        hisCHK(chg_ATT_NUMGRP)
        chg_ATT_GRP_index.Enabled = chg_ATT_NUMGRP.CheckState = CheckState.Checked
        ValideAuto()
    End Sub

    ''' <summary>
    ''' The master check box enables or disables the two attachment-numbering boxes. Load calls this
    ''' handler directly so the enabled states match the loaded value.
    ''' </summary>
    Private Sub chg_AttAff_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AttAff.CheckStateChanged
        Dim Val_aff As Boolean
        If IsInitializing Then Exit Sub
        Val_aff = chg_AttAff.CheckState = CheckState.Checked
        chg_ATT_NUM.Enabled = Val_aff
        chg_ATT_NUMGRP.Enabled = Val_aff
        ValideAuto()
    End Sub

    Private Sub chg_LstBou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_LstBou.CheckStateChanged
        Dim b As Boolean
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_LstBou)
        b = chg_LstBou.CheckState = CheckState.Checked
        chg_bou_lng.Enabled = b
    End Sub

    Private Sub chg_bou_lng_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_bou_lng.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_bou_lng)
    End Sub
    Private Sub chg_sec_lng_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_sec_lng.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_sec_lng)
    End Sub
    Private Sub chg_sec_mat_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_sec_mat.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_sec_mat)
    End Sub
    Private Sub chg_sec_nbr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_sec_nbr.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_sec_nbr)
    End Sub

    Private Sub chg_AffNomPrf_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AffNomPrf.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_AffNomPrf)
    End Sub

    Private Sub chg_AttTabDon_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AttTabDon.CheckStateChanged
        If IsInitializing Then Exit Sub
        hisCHK(chg_AttTabDon)
        ValideAuto()
    End Sub

    Private Sub chg_B_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_B.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_B)
    End Sub

    Private Sub chg_g_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_G.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_G)
    End Sub

    Private Sub chg_n_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_N.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_N)
    End Sub

    Private Sub chg_numApp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NumApp.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chg_NumApp)
    End Sub

    Private Sub cmb_ATT_Fill_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_ATT_Fill.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCMB(cmb_ATT_Fill)
    End Sub

    ''' <summary>
    ''' Index 0 is "aucune", so the length, material and count boxes are enabled only for
    ''' "principale" or "toutes".
    ''' </summary>
    Private Sub cmbAffSec_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAffSec.SelectedIndexChanged
        Dim B_INI As Boolean
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCMB(cmbAffSec)
        B_INI = cmbAffSec.SelectedIndex > 0
        chg_sec_lng.Enabled = B_INI
        chg_sec_mat.Enabled = B_INI
        chg_sec_nbr.Enabled = B_INI
    End Sub

    Private Sub cmbTXTRV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTRV.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCMB(cmbTXTRV)
    End Sub

    Private Sub cmdAttTabDon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAttTabDon.Click
        Me.xcmd("ATP_TAB")
    End Sub
    Private Sub BL_UTI_AFF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Keys.Escape is 27, the same as the ASCII escape code, so comparing the character code to
        ' it detects the Esc key.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Me.xcmd("QUITTER")
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Restores form layout, builds the toolbar, then fills controls from the shared settings.
    ''' iniLoadForm stays True during the filling, so the change handlers fired by iniCHK and
    ''' SelectedIndex cannot save or redraw half-loaded values.
    ''' </summary>
    Private Sub BL_UTI_AFF_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")

        'Couleurs/Barre d'outils :
        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgTRAITS, .imgCOLORS, True, "")
            barOutilsAjout(imgMINI, .imgMINI, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
            imgFNTNOE.Image = .imgPROFNT.Image
            init_PENFNT(imgPENBAR, imgFNTBAR)
            init_PENFNT(imgPENATT, imgFNTatt)
        End With

        iniLoadForm = True
        iniCHK(chg_B, UTI_AffNumBar)
        iniCHK(chg_G, UTI_AffNumGro)
        iniCHK(chg_N, UTI_AffNumNoe)
        iniCHK(chg_NumApp, UTI_AffNumApp)
        iniCHK(chg_AttAff, AttAff)
        iniCHK(chg_ATT_NUMGRP, Att_AffGrp)
        iniCHK(chg_ATT_NUM, Att_AffNum)
        iniCHK(chg_ATT_GRP_index, Att_AffGrp_Index)
        ' The item order defines the stored meaning: 0 jamais, 1 toujours, 2 ">100%". Items must
        ' be added before SelectedIndex is set.
        With cmb_ATT_Fill
            .Items.Add("jamais")
            .Items.Add("toujours")
            .Items.Add(">100%")
            .SelectedIndex = Att_Fill
        End With

        iniCHK(chg_LstBou, Att_AffBou)
        iniCHK(chg_bou_lng, Att_AffBOU_Lng)
        With cmbAffSec
            .Items.Add("aucune")
            .Items.Add("principale")
            .Items.Add("toutes")
            .SelectedIndex = Att_AffSec
        End With

        iniCHK(chg_sec_lng, Att_AffSec_Lng)
        iniCHK(chg_sec_mat, Att_AffSec_Mat)
        iniCHK(chg_sec_nbr, Att_AffSec_Nbr)
        ' Called explicitly because the enabled states are not set anywhere else during Load.
        chg_AttAff_CheckStateChanged(chg_AttAff, New System.EventArgs())
        With cmbTXTRV
            .Items.Add("jamais")
            .Items.Add("toujours")
            .Items.Add(">100%")
            ' Math.Abs turns a stored -1 into index 1, so a value saved as a Boolean True under
            ' Option Strict Off still selects "toujours".
            .SelectedIndex = Math.Abs(UTI_AffTxTrv)
        End With
        iniCHK(chg_AffNomPrf, UTI_AffNomPrf)
        iniCHK(chk_Disp_FictiveBeams, UTI_Disp_FictiveBeams)

        iniCHK(chg_AttTabDon, ATP_AffTAB)
        xAtpTabDon_Nom = ATP_AffTAB_Nom
        AffCmdNomFic(cmdAttTabDon, xAtpTabDon_Nom)
        iniLoadForm = False

        ' The default -1 gives Abs = 1, which is not 0, so auto-validation is on when nothing is
        ' stored. A saved True, written as -1, reads back the same way.
        AutoValide = Math.Abs(GCfgInt(Prog, "UTI2_OptAff_AutoValide", -1)) <> 0
        ' Runs after iniLoadForm is cleared, so with auto-validation on the freshly loaded values
        ' are applied and redrawn immediately.
        chkAutoValide_Click()
    End Sub

    ''' <summary>
    ''' Saves the form layout before disposing of it. Settings are not read here, so closing alone
    ''' does not apply them.
    ''' </summary>
    Private Sub BL_UTI_AFF_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHM("FRA_ATT/UTI2_OptAff", "")
    End Sub
    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        Me.xcmd("APPLIQUER")
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Me.xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Me.xcmd("MINI")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        Me.xcmd("QUITTER")
    End Sub

    Private Sub imgTRAITS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRAITS.Click
        Me.xcmd("COLORS")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Me.xcmd("VALIDER")
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        AutoValide = False
        chkAutoValide_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        AutoValide = True
        chkAutoValide_Click()
    End Sub

    ''' <summary>
    ''' Applies the current AutoValide value. When it is on, VALIDER, APPLIQUER and the ON image are
    ''' hidden and only the OFF image shows; when it is off, the opposite. The value is then
    ''' persisted.
    ''' </summary>
    Private Sub chkAutoValide_Click()
        If AutoValide And Not iniLoadForm Then ValideAuto()
        imgVALIDER.Visible = Not AutoValide
        imgAPPLIQUER.Visible = Not AutoValide
        imgAUTOCALCUL_ON.Visible = Not AutoValide
        imgAUTOCALCUL_OFF.Visible = AutoValide
        wcfgInt(Prog, "UTI2_OptAff_AutoValide", AutoValide)
    End Sub
    ''' <summary>
    ''' Guard used by every change handler: nothing happens during loading or bulk changes, or when
    ''' auto-validation is off.
    ''' </summary>
    Public Sub ValideAuto()
        If iniLoadForm Or Not AutoValide Then Exit Sub
        LireValeurs()
        BL_UTI2.redess()
    End Sub

    Private Sub chk_Disp_FictiveBeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Disp_FictiveBeams.CheckedChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
        hisCHK(chk_Disp_FictiveBeams)
    End Sub

    ''' <summary>
    ''' Toggles both node boxes together and then applies them once.
    ''' </summary>
    Private Sub lblALL_frmNOE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblALL_frmNOE.Click
        Dim B_INI As Boolean
        B_INI = iniLoadForm : iniLoadForm = True
        Dim XSTA As Short
        ' CheckState Unchecked is 0 and Checked is 1. If both are checked, 1 - 1*1 = 0 and both
        ' become unchecked. If either is unchecked, the product is 0, the result is 1, and both
        ' become checked.
        XSTA = 1 - chg_NumApp.CheckState * chg_N.CheckState
        chg_NumApp.CheckState = XSTA
        chg_N.CheckState = XSTA
        iniLoadForm = B_INI
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Same toggle as the node label, applied to the bar, group and profile-name boxes.
    ''' </summary>
    Private Sub lblALL_frmBAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblALL_frmBAR.Click
        Dim B_INI As Boolean
        B_INI = iniLoadForm : iniLoadForm = True
        Dim XSTA As Short
        ' Example: Checked, Unchecked, Checked gives 1 - 1*0*1 = 1, so all three become checked.
        ' Only all three checked gives 0.
        XSTA = 1 - chg_B.CheckState * chg_G.CheckState * chg_AffNomPrf.CheckState
        chg_AffNomPrf.CheckState = XSTA
        chg_B.CheckState = XSTA
        chg_G.CheckState = XSTA
        iniLoadForm = B_INI
        ValideAuto()
    End Sub

    Private Sub imgPENBAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgPENBAR.Click
        xcmd("PENBAR")
    End Sub
    Private Sub imgFNTBAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFNTBAR.Click
        xcmd("FNTBAR")
    End Sub

    Private Sub imgPENATT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgPENATT.Click
        xcmd("PENATT")
    End Sub

    Private Sub imgFNTatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFNTatt.Click
        xcmd("FNTATT")
    End Sub

    Private Sub imgFNTNOE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFNTNOE.Click
        xcmd("FNTNOE")
    End Sub
End Class
