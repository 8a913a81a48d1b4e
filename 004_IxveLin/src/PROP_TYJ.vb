' A settings dialog whose check boxes and combo boxes all feed one apply step, exe, either at once
' after each change or only when the user asks. Nearly every change handler returns early while
' IsInitializing is set and otherwise calls ValideAuto. ValideAuto runs exe(False) only when
' AutoVerif is True and the shared iniLoadForm flag is False, so code that sets controls can raise
' iniLoadForm to stop re-applying. Two image buttons switch AutoVerif through chkAutoVerif_Click,
' which saves the choice and swaps which buttons are visible. xcmd takes a command string and
' opens dialogs, runs template helpers, checks all boxes, applies, validates or closes, and passes
' FNT and PEN commands to their own handlers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class PROP_TYJ
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Declaring the controls WithEvents is what lets the Handles clauses below attach to their
	''' events. Of these, only cmb_DrawTitle is used in the shown code, where the SELECTION_MINI
	''' command clears its text.
	''' </summary>
	Friend WithEvents txtNbErr As System.Windows.Forms.NumericUpDown
	Public WithEvents lbl_DrawTitle As System.Windows.Forms.Label
	Public WithEvents cmb_DrawTitle As System.Windows.Forms.ComboBox
	Friend WithEvents imgTABPEN As System.Windows.Forms.PictureBox
	Friend WithEvents imgTABFNT As System.Windows.Forms.PictureBox
	Friend WithEvents imgFNTNOTA As System.Windows.Forms.PictureBox
	Friend WithEvents imgFNTCOT As System.Windows.Forms.PictureBox
	Friend WithEvents imgPENAXE As System.Windows.Forms.PictureBox
	Friend WithEvents imgPENCOT As System.Windows.Forms.PictureBox
	Friend WithEvents imgPENWLD As System.Windows.Forms.PictureBox
	Friend WithEvents imgFNTWLD As System.Windows.Forms.PictureBox
	Friend WithEvents txt_Notas_Interligne As System.Windows.Forms.TextBox
	Friend WithEvents chg_Notas_LinesDist As System.Windows.Forms.CheckBox
	Friend WithEvents Label2 As System.Windows.Forms.Label

	''' <summary>
	''' Starts as False, the Boolean default, so changes are not applied by themselves until
	''' imgAUTOCALCUL_ON is clicked. It is set only by the two image click handlers and is read by
	''' ValideAuto and chkAutoVerif_Click.
	''' </summary>
	Dim AutoVerif As Boolean

	''' <summary>
	''' Has no Handles clause: it runs only when one of the two image handlers calls it, after that
	''' handler has set AutoVerif. It reads AutoVerif to decide everything it does.
	''' </summary>
	Private Sub chkAutoVerif_Click()

        ' When auto mode is turned on, the current settings are applied at once, so the result
        ' catches up with changes made while in manual mode. When auto mode is turned off, nothing
        ' is re-applied.
        If AutoVerif And Not iniLoadForm Then ValideAuto()
        ' The flag is stored as a Short: CShort(True) is -1 and CShort(False) is 0, so code that
        ' reads the key back must treat -1 as on.
        wcfgInt(Prog, "PropTYJ_AutoVerif", CShort(AutoVerif))
		' Validate and Apply are shown only in manual mode. The ON and OFF images show opposite
		' states, so exactly one of them is visible and the pair works as a single toggle.
		imgVALIDER.Visible = Not AutoVerif
		imgAPPLIQUER.Visible = Not AutoVerif
		imgAUTOCALCUL_ON.Visible = Not AutoVerif
		imgAUTOCALCUL_OFF.Visible = AutoVerif

	End Sub

	''' <summary>
	''' Each CheckStateChanged and SelectedIndexChanged handler below follows this pattern. It
	''' ignores events raised while IsInitializing is set, because setting up controls changes their
	''' state and would otherwise trigger an apply on a half-built form. Otherwise it calls
	''' ValideAuto, which does nothing in manual mode.
	''' </summary>
	Private Sub chg_AffCota_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AffCota.CheckStateChanged
        ' Leaving this guard out would let exe run while controls are still being set up.
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

	Private Sub chg_affNOTA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AffNota.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_AffAxe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_AffAxe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_BarP_amorce_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_BarP_amorce.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_BarS_amorce_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_BarS_amorce.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_COTA_size_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_COTA_size.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Displa_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DisPla.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_DXF_Csize_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DXF_Csize.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_DXF_Scale_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_DXF_Scale.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevP_Lcach_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevP_Lcach.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevP_axe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevP_axe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevP_NomSec_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevP_NomSec.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevP_Bar_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevP_Bar.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevS_axe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevS_axe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevS_Lcach_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevS_Lcach.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevS_NomSec_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevS_NomSec.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ElevS_Bar_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ElevS_Bar.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_LngCotaCourt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_LngCotaCourt.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_MargeD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MargeD.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_MargeG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MargeG.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_MargeI_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MargeI.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_MargeS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_MargeS.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_ModeDessin_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_ModeDessin.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_NbErr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_NbErr.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Pers_Lcach_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Pers_Lcach.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Pers_PouAxe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Pers_PouAxe.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Pers_Csize_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Pers_Csize.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_Pers_RepereXYZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Pers_RepereXYZ.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_PersRotH_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_PersRotH.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_PersRotV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_PersRotV.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_PosPla_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_PosPla.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VPLA_bouCotH_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VPLA_bouCotH.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VPLA_bouCotV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VPLA_bouCotV.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VPLA_plaCotH_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VPLA_plaCotH.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VPLA_plaCotV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VPLA_plaCotV.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueEclatée_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueEclatée.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueEclatée_distP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueEclatée_distP.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chg_VueEclatée_distS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_VueEclatée_distS.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Combo boxes follow the same pattern as the check boxes. SelectedIndexChanged fires only when
    ''' the index actually changes, so choosing the current item again does not re-apply.
    ''' </summary>
    Private Sub cmb_AFF_AutoLoad_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_AFF_AutoLoad.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_AFF_AutoSave_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_AFF_AutoSave.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_AFF_AutoVal_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_AFF_AutoVal.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_ModeDessin_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_ModeDessin.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_PRO_AutoVal_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PRO_AutoVal.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_VueEclatée_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_VueEclatée.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevP_Lcach_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevP_Lcach.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one changes two other controls before it applies the
    ''' settings.
    ''' </summary>
    Private Sub cmbElevP_axe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevP_axe.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The extra iniLoadForm test stops a value set while the form loads from forcing the two
        ' check boxes on.
        If iniLoadForm Then Exit Sub
        ' Choosing an axis option ticks both this row's check box and the general axis check box.
        ' Each assignment that changes a state raises that box's CheckStateChanged handler, which
        ' calls ValideAuto. In auto mode, exe(False) can therefore run up to three times for one
        ' selection: once per box that was unchecked, then once more below.
        chg_ElevP_axe.CheckState = System.Windows.Forms.CheckState.Checked
        chg_AffAxe.CheckState = System.Windows.Forms.CheckState.Checked
        ValideAuto()
    End Sub

    Private Sub cmbElevP_NomSec_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevP_NomSec.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevP_Bar_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevP_Bar.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevS_axe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevS_axe.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevS_Lcach_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevS_Lcach.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevS_NomSec_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevS_NomSec.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbElevS_Bar_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbElevS_Bar.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbPers_Lcach_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPers_Lcach.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbPers_PouAxe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPers_PouAxe.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbPers_RepereXYZ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPers_RepereXYZ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbPosPla_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPosPla.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbVPLA_bouCOTh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVPLA_bouCOTh.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbVPLA_bouCOTv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVPLA_bouCOTv.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbVPLA_plaCOTh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVPLA_plaCOTh.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbVPLA_plaCOTv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVPLA_plaCOTv.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' The flag must be set before the call, because chkAutoVerif_Click reads it to decide what
        ' to show and save.
        AutoVerif = False
        chkAutoVerif_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        AutoVerif = True
        chkAutoVerif_Click()
    End Sub

    ''' <summary>
    ''' Public so code outside this dialog can request the same conditional apply. It uses the same
    ''' exe(False) path as the APPLIQUER command, so auto mode behaves like pressing Apply after
    ''' every change.
    ''' </summary>
    Public Sub ValideAuto()
        ' Nothing happens while the form loads or in manual mode. Callers can also raise
        ' iniLoadForm for a short time to silence this method while they set controls.
        If iniLoadForm Or Not (AutoVerif) Then Exit Sub
        exe(False)
    End Sub

    ''' <summary>
    ''' Matches the command string against fixed names first. Any string not matched is then routed
    ''' by its prefix. The parameter is ByRef, but it is never changed here.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim tmp As Boolean
        Select Case c
            Case "TAB_PEN"
                MX_tab_Pen.ShowDialog()
            Case "TAB_FNT"
                MX_tab_Fnt.ShowDialog()
            Case "AFFICHER_ZOOM"
                cmdZoom(0, False)
            Case "AFFICHER_PEN"
                Cfg_Couleurs.ShowDialog()
            Case "TPL.EDIT"
                ATT_TPL_Edit(typ1)
            Case "TPL.CHG"
                ATT_TPL_Chg(Me, typ1)
            Case "TPL.OPEN"
                ATT_TPL_Open(Me, typ1)
            ' Applies the current settings before showing the options for typ1, so the options
            ' window opens on up-to-date results.
            Case "AFF_OPT2"
                exe(False)
                BOLERO1.OptAff_Show(typ1)
                ' The combo box is then set to match the options that may have been changed.
                ' iniLoadForm is raised during the assignment so that the resulting
                ' SelectedIndexChanged, which calls ValideAuto, does not apply again. The earlier
                ' value is restored afterwards rather than reset to False, so an outer load that
                ' is still running keeps its state.
                tmp = iniLoadForm
                iniLoadForm = True
                ' If AutoAff is a Boolean, CInt(True) is -1 and the negation turns it into index
                ' 1, while False gives index 0. This assumes the combo box holds the "off" item at
                ' 0 and the "on" item at 1.
                cmb_AFF_AutoVal.SelectedIndex = -CInt(OptAffAtt(typ1).AutoAff)
                iniLoadForm = tmp
            Case "SELECTION_MINI"
                ' Only SELECTION_MINI also clears the title combo's text. SELECTION_MAXI passes 1
                ' rather than a Boolean and leaves the title untouched.
                Check_All(Me, False)
                cmb_DrawTitle.Text = ""
            Case "SELECTION_MAXI"
                Check_All(Me, 1)
            Case "QUITTER"
                Me.Close()
            ' Apply and Validate differ only in the flag passed to exe: False here, True for
            ' VALIDER. False is also the value ValideAuto always passes.
            Case "APPLIQUER"
                exe(False)
            Case "VALIDER"
                exe(True)
            Case Else
                ' FNT is tested before PEN, so a command that begins with FNT never reaches
                ' xcmdPEN. The whole command string, prefix included, is passed on to the handler.
                If wStrLeft(c, "FNT") Then
                    xcmdFNT(c)
                ElseIf wStrLeft(c, "PEN") Then
                    xcmdPEN(c)
                Else
                    ' A command that matches no name and neither prefix shows a message box naming
                    ' the command. It is not raised as an error, so the caller carries on.
                    MsgBox("La commande CMD " & c & " n'est pas connue")
                End If
        End Select
    End Sub

End Class
