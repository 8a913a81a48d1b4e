' Implements the BL10 form's command handling, where every toolbar click and menu command is
' turned into a string and routed through the single dispatcher xcmd. That dispatcher opens the
' section, effort, table and display dialogs, steps the primary and diagonal sections, saves and
' quits. Section edits go through shared state: the current section is copied into section_tmp and
' the SECTION dialog is shown. Only when ML_retour comes back as -1 is the result written to
' prim_sec or diag_sec and the button caption rebuilt. LockMLvalues fills the controls from att10
' and locks them according to LockML, and closing the form stores its layout and tab choices
' before disposing it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks


Partial Friend Class BL10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key under which SetupFormSave stores this form's setup when it closes.
    ''' </summary>
    Private Const nprg As String = "ML_ATT10"


    Public Sub LockMLvalues()

        ' The diagonal count is held one-based in att10 but the combo index is zero-based, so
        ' nbre_diag 2 selects index 1.
        LockCmb(cmbNbreDiag, LockML, att10.nbre_diag - 1)

        Lockchk(chk_DeformationGenante, LockML)

        ' A True Boolean converts to -1 in VB, so Math.Abs turns it into 1 (Checked), and False
        ' gives 0 (Unchecked).
        chk_DeformationGenante.CheckState = Math.Abs(CInt(att10.DeformationGenante))

        LockTxt(txtPRIM_ANGLE, LockML)
        txtPRIM_ANGLE.Text = valROT(D2R(att10.prim_angle))
        BL_CmbMat_Init(cmbP_MAT, att10.P_numat, "")
        LockCmb(cmbP_MAT, LockML, -2)
        Lockchk(chkP_tourne, LockML)
        LockLbl(cmdP_SEC, LockML)

        Dim varL, x As Short
        ' The diagonal controls are zero-based control arrays, so x from 1 to 3 maps to indexes 0
        ' to 2.
        For x = 1 To 3
            varL = x - 1
            LockLbl(cmdD_SEC(varL), LockML)
            LockTxt(txtDIAG_ANGLE(varL), LockML)
            LockCmb(cmbD_MAT(varL), LockML, -2)
            Lockchk(chkD_TOURNE(varL), LockML)
        Next

    End Sub
    ''' <summary>
    ''' Saves the outer tab, then the inner tab of whichever page is open: page 1 saves SSTabPRIM,
    ''' pages 2 to 4 save SSDiag(0) to SSDiag(2), and page 0 saves no inner tab.
    ''' </summary>
    Private Sub BL10_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        Select Case SSTab1.SelectedIndex
            Case 1
                SSTab_SaveDer(Me, SSTabPRIM, False)
            Case 2
                SSTab_SaveDer(Me, SSDiag(0), True)
            Case 3
                SSTab_SaveDer(Me, SSDiag(1), True)
            Case 4
                SSTab_SaveDer(Me, SSDiag(2), True)
        End Select
        ' Clears the shared allum_nudiag and iniSS values so they do not carry over to the next
        ' opening of the form.
        allum_nudiag = 0
        iniSS = False

        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.TubeGusset, "Fen_AttTube_Gous")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
        ' division by &H100000 stores 1, 2 or 4; a right click gives 2. The other MouseDown
        ' handlers do the same.
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgDSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Moins.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgDSEC_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDSEC_Plus.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
        xcmd("EFFORTS")
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE)
    End Sub

    Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        xcmd(cmd_icoPROPDISP)
    End Sub

    Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        DerButtonMouse = CInt(eventArgs.Button) \ &H100000
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        xcmd("TRACER")
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd(cmd_icoPROPSAVE)
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
    ''' <summary>
    ''' diag_sec is indexed by diagonal number while cmdD_SEC is zero-based, hence nudiag - 1. The
    ''' sign is the step passed to Offset_Section (±1 for previous/next, ±999 for the first/last
    ''' commands), and OnChgDSec then reacts to the new section.
    ''' </summary>
    Private Sub OffSet_SecDiag(ByRef nudiag As Short, ByRef sign As Short)

        diag_sec(nudiag) = Offset_Section(diag_sec(nudiag), sign, False)
        cmdD_SEC(nudiag - 1).Text = LibelléSection(diag_sec(nudiag), True, 1, 1000, False, -1)
        OnChgDSec(nudiag)
    End Sub
    ''' <summary>
    ''' Same stepping for the primary section: prim_sec moves by d, the cmdP_SEC caption is rebuilt,
    ''' then OnChgPSec runs.
    ''' </summary>
    Sub chgPsec(ByRef d As Short)
        prim_sec = Offset_Section(prim_sec, d, False)
        cmdP_SEC.Text = LibelléSection(prim_sec, True, 1, 1000, False, -1)
        OnChgPSec()
    End Sub
    ''' <summary>
    ''' Strings not matched by an exact Case fall to Case Else, where the prefixes ENREG, EDITER_,
    ''' QUITTER and AFFICHER_ are recognised.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim cod As Short

        Select Case c
            Case "TAB_ATT"
                BL_Tab_Att.ShowDialog()

            Case "TRACER"

                MLgraph(e_Periph_graph.impr, "")

            Case "D1SEC_PREM" : OffSet_SecDiag(1, -999)
            Case "D2SEC_PREM" : OffSet_SecDiag(2, -999)
            Case "D1SEC_PREC" : OffSet_SecDiag(1, -1)
            Case "D2SEC_PREC" : OffSet_SecDiag(2, -1)
            Case "D1SEC_SUIV" : OffSet_SecDiag(1, 1)
            Case "D2SEC_SUIV" : OffSet_SecDiag(2, 1)
            Case "D1SEC_DERN" : OffSet_SecDiag(1, 999)
            Case "D2SEC_DERN" : OffSet_SecDiag(2, 999)

            Case "PSEC_PREM" : chgPsec(-999)
            Case "PSEC_PREC" : chgPsec(-1)
            Case "PSEC_SUIV" : chgPsec(1)
            Case "PSEC_DERN" : chgPsec(999)


            Case "EFFORTS"
                ' Passes the diagonal count to the effort dialog through ML_val(1); SelectedIndex
                ' + 1 mirrors the nbre_diag - 1 in LockMLvalues. Recalculation and redraw
                ' afterwards happen only when OptAffAtt(10).AutoVerif is set.
                ML_val(1) = cmbNbreDiag.SelectedIndex + 1
                BL_CHA2.ShowDialog()
                If OptAffAtt(10).AutoVerif Then
                    BL10_calcul(Nothing)
                    redess()
                End If
            ' A string range in Select Case compares text, so "DIAG_SEC_2" lies between
            ' "DIAG_SEC_1" and "DIAG_SEC_3". The last character gives the diagonal, e.g. 2 edits
            ' diag_sec(2) and button cmdD_SEC(1).
            Case "DIAG_SEC_1" To "DIAG_SEC_" & 3   'Modif des sections
                Dim nudiag As Short = CShort(VB.Right(c, 1))
                ML_str(1) = titre_prog & " Diagonale " & nudiag
                ' ML_val is reset before the SECTION dialog is shown; cod only serves as that
                ' routine's loop counter.
                ini_val10_gosub(cod)
                uLong_Renamed = 0.001
                section_tmp = diag_sec(nudiag)
                SECTION.ShowDialog()
                ' ML_retour = -1 marks an accepted dialog; any other value discards section_tmp
                ' and leaves the stored section unchanged.
                If ML_retour = -1 Then
                    diag_sec(nudiag) = section_tmp
                    cmdD_SEC(nudiag - 1).Text = LibelléSection(section_tmp, True, 1, 1000, False, -1)
                    OnChgDSec(nudiag)
                End If

            Case "PRIM_SEC"
                ML_str(1) = titre_prog & " Membrure"
                ini_val10_gosub(cod)
                section_tmp = prim_sec
                SECTION.ShowDialog()
                If ML_retour = -1 Then
                    prim_sec = section_tmp
                    cmdP_SEC.Text = LibelléSection(prim_sec, True, 1, 1000, False, -1)
                    OnChgPSec()
                End If

            Case "QUITTER"


                ' retourUTI is reset to 0 before closing; the ENREG_UTI and QUITTER_UTI paths set
                ' it to 3 instead.
                retourUTI = 0
                Me.Close()

            Case "APPLIQUER"

                If LireValeurs() Then redess()
            Case "VALIDER"

                retourUTI = 0

                ' VALIDER closes only when LireValeurs accepts the entered values; APPLIQUER uses
                ' the same check but only redraws.
                If LireValeurs() Then
                    Me.Close()
                End If

            Case Else

                ' Every ENREG command saves only after LireValeurs succeeds; a failed read leaves
                ' the form open and nothing saved.
                If StrLeft(c, "ENREG", False) Then

                    If LireValeurs() Then

                        Select Case c
                            Case "ENREG"

                                AutoSaveBLF()

                            Case "ENREG_SOUS"

                                BL_SaveATTas("", False)

                            Case "ENREG_QUITTER"

                                AutoSaveBLF()

                                Me.Close()
                            ' ENREG_FIN and ENREG_UTI_QUITTER end the whole application with End
                            ' after saving, rather than closing just this form.
                            Case "ENREG_FIN"

                                AutoSaveBLF()

                                End

                            Case "ENREG_UTI"

                                BL_SaveUTI()
                                retourUTI = 3
                                Me.Close()

                            Case "ENREG_UTI_QUITTER"

                                BL_SaveUTI()
                                End
                            Case "ENREG_STD_BLF"

                                BL_SaveATTas(dSTANDARD, False)


                            Case "ENREG_STD_BLS"

                                BL_SaveATTas(dSTANDARD, True)
                                ' The file combo is reloaded after saving a standard BLS file so
                                ' the list reflects the new file.
                                ini_cmbFicBLS(cmbFicBLS, e_JType.TubeGusset)


                            Case "ENREG_XST"

                                ATT_SaveXST()

                            Case "ENREG_SENDTO"
                                PRG_SendAnEmail()
                        End Select

                    End If

                ElseIf wStrLeft(c, "EDITER_") Then

                    If LireValeurs() Then xcmd_NOTE(c, e_JType.TubeGusset)

                ElseIf StrLeft(c, "QUITTER", False) Then
                    ' ML_retour is cleared before any QUITTER variant; QUITTER_FIN ends the
                    ' application and QUITTER_UTI closes with retourUTI 3.
                    ML_retour = 0
                    Select Case c

                        Case "QUITTER"

                            Me.Close()

                        Case "QUITTER_FIN"

                            End

                        Case "QUITTER_UTI"

                            retourUTI = 3
                            Me.Close()
                    End Select

                ElseIf wStrLeft(c, "AFFICHER_") Then

                    If LireValeurs() Then

                        ' The checkbox state is copied to A10_Elev_PGOU_ini before the display
                        ' dialog and written back afterwards, so the checkbox shows the value as
                        ' it stands after the dialog; iniLoadForm is True only during that
                        ' write-back.
                        A10_Elev_PGOU_ini = chk_PGOU_ini.CheckState = CheckState.Checked
                        xcmd_PROPDISP(c, e_JType.TubeGusset)

                        iniLoadForm = True
                        iniCHK(chk_PGOU_ini, A10_Elev_PGOU_ini)
                        iniLoadForm = False

                    End If

                End If

        End Select
    End Sub
    ''' <summary>
    ''' Fills ML_val before the SECTION dialog: 1 = 998, 2 = 999, 3 to 5 = 0, and 10 to 19 = 0
    ''' except 11, 13 and 14, which end as -1.
    ''' </summary>
    Private Sub ini_val10_gosub(ByRef cod As Short)
        ML_val(1) = 998
        ML_val(2) = 999
        ML_val(3) = 0
        ML_val(4) = 0
        ML_val(5) = 0
        ' cod is ByRef, so the caller's variable is left at 10 after the loop.
        For cod = 0 To 9
            ML_val(10 + cod) = 0
        Next
        ' These -1 values must come after the loop, which would otherwise reset them to 0.
        ML_val(14) = -1
        ML_val(13) = -1
        ML_val(11) = -1
    End Sub
End Class
