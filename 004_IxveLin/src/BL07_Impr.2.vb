' Lets the user choose which bolt tables, table columns and result sections are selected for
' output. On Load, BL07_Affi copies the shared ED07_* options into the check boxes. After editing,
' valide copies the boxes back into those options and writes them to the configuration under nprg.
' Ticking a column box ticks its table's master box, and ticking a master box opens a detail panel
' beside Frame5, which aff_frmDétails shows one at a time and tracks in km. BL07_Affi raises
' iniLoadForm while it fills the boxes so that this cascade does not run during loading. Header
' labels and toolbar images tick or clear whole groups, choosing the direction from a product of
' check states.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports Microsoft.Win32 'REGISTRE

Partial Friend Class BL07_Impr
    Inherits System.Windows.Forms.Form

    Public Sub chg(ByRef va As Short)
        ' Only the "tick all" direction sets the three bolt tables and chk_PA_Used(1) here;
        ' Check_All then runs with va for both directions. Setting a master box to 1 raises its
        ' CheckStateChanged handler, so detail panels can open or close as a side effect.
        If va = 1 Then
            xchg_TabBou1(1)
            xchg_TabBou2(1)
            xchg_TabBou3(1)
            chk_PA_Used(1).CheckState = va
        End If
        Check_All(Me, va)
    End Sub

    ''' <summary>
    ''' Central command dispatcher shared by the toolbar images and the Escape key, so every entry
    ''' point behaves the same way.
    ''' </summary>
    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "MAXI" : Call chg(1)
            Case "MINI" : Call chg(0)
            ' valide runs before Close, so the ED07_* options and configuration are updated before
            ' FormClosed saves the form setup; QUITTER closes without copying the boxes back,
            ' which leaves the options as they were.
            Case "VALIDER" : valide() : Me.Close()
            Case "QUITTER" : Me.Close()
            Case "AIDE"
        End Select
    End Sub

    'bouton: chk
    Private Sub chg_TabBou1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_TabBou1.CheckStateChanged
        ' Skips events raised while the designer code is still building the controls.
        If IsInitializing Then Exit Sub
        ' Ticking table 1's master box opens detail panel 3; aff_frmDétails closes it again if
        ' panel 3 is already the open one, and unticking does nothing here.
        If chg_TabBou1.CheckState = 1 Then aff_frmDétails(3)

    End Sub

    Private Sub chk_TabBou1_colGRP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou1_colGRP.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Ticking a column implies its table is wanted, so the master box is ticked too; unticking
        ' a column leaves the master unchanged. The iniLoadForm test keeps BL07_Affi's loaded
        ' values from cascading.
        If chk_TabBou1_colGRP.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_TabBou1_ColPB_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou1_ColPB.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou1_ColPB.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_colXL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_colXL.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_colXL.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_colXPivINF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_colXPivINF.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_colXPivINF.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_colXPivSUP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_colXPivSUP.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_colXPivSUP.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_colXPlaINF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_colXPlaINF.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_colXPlaINF.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_colXPlaSUP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_colXPlaSUP.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_colXPlaSUP.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_TabBou1_Notas_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou1_Notas.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou1_Notas.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chk_tabbou1_nuPA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou1_nuPA.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou1_nuPA.CheckState = 1 And iniLoadForm = False Then chg_TabBou1.CheckState = 1

    End Sub

    Private Sub chg_TabBou2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_TabBou2.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Table 2's master box opens detail panel 5.
        If chg_TabBou2.CheckState = 1 Then aff_frmDétails(5)

    End Sub

    ''' <summary>
    ''' Same column-to-master rule as table 1, applied to the table 2 boxes.
    ''' </summary>
    Private Sub chk_tabbou2_col_n1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_n1.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_n1.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_n1f0_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_n1f0.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_n1f0.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_n1f1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_n1f1.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_n1f1.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_n1f2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_n1f2.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_n1f2.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_n1reduit_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_n1reduit.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_n1reduit.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_reduc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_reduc.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_reduc.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_TYPE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_TYPE.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_TYPE.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_tabbou2_col_XPiv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou2_col_XPiv.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou2_col_XPiv.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_TabBou2_colGRP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou2_colGRP.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou2_colGRP.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_TabBou2_colNUM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou2_colNUM.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou2_colNUM.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chk_TabBou2_Notas_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou2_Notas.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou2_Notas.CheckState = 1 And iniLoadForm = False Then chg_TabBou2.CheckState = 1

    End Sub

    Private Sub chg_TabBou3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_TabBou3.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Table 3's master box also passes 5, the same panel number as table 2.
        If chg_TabBou3.CheckState = 1 Then aff_frmDétails(5)

    End Sub

    Private Sub chg_grpbou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_GrpBou.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' The bolt group box opens detail panel 1.
        If chg_GrpBou.CheckState = 1 Then aff_frmDétails(1)

    End Sub

    ''' <summary>
    ''' Same column-to-master rule, applied to the table 3 boxes.
    ''' </summary>
    Private Sub chk_tabbou3_col_n1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_n1.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_n1.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_n1f0_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_n1f0.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_n1f0.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_n1f1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_n1f1.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_n1f1.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_n1f2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_n1f2.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_n1f2.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_n1reduit_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_n1reduit.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_n1reduit.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_TYPE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_TYPE.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_TYPE.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_tabbou3_col_XPiv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tabbou3_col_XPiv.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_tabbou3_col_XPiv.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_TabBou3_colGRP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou3_colGRP.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou3_colGRP.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_TabBou3_colNUM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou3_colNUM.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou3_colNUM.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub chk_TabBou3_Notas_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TabBou3_Notas.CheckStateChanged
        If IsInitializing Then Exit Sub
        If chk_TabBou3_Notas.CheckState = 1 And iniLoadForm = False Then chg_TabBou3.CheckState = 1

    End Sub

    Private Sub cmd_Détail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_détail.Click
        ' GetIndex returns the position of the clicked button in the cmd_détail control array.
        ' Load also calls this handler directly, with the button chosen by the ED_Détail setting.
        Dim index As Short = cmd_détail.GetIndex(eventSender)
        ' ko is reset before each call and then passed with the form, the "ED07" code and the
        ' button index.
        ko = 0
        Ed_Aff_FrmDétail(Me, "ED07", index, ko, 7515, 7515, 2)
    End Sub
    Public Sub aff_frmDétails(ByRef nufrm As Short)
        Dim j As Short

        ' Hides every panel first, so at most one panel is visible when this method returns.
        For j = 1 To frmDétails.Count()
            frmDétails(j).Visible = False
        Next
        For j = 1 To cmd_détail.Count()
            With cmd_détail(j)
                ' Marks with "<--" the button whose Tag equals the requested panel number and
                ' resets all others to "-->". Tag is compared with a number under Option Strict
                ' Off.
                .Text = IIf(.Tag = nufrm, "<--", "-->")
            End With
        Next

        ' Works as a toggle. For example, with km = 3, a call with nufrm = 3 leaves all panels
        ' hidden and sets km to 0, while nufrm = 5 shows panel 5 and sets km = 5. Passing nufrm =
        ' 0 always closes the open panel.
        If (km > 0 And km = nufrm) Or nufrm = 0 Then
            km = 0
        Else
            With frmDétails(nufrm)
                .Visible = True
                .Top = Frame5.Top
                ' Places the panel to the right of Frame5 with the same gap as Frame5's left
                ' margin. For example, Left 8 and Width 300 give 2*8 + 300 = 316, which is 8 past
                ' Frame5's right edge.
                .Left = 2 * Frame5.Left + Frame5.Width
            End With
            km = nufrm
        End If


    End Sub
    Private Sub BL07_Impr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape's character code equals Keys.Escape, so Escape closes the form without saving,
        ' the same as the quit image.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Call cmd("QUITTER")
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub BL07_Impr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        'Init Barre outils
        With My.Forms.ICO
            ' Builds the toolbar from the images held on the ICO form. The per-table mini/maxi
            ' images below reuse the same MINI and MAXI pictures.
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(Me.imgVALIDE, .imgVALIDER, True, "")
            barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(Me.imgMINI, .imgMINI, False, "")
            barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")
            'bouton pour les tabbou
            imgTABBOU1_mini.Image = .imgMINI.Image
            imgTABBOU1_maxi.Image = .imgMAXI.Image
            imgTABBOU2_mini.Image = .imgMINI.Image
            imgTABBOU2_maxi.Image = .imgMAXI.Image
            imgTABBOU3_mini.Image = .imgMINI.Image
            imgTABBOU3_maxi.Image = .imgMAXI.Image

        End With

        ' Fills the boxes before the detail button is auto-clicked, so the form already shows the
        ' current options.
        Call BL07_Affi()

        Dim Fgrc As Short
        ' DEMARRAGE GRC  """""""""""""""""
        Fgrc = GCfgInt(nprg, "ED_Détail", 0)
        'chargement automatique si grc détected
        If Fgrc > 0 Then Call cmd_Détail_Click(cmd_détail.Item(Fgrc), New System.EventArgs())

        'mise en forme frmDétail
        For i = 1 To 5
            ' All five panels are placed at the same spot beside Frame5. This loop runs after the
            ' auto-click above, so it also repositions any panel that click opened.
            With frmDétails.Item(i)
                .Top = Frame5.Top
                .Left = 2 * Frame5.Left + Frame5.Width
            End With

        Next

        ' Reads the stored form setup under nprg; FormClosed saves it through SetupFormSave with
        ' the same key.
        SetupFormRead(Me, nprg)
    End Sub
    Public Sub BL07_Affi()
        ' Keeps the caller's value and restores it at the end, so a call made while iniLoadForm is
        ' already True does not switch it off.
        Dim iniLoadFormSAVE As Boolean = iniLoadForm
        iniLoadForm = True

        ' ED07_grpbou is a Short and counts as ticked when nonzero. valide stores -1 for a ticked
        ' box, because CShort(True) is -1.
        iniCHK(Me.chg_GrpBou, ED07_grpbou <> 0)

        iniCHK(Me.chg_TabBou1, ED07_tabbou1)
        iniCHK(Me.chk_TabBou1_Notas, ED07_TabBou1_Notas)
        iniCHK(Me.chk_tabbou1_colXL, ED07_tabbou1_XL)
        iniCHK(Me.chk_TabBou1_ColPB, ED07_tabbou1_pb)
        iniCHK(Me.chk_TabBou1_colGRP, ED07_tabbou1_grp)
        iniCHK(Me.chk_tabbou1_nuPA, ED07_tabbou1_nuPA)
        iniCHK(Me.chk_tabbou1_colXPlaSUP, ED07_tabbou1_XPlaSUP)
        iniCHK(Me.chk_tabbou1_colXPlaINF, ED07_tabbou1_XPlaINF)
        iniCHK(Me.chk_tabbou1_colXPivSUP, ED07_tabbou1_XPivSUP)
        iniCHK(Me.chk_tabbou1_colXPivINF, ED07_tabbou1_XPivINF)

        iniCHK(Me.chg_TabBou2, ED07_tabbou2)
        iniCHK(Me.chk_TabBou2_Notas, ED07_TabBou2_Notas)
        iniCHK(Me.chk_TabBou2_colNUM, ED07_tabbou2_DINF_nubou)
        iniCHK(Me.chk_TabBou2_colGRP, ED07_tabbou2_DINF_nugrp)
        iniCHK(Me.chk_tabbou2_col_XPiv, ED07_tabbou2_DINF_XPiv)
        iniCHK(Me.chk_tabbou2_col_TYPE, ED07_tabbou2_DINF_type)
        iniCHK(Me.chk_tabbou2_col_n1, ED07_tabbou2_DINF_N1ini)
        iniCHK(Me.chk_tabbou2_col_reduc, ED07_tabbou2_DINF_reduc)
        iniCHK(Me.chk_tabbou2_col_n1reduit, ED07_tabbou2_DINF_N1cal)
        iniCHK(Me.chk_tabbou2_col_MZcal, ED07_tabbou2_DINF_MZcal)
        iniCHK(Me.chk_tabbou2_col_n1f0, ED07_tabbou2_DINF_N1F0)
        iniCHK(Me.chk_tabbou2_col_n1f1, ED07_tabbou2_DINF_N1F1)
        iniCHK(Me.chk_tabbou2_col_n1f2, ED07_tabbou2_DINF_N1F2)

        iniCHK(Me.chg_TabBou3, ED07_tabbou3)
        iniCHK(Me.chk_TabBou3_Notas, ED07_TabBou3_Notas)
        iniCHK(Me.chk_TabBou3_colNUM, ED07_tabbou3_DSUP_nubou)
        iniCHK(Me.chk_TabBou3_colGRP, ED07_tabbou3_DSUP_nugrp)
        iniCHK(Me.chk_tabbou3_col_XPiv, ED07_tabbou3_DSUP_xPiv)
        iniCHK(Me.chk_tabbou3_col_TYPE, ED07_tabbou3_DSUP_type)
        iniCHK(Me.chk_tabbou3_col_n1, ED07_tabbou3_DSUP_N1ini)
        iniCHK(Me.chk_tabbou3_col_reduc, ED07_tabbou3_DSUP_reduc)
        iniCHK(Me.chk_tabbou3_col_n1reduit, ED07_tabbou3_DSUP_N1cal)
        iniCHK(Me.chk_tabbou3_col_MZcal, ED07_tabbou3_DSUP_MZcal)
        iniCHK(Me.chk_tabbou3_col_n1f0, ED07_tabbou3_DSUP_N1F0)
        iniCHK(Me.chk_tabbou3_col_n1f1, ED07_tabbou3_DSUP_N1F1)
        iniCHK(Me.chk_tabbou3_col_n1f2, ED07_tabbou3_DSUP_N1F2)


        iniCHK(Me.chg_TabPA, ED07_tabPA <> 0)
        ' Loads the PA box grid from A07_edPA; valide reads the grid back with BL07_Recu_PA using
        ' the same form, index and array.
        Call BL07_Affi_PA(Me, 1, A07_edPA)
        iniCHK(Me.chk_PA_xl_PIVinf, ED07_PA_colXpivINF)
        iniCHK(Me.chk_PA_xl_PIVsup, ED07_PA_colXpivSUP)


        ' ED07_SecPlaD and ED07_SecPlag are Shorts like ED07_grpbou, so they are tested against 0
        ' rather than used as Booleans.
        iniCHK(Me.chg_SecPlaD, ED07_SecPlaD <> 0)
        iniCHK(Me.chg_SecPlaG, ED07_SecPlag <> 0)
        iniCHK(Me.chg_DistMinMax, ED07_DistMinMax)
        iniCHK(Me.chg_WLD, ED07_WLD)
        iniCHK(Me.chg_Pivots, ED07_Pivots)

        iniCHK(Me.chg_RECAP, ED07_ResRecap)
        iniCHK(Me.chg_VBOU, ED07_vbou)
        ' Restoring the flag re-enables the column-to-master cascade only for edits the user makes
        ' after loading.
        iniLoadForm = iniLoadFormSAVE
    End Sub
    Private Sub BL07_Impr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SetupFormSave(Me, nprg)
        ' Clears the shared iniSS flag and then disposes the form, so the instance cannot be shown
        ' again after closing.
        iniSS = False
        Me.Dispose()
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call cmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call cmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        Call cmd("QUITTER")
    End Sub

    ''' <summary>
    ''' Open detail panel (0 when none), kept by aff_frmDétails; ko is the detail state
    ''' Ed_Aff_FrmDétail hands back for the clicked detail button.
    ''' </summary>
    Private km As Short
    Private ko As Short

    ''' <summary>
    ''' Ticks (va = 1) or clears (va = 0) bolt table 1 and all its columns.
    ''' </summary>
    Private Sub xchg_TabBou1(ByVal va As Short)
        ' Assigning the Short sets the state directly: 1 is Checked and 0 is Unchecked. Ticking
        ' the master box first lets its handler open panel 3 before the column boxes are set.
        chg_TabBou1.CheckState = va
        chk_TabBou1_Notas.CheckState = va
        chk_tabbou1_colXL.CheckState = va
        chk_TabBou1_ColPB.CheckState = va
        chk_TabBou1_colGRP.CheckState = va
        chk_tabbou1_nuPA.CheckState = va
        chk_tabbou1_colXPlaSUP.CheckState = va
        chk_tabbou1_colXPlaINF.CheckState = va
        chk_tabbou1_colXPivSUP.CheckState = va
        chk_tabbou1_colXPivINF.CheckState = va
    End Sub

    ''' <summary>
    ''' Ticks or clears bolt table 2 (lower pivot) and all its columns.
    ''' </summary>
    Private Sub xchg_TabBou2(ByVal va As Short)
        chg_TabBou2.CheckState = va
        chk_TabBou2_Notas.CheckState = va
        chk_TabBou2_colNUM.CheckState = va
        chk_TabBou2_colGRP.CheckState = va
        chk_tabbou2_col_XPiv.CheckState = va
        chk_tabbou2_col_TYPE.CheckState = va
        chk_tabbou2_col_n1.CheckState = va
        chk_tabbou2_col_reduc.CheckState = va
        chk_tabbou2_col_n1reduit.CheckState = va
        chk_tabbou2_col_MZcal.CheckState = va
        chk_tabbou2_col_n1f0.CheckState = va
        chk_tabbou2_col_n1f1.CheckState = va
        chk_tabbou2_col_n1f2.CheckState = va
    End Sub

    ''' <summary>
    ''' Ticks or clears bolt table 3 (upper pivot) and all its columns.
    ''' </summary>
    Private Sub xchg_TabBou3(ByVal va As Short)
        chg_TabBou3.CheckState = va
        chk_TabBou3_Notas.CheckState = va
        chk_TabBou3_colNUM.CheckState = va
        chk_TabBou3_colGRP.CheckState = va
        chk_tabbou3_col_XPiv.CheckState = va
        chk_tabbou3_col_TYPE.CheckState = va
        chk_tabbou3_col_n1.CheckState = va
        chk_tabbou3_col_reduc.CheckState = va
        chk_tabbou3_col_n1reduit.CheckState = va
        chk_tabbou3_col_MZcal.CheckState = va
        chk_tabbou3_col_n1f0.CheckState = va
        chk_tabbou3_col_n1f1.CheckState = va
        chk_tabbou3_col_n1f2.CheckState = va
    End Sub

    ''' <summary>
    ''' The reverse of BL07_Affi: the boxes go back into the ED07_* note options, which are
    ''' written under the keys BL07_Load_Cfg reads.
    ''' </summary>
    Private Sub valide()
        ' The comparison gives a Boolean, and CShort turns True into -1 and False into 0; the
        ' other table options are stored as Booleans directly.
        ED07_grpbou = CShort(chg_GrpBou.CheckState = CheckState.Checked)

        ED07_tabbou1 = chg_TabBou1.CheckState = CheckState.Checked
        ED07_TabBou1_Notas = chk_TabBou1_Notas.CheckState = CheckState.Checked
        ED07_tabbou1_XL = chk_tabbou1_colXL.CheckState = CheckState.Checked
        ED07_tabbou1_pb = chk_TabBou1_ColPB.CheckState = CheckState.Checked
        ED07_tabbou1_grp = chk_TabBou1_colGRP.CheckState = CheckState.Checked
        ED07_tabbou1_nuPA = chk_tabbou1_nuPA.CheckState = CheckState.Checked
        ED07_tabbou1_XPlaSUP = chk_tabbou1_colXPlaSUP.CheckState = CheckState.Checked
        ED07_tabbou1_XPlaINF = chk_tabbou1_colXPlaINF.CheckState = CheckState.Checked
        ED07_tabbou1_XPivSUP = chk_tabbou1_colXPivSUP.CheckState = CheckState.Checked
        ED07_tabbou1_XPivINF = chk_tabbou1_colXPivINF.CheckState = CheckState.Checked

        ED07_tabbou2 = chg_TabBou2.CheckState = CheckState.Checked
        ED07_TabBou2_Notas = chk_TabBou2_Notas.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_nubou = chk_TabBou2_colNUM.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_nugrp = chk_TabBou2_colGRP.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_XPiv = chk_tabbou2_col_XPiv.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_type = chk_tabbou2_col_TYPE.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_N1ini = chk_tabbou2_col_n1.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_reduc = chk_tabbou2_col_reduc.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_N1cal = chk_tabbou2_col_n1reduit.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_MZcal = chk_tabbou2_col_MZcal.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_N1F0 = chk_tabbou2_col_n1f0.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_N1F1 = chk_tabbou2_col_n1f1.CheckState = CheckState.Checked
        ED07_tabbou2_DINF_N1F2 = chk_tabbou2_col_n1f2.CheckState = CheckState.Checked

        ED07_tabbou3 = chg_TabBou3.CheckState = CheckState.Checked
        ED07_TabBou3_Notas = chk_TabBou3_Notas.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_nubou = chk_TabBou3_colNUM.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_nugrp = chk_TabBou3_colGRP.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_xPiv = chk_tabbou3_col_XPiv.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_type = chk_tabbou3_col_TYPE.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_N1ini = chk_tabbou3_col_n1.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_reduc = chk_tabbou3_col_reduc.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_N1cal = chk_tabbou3_col_n1reduit.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_MZcal = chk_tabbou3_col_MZcal.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_N1F0 = chk_tabbou3_col_n1f0.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_N1F1 = chk_tabbou3_col_n1f1.CheckState = CheckState.Checked
        ED07_tabbou3_DSUP_N1F2 = chk_tabbou3_col_n1f2.CheckState = CheckState.Checked

        ' Stored as -1 or 0 like ED07_grpbou, and read back by BL07_Affi through the same nonzero
        ' test.
        ED07_tabPA = CShort(chg_TabPA.CheckState = CheckState.Checked)
        ' The "Edit" argument is passed only on this read-back call, not on the matching
        ' BL07_Affi_PA call in BL07_Affi.
        Call BL07_Recu_PA(Me, 1, A07_edPA, "Edit")
        ED07_PA_colXpivINF = chk_PA_xl_PIVinf.CheckState = CheckState.Checked
        ED07_PA_colXpivSUP = chk_PA_xl_PIVsup.CheckState = CheckState.Checked

        ED07_SecPlaD = CShort(chg_SecPlaD.CheckState = CheckState.Checked)
        ED07_SecPlag = CShort(chg_SecPlaG.CheckState = CheckState.Checked)
        ED07_DistMinMax = chg_DistMinMax.CheckState = CheckState.Checked
        ED07_WLD = chg_WLD.CheckState = CheckState.Checked
        ED07_Pivots = chg_Pivots.CheckState = CheckState.Checked
        ED07_ResRecap = chg_RECAP.CheckState = CheckState.Checked
        ED07_vbou = chg_VBOU.CheckState = CheckState.Checked

        ' The configuration is written only after every option above has been updated, so each key
        ' reflects the same state of the form.
        WCfgStr(nprg, "ED_TAB.GRPBOU", CStr(ED07_grpbou))
        ' CInt(True) is -1, so a ticked option is written as "-1" and an unticked one as "0".
        WCfgStr(nprg, "ED_WLD", CStr(CInt(ED07_WLD)))
        WCfgStr(nprg, "ED_PIV", CStr(CInt(ED07_Pivots)))
        WCfgStr(nprg, "ED_RES.RECAP", CStr(CInt(ED07_ResRecap)))
        WCfgStr(nprg, "ED_VBOU", CStr(CInt(ED07_vbou)))
        WCfgStr(nprg, "ED_TABBOU1", CStr(CInt(ED07_tabbou1)))
        WCfgStr(nprg, "ED_TABBOU1.NOTA", CStr(CInt(ED07_TabBou1_Notas)))
        WCfgStr(nprg, "ED_TABBOU2", CStr(CInt(ED07_tabbou2)))
        WCfgStr(nprg, "ED_TABBOU2.NOTA", CStr(CInt(ED07_TabBou2_Notas)))
        WCfgStr(nprg, "ED_TABBOU3", CStr(CInt(ED07_tabbou3)))
        WCfgStr(nprg, "ED_TABBOU3.NOTA", CStr(CInt(ED07_TabBou3_Notas)))
        ' Each WCfgLstBln call passes eleven Booleans, with unused positions padded by False.
        ' Table 1 fills the first eight in the order XL, pb, grp, nuPA, XPlaSUP, XPlaINF, XPivSUP,
        ' XPivINF.
        WCfgLstBln(nprg, "ED_TABBOU1.COL", ED07_tabbou1_XL, ED07_tabbou1_pb, ED07_tabbou1_grp, ED07_tabbou1_nuPA,
                   ED07_tabbou1_XPlaSUP, ED07_tabbou1_XPlaINF, ED07_tabbou1_XPivSUP, ED07_tabbou1_XPivINF, False, False, False)
        ' The number and group columns of table 2 are written under their own COL0 key, separate
        ' from the other columns.
        WCfgLstBln(nprg, "ED_TABBOU2.COL0", ED07_tabbou2_DINF_nubou, ED07_tabbou2_DINF_nugrp, False, False, False, False, False, False, False, False, False)
        ' The order here (type, XPiv, N1ini, N1F0, N1F1, N1F2, reduc, N1cal, MZcal) differs from
        ' the box order in BL07_Affi. Any reader of this key must use the same positions.
        WCfgLstBln(nprg, "ED_TABBOU2.COL", ED07_tabbou2_DINF_type, ED07_tabbou2_DINF_XPiv, ED07_tabbou2_DINF_N1ini,
                   ED07_tabbou2_DINF_N1F0, ED07_tabbou2_DINF_N1F1, ED07_tabbou2_DINF_N1F2, ED07_tabbou2_DINF_reduc,
                   ED07_tabbou2_DINF_N1cal, ED07_tabbou2_DINF_MZcal, False, False)
        ' Table 3 uses the same two-key layout and column order as table 2.
        WCfgLstBln(nprg, "ED_TABBOU3.COL0", ED07_tabbou3_DSUP_nubou, ED07_tabbou3_DSUP_nugrp, False, False, False, False, False, False, False, False, False)
        WCfgLstBln(nprg, "ED_TABBOU3.COL", ED07_tabbou3_DSUP_type, ED07_tabbou3_DSUP_xPiv, ED07_tabbou3_DSUP_N1ini,
                   ED07_tabbou3_DSUP_N1F0, ED07_tabbou3_DSUP_N1F1, ED07_tabbou3_DSUP_N1F2, ED07_tabbou3_DSUP_reduc,
                   ED07_tabbou3_DSUP_N1cal, ED07_tabbou3_DSUP_MZcal, False, False)
        WCfgStr(nprg, "ED_TAB.PA", CStr(ED07_tabPA))
        ' Only the first two of the eleven positions are used: INF first, then SUP.
        WCfgLstBln(nprg, "ED_PA_XPIV", ED07_PA_colXpivINF, ED07_PA_colXpivSUP, False, False, False, False, False, False, False, False, False)
        ' Both plate-section flags share one value separated by a space. For example, right ticked
        ' and left unticked gives "-1 0".
        WCfgStr(nprg, "ED_SECPLA", ED07_SecPlaD & " " & ED07_SecPlag)
        WCfgStr(nprg, "ED_D.MINMAX", CStr(CInt(ED07_DistMinMax)))
    End Sub

    Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
        Call cmd("VALIDER")
    End Sub

    Private Sub imgTABBOU1_maxi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU1_maxi.Click
        ' Unlike MAXI, these per-table images change only their own table and do not call
        ' Check_All.
        xchg_TabBou1(1)
    End Sub

    Private Sub imgTABBOU1_mini_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU1_mini.Click
        xchg_TabBou1(0)
    End Sub

    Private Sub imgTABBOU2_maxi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU2_maxi.Click
        xchg_TabBou2(1)
    End Sub

    Private Sub imgTABBOU2_mini_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU2_mini.Click
        xchg_TabBou2(0)
    End Sub

    Private Sub imgTABBOU3_maxi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU3_maxi.Click
        xchg_TabBou3(1)
    End Sub

    Private Sub imgTABBOU3_mini_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTABBOU3_mini.Click
        xchg_TabBou3(0)
    End Sub

    Private Sub lblPA_Lignes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Lignes.Click
        ' As in BL07_OptAff: all seven boxes ticked clears the row, otherwise it ticks them all.
        Dim Index As Short = lblPA_Lignes.GetIndex(eventSender)
        Dim i As Short
        ' CheckState multiplies as 0 or 1, so the product is 1 only when all seven boxes are
        ' ticked. All ticked gives i = 1 - 1 = 0, which clears them; one unticked gives 1 - 0 = 1,
        ' which ticks them all.
        i = 1 - chk_PA_Aile(Index).CheckState * chk_PA_AxeAile(Index).CheckState * chk_PA_AxePou(Index).CheckState * chk_PA_Pla(Index).CheckState * chk_PA_Bou(Index).CheckState * chk_PA_Epure(Index).CheckState * chk_PA_Pou(Index).CheckState
        chk_PA_Epure(Index).CheckState = i
        chk_PA_Bou(Index).CheckState = i
        chk_PA_Pla(Index).CheckState = i
        chk_PA_Aile(Index).CheckState = i
        chk_PA_AxeAile(Index).CheckState = i
        chk_PA_AxePou(Index).CheckState = i
        chk_PA_Pou(Index).CheckState = i
    End Sub

    Private Sub lblPA_Plans_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Plans.Click
        Dim Index As Short = lblPA_Plans.GetIndex(eventSender)
        Dim i As Short
        ' Same rule for the three plan boxes of the clicked row. For example, PlanJ and PlanD
        ' ticked with PlanG clear gives 1 - 0 = 1, so all three become ticked.
        i = 1 - chk_PA_PlanJ(Index).CheckState * chk_PA_PlanD(Index).CheckState * chk_PA_PlanG(Index).CheckState
        chk_PA_PlanJ(Index).CheckState = i
        chk_PA_PlanD(Index).CheckState = i
        chk_PA_PlanG(Index).CheckState = i
    End Sub

    Private Sub lblPA_Textes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Textes.Click
        Dim Index As Short = lblPA_Textes.GetIndex(eventSender)
        Dim i As Short
        ' Same rule for the six text boxes of the clicked row.
        i = 1 - chk_PA_nu(Index).CheckState * chk_PA_xg(Index).CheckState * chk_PA_yg(Index).CheckState * chk_PA_xl(Index).CheckState * chk_PA_nuAILE(Index).CheckState * chk_PA_dimAILE(Index).CheckState
        chk_PA_nu(Index).CheckState = i
        chk_PA_xg(Index).CheckState = i
        chk_PA_yg(Index).CheckState = i
        chk_PA_xl(Index).CheckState = i
        chk_PA_nuAILE(Index).CheckState = i
        chk_PA_dimAILE(Index).CheckState = i
    End Sub

    Private Sub lbl_Resultats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Resultats.Click
        ' The result boxes outside the bolt tables: all ticked clears them, otherwise ticks them all.
        Dim X As Short = 1 - chg_SecPlaD.CheckState * chg_SecPlaG.CheckState * chg_RECAP.CheckState * chg_DistMinMax.CheckState * chg_TabPA.CheckState * chg_WLD.CheckState * chg_VBOU.CheckState * chg_Pivots.CheckState
        ' Setting chg_TabPA and the others here does not open a detail panel, because only the
        ' bolt-table and group master boxes have handlers in this form.
        chg_SecPlaD.CheckState = X
        chg_SecPlaG.CheckState = X
        chg_RECAP.CheckState = X
        chg_DistMinMax.CheckState = X
        chg_TabPA.CheckState = X
        chg_WLD.CheckState = X
        chg_VBOU.CheckState = X
        chg_Pivots.CheckState = X
    End Sub

    Private Sub lbl_tabBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_tabBOU.Click
        ' Applies the all-or-nothing rule to the three master boxes only. Their columns keep their
        ' states, but each master that changes raises its handler and can open or close detail
        ' panel 3 or 5.
        Dim X As Short = 1 - chg_TabBou1.CheckState * chg_TabBou2.CheckState * chg_TabBou3.CheckState
        chg_TabBou1.CheckState = X
        chg_TabBou2.CheckState = X
        chg_TabBou3.CheckState = X
    End Sub

End Class
