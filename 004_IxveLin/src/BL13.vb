' Connects the controls of the BL13 form to the program's command and recalculation routines. Icon
' and button clicks pass a command string to xcmd. Each MouseDown handler stores which mouse
' button was pressed in COMMUN.DerButtonMouse, and the Click handler that follows reads it to
' choose between two commands. Edits and selection changes call VerifAuto, which reads the inputs,
' recalculates and redraws. IsInitializing and iniLoadForm let the code fill controls without
' starting a recalculation for every change.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL13
    Inherits System.Windows.Forms.Form
#Region "Déclaration des variables de la class"

    ''' <summary>
    ''' While True, every change handler below returns at once, so controls can be filled without
    ''' recalculating.
    ''' </summary>
    Dim IsInitializing As Boolean
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents cmdPOTsec As System.Windows.Forms.Label
#End Region
#Region "Appel de la gestion des erreurs"
    Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        ' WinForms gives Left as &H100000, Right as &H200000 and Middle as &H400000, so integer
        ' division turns them into 1, 2 and 4, the VB6-style button codes. For example, Right
        ' gives &H200000 \ &H100000 = 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        COMMUN.DerButtonMouse = Button
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' The command text comes from BL_module_interface.cmd_icoPROPSAVE() and is not written
        ' here as a literal.
        xcmd(BL_module_interface.cmd_icoPROPSAVE())
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        COMMUN.DerButtonMouse = Button
    End Sub

    Private Sub imgSEC_BECHE_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_PLUS.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        COMMUN.DerButtonMouse = Button

    End Sub
#End Region

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        xcmd("TRACER")

    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        xcmd("EXPORT_VISION")
    End Sub

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click

        ' Set before ShowDialog, which blocks until the dialog closes. Ini_lblOptEd then refreshes
        ' the label from the settings that may have changed.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()

        Call Ini_lblOptEd(Me, True)

    End Sub

    Private Sub lblPOTSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPOTSEC.Click
        ' The label click forwards to the cmdPOTsec_Click handler, with the cmdPOTsec label as
        ' sender and empty event arguments.
        cmdPOTsec_Click(cmdPOTsec, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' Runs the automatic check that most edit handlers share. It does nothing while a load is in
    ''' progress or when automatic checking is off for entry 13 of OptAffAtt. The calculation and
    ''' redraw run only if LireValeurs returns True, so bad input leaves the last drawing unchanged.
    ''' </summary>
    Public Sub VerifAuto()

        If iniLoadForm = True Or OptAffAtt(13).AutoVerif = False Then Exit Sub
        If LireValeurs() = False Then Exit Sub
        Call BL13_calcul()
        Call redess()

    End Sub

    ''' <summary>
    ''' Like the other text handlers, this one recalculates on every keystroke once the form has
    ''' finished initialising.
    ''' </summary>
    Private Sub txtBCH_lng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBCH_lng.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub txtPLA_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLA_b.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub


    Private Sub cmbPLA_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLA_E.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub txtPLAQUETTE_b_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLAQUETTE_b.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub txtRepChapitr2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub txtRepChapitre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub txtSML_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSML_B.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub txtTIG_dis_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTIG_dis.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()
    End Sub

    Private Sub txtTIG_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTIG_H.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtTitre_Etude_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub txtTitre_Structure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged

        Dim OldLoadForm As Boolean
        Dim fic_util As String

        'si initialisation des listes déroulantes, on sort
        If IsInitializing Then Exit Sub

        If iniLoadForm = True Then Exit Sub
        ' The first entry in the list does not load a file.
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub

        ' The file path is dSTANDARD, then the selected item's text, then ".BLS", then 13
        ' formatted as "00". For example, item "X" gives dSTANDARD & "X.BLS13".
        fic_util = dSTANDARD & cmbFicBLS.Items.Item(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(13, "00")

        ' The current control values are read into variables before the file is loaded. The return
        ' value is ignored here.
        Call LireValeurs()
        Call BL13_Load(fic_util, True, False, True)

        'mise à jour des variables modifiées
        OldLoadForm = iniLoadForm
        ' affi_val writes into the controls and so raises their change events. Setting iniLoadForm
        ' to True makes each of those events' VerifAuto call exit early. The previous value is
        ' then restored rather than set to False, and a single VerifAuto runs at the end.
        iniLoadForm = True
        affi_val()
        iniLoadForm = OldLoadForm

        VerifAuto()

    End Sub



    Private Sub txtWLD_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWLD_a.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub imgPREDIM_EPLA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPREDIM_EPLA.Click

        xcmd("PREDIM_EPLA")

    End Sub

    Private Sub cmbSML_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSML_mat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub cmdSECTION_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_BECHE.Click
        xcmd("SECTION_BECHE")

    End Sub

    Private Sub imgSEC_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE.Click

        xcmd("SECTION_BECHE")

    End Sub

    Private Sub imgSEC_BECHE_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_Moins.Click
        ' Click's EventArgs carries no button, so the button saved by the MouseDown handler
        ' decides the action: right goes to the first section, left to the previous one. Any other
        ' button does nothing.
        Select Case COMMUN.DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("SECTION_BECHE_PREM")

            Case CONSTANT.e_MouseButton.LEFT
                xcmd("SECTION_BECHE_PREC")


        End Select

    End Sub

    Private Sub imgSEC_BECHE_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_Moins.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        COMMUN.DerButtonMouse = Button
    End Sub

    Private Sub imgSEC_BECHE_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_PLUS.Click

        ' Same scheme as the minus icon: right jumps to the last section, left moves to the next
        ' one.
        Select Case COMMUN.DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("SECTION_BECHE_DERN")

            Case CONSTANT.e_MouseButton.LEFT
                xcmd("SECTION_BECHE_SUIV")

        End Select

    End Sub

    Private Sub cmbECAL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbECAL.TextChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub cmbECAL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbECAL.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call VerifAuto()

    End Sub

    Private Sub cmbEPRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.TextChanged
        If IsInitializing Then Exit Sub
        Dim Enabled As Boolean
        ' AndAlso stops CDbl from running on text that is not numeric. "" and "abc" fail
        ' IsNumeric, "0" fails the non-zero test, and "2.5" enables the ECAL controls.
        Enabled = IsNumeric(cmbEPRE.Text) AndAlso CDbl(cmbEPRE.Text) <> 0
        Me.lblECAL.Enabled = Enabled
        Me.cmbECAL.Enabled = Enabled
        Call VerifAuto()


    End Sub

    Private Sub cmbEPRE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The text handler is reused to update the ECAL enabled state. That handler also calls
        ' VerifAuto, so a selection change can recalculate twice.
        cmbEPRE_TextChanged(cmbEPRE, New System.EventArgs())
        Call VerifAuto()

    End Sub

    Private Sub cmb_EpPlaquette_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Both the typed text and a selection from the list trigger a recalculation of the plate
    ''' thickness.
    ''' </summary>
    Private Sub cmb_EpPlaquette_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

End Class
