Option Strict Off
Option Explicit On

''' <summary>
''' Display options of the circular tube base (type 13), opened by OptAff_Show: the common
''' options of OptAffAtt(13) the drawing reads (notes, dimensions, drawing mode, place of the
''' plate view) and the OA13_* options of BL13_PiedCirc_PLA, kept in the ML_ATT13 settings that
''' BL13_Load_Cfg reads back.
''' </summary>
Partial Friend Class BL13_OptAff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nprg is the same ML_ATT13 section the data form uses. The window layout, the AutoAff state
    ''' and the OA13 flag lists are all kept there.
    ''' </summary>
    Const attTYP As Short = e_JType.Pied_TubeCirc_PLA
    Const nprg As String = "ML_ATT13"
    Private IsInitializing As Boolean
    ' Values of OptAffAtt(13).VPLA_Pos in the order of the cmbVPLA_Pos items.
    Private ReadOnly VPLA_Positions() As Short = {e_PosPlan.aucun, e_PosPlan.en_haut, e_PosPlan.en_bas, e_PosPlan.a_droite, e_PosPlan.a_gauche}

    ''' <summary>
    ''' The two lists are filled before Affi sets their SelectedIndex. chkAutoValide_Click comes
    ''' last, setting the icon visibility and possibly applying the options once.
    ''' </summary>
    Private Sub BL13_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0.0!)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(imgLOAD, .imgOUVRIR, False, "")
            barOutilsAjout(imgTPL, .imgTPL, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        With cmbModeDessin.Items
            .Add("élévation et platine")
            .Add("perspective")
        End With
        With cmbVPLA_Pos.Items
            .Add("non")
            .Add("dessus")
            .Add("dessous")
            .Add("droite")
            .Add("gauche")
        End With
        Affi()
        SetupFormRead(Me, nprg)
        chkAutoValide_Click()
    End Sub

    Sub Affi()
        ' The caller's flag is saved and restored, so Affi can run both during load and after
        ' LOAD. While the flag is raised, ValideAuto ignores the change events caused by showing
        ' the values.
        Dim OldIni As Boolean = iniLoadForm
        iniLoadForm = True
        OptAffAtt_Affi(Me, e_JType.Pied_TubeCirc_PLA)
        With OptAffAtt(attTYP)
            iniCHK(chk_Notas, .notas)
            iniCHK(chk_AffCota, .AffCota)
            ' Any ModeDessin other than 1 is shown as item 0.
            cmbModeDessin.SelectedIndex = IIf(.ModeDessin = 1, 1, 0)
            ' IndexOf returns -1 for a position missing from the table, and Max turns that into 0
            ' ("non").
            cmbVPLA_Pos.SelectedIndex = Math.Max(0, Array.IndexOf(VPLA_Positions, .VPLA_Pos))
        End With
        iniCHK(chk_AffPlaquettes, OA13_AffPlaquettes)
        iniCHK(chk_Elev_Cot_BCH, OA13_Elev_Cot_BCH)
        iniCHK(chk_Elev_AffCot_BarAncr, OA13_Elev_AffCot_BarAncr)
        iniCHK(chk_Dessus_secPOT, OA13_Dessus_secPOT)
        iniCHK(chk_Dessus_secBCH, OA13_Dessus_secBCH)
        iniLoadForm = OldIni
    End Sub

    ''' <summary>
    ''' Takes the options, keeps them in the settings and redraws.
    ''' </summary>
    Public Sub valide()
        With OptAffAtt(attTYP)
            .notas = (chk_Notas.CheckState = CheckState.Checked)
            .AffCota = (chk_AffCota.CheckState = CheckState.Checked)
            ' ModeDessin is stored as the list index, 0 or 1, which is the reverse of the mapping
            ' in Affi.
            .ModeDessin = cmbModeDessin.SelectedIndex
            ' With no selection, the previous VPLA_Pos is kept.
            If cmbVPLA_Pos.SelectedIndex >= 0 Then .VPLA_Pos = VPLA_Positions(cmbVPLA_Pos.SelectedIndex)
        End With
        OA13_AffPlaquettes = (chk_AffPlaquettes.CheckState = CheckState.Checked)
        OA13_Elev_Cot_BCH = (chk_Elev_Cot_BCH.CheckState = CheckState.Checked)
        OA13_Elev_AffCot_BarAncr = (chk_Elev_AffCot_BarAncr.CheckState = CheckState.Checked)
        OA13_Dessus_secPOT = (chk_Dessus_secPOT.CheckState = CheckState.Checked)
        OA13_Dessus_secBCH = (chk_Dessus_secBCH.CheckState = CheckState.Checked)
        ' Each key stores a fixed list of eleven flags, with unused slots written as False.
        ' Whatever reads these keys back must follow this order.
        WCfgLstBln(nprg, "OA2.GEN", OA13_AffPlaquettes, False, False, False, False, False, False, False, False, False, False)
        WCfgLstBln(nprg, "OA2.VUE_ELEV", OA13_Elev_Cot_BCH, OA13_Elev_AffCot_BarAncr, False, False, False, False, False, False, False, False, False)
        WCfgLstBln(nprg, "OA2.VUE_DESSUS", OA13_Dessus_secPOT, OA13_Dessus_secBCH, False, False, False, False, False, False, False, False, False)
        ' The common options are collected only after this form's own fields, and the drawing is
        ' then redone with all of them.
        OptAffAtt_Recup(Me, e_JType.Pied_TubeCirc_PLA)
        redess()
    End Sub

    Public Sub ValideAuto()
        ' Does nothing while values are being shown or when automatic applying is off.
        If iniLoadForm Or Not OptAffAtt(attTYP).AutoAff Then Exit Sub
        valide()
    End Sub

    Private Sub chkAutoValide_Click()
        If OptAffAtt(attTYP).AutoAff And iniLoadForm = False Then ValideAuto()
        imgVALIDER.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAPPLIQUER.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(attTYP).AutoAff
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(attTYP).AutoAff
        ' The switch is stored as -1 or 0 through CShort.
        wcfgInt(nprg, "AutoAff", CShort(OptAffAtt(attTYP).AutoAff))
    End Sub

    Public Sub xcmd(ByRef c As String)
        Select Case c
            Case "LOAD"
                ATT_OPTGRA_Load(e_JType.Pied_TubeCirc_PLA)
                ' The loaded file is shown at once. It is applied only when automatic applying is
                ' on, through the change events.
                Affi()
            Case "SAVE"
                valide()
                ' The options are applied first, so the saved file holds what the form shows.
                ATT_OPTGRA_Save(e_JType.Pied_TubeCirc_PLA)
            Case "TPL.EDIT" : ATT_TPL_Edit(e_JType.Pied_TubeCirc_PLA)
            Case "TPL.CHG" : ATT_TPL_Chg(Me, e_JType.Pied_TubeCirc_PLA)
            Case "TPL.OPEN" : ATT_TPL_Open(Me, e_JType.Pied_TubeCirc_PLA)
            Case "QUITTER" : Me.Close()
            Case "VALIDER"
                valide()
                Me.Close()
            Case "APPLIQUER" : valide()
        End Select
    End Sub

    Private Sub Option_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
            chk_Notas.CheckStateChanged, chk_AffCota.CheckStateChanged, chk_AffPlaquettes.CheckStateChanged, _
            chk_Elev_Cot_BCH.CheckStateChanged, chk_Elev_AffCot_BarAncr.CheckStateChanged, chk_Dessus_secPOT.CheckStateChanged, _
            chk_Dessus_secBCH.CheckStateChanged, cmbModeDessin.SelectedIndexChanged, cmbVPLA_Pos.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        OptAffAtt(attTYP).AutoAff = False
        chkAutoValide_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(attTYP).AutoAff = True
        chkAutoValide_Click()
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd("SAVE")
    End Sub

    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        xcmd("LOAD")
    End Sub

    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' DerButtonMouse is set at MouseDown: 4 edits the template, 2 changes it, 1 opens it.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE : xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT : xcmd("TPL.CHG")
            Case e_MouseButton.LEFT : xcmd("TPL.OPEN")
        End Select
    End Sub

    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.Pied_TubeCirc_PLA, "A13_AFF")
    End Sub

    Private Sub BL13_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(eventArgs.KeyChar)
            ' The character code of the key is compared with Keys.Return (13) and Keys.Escape
            ' (27). Enter validates and closes, and Escape closes without applying.
            Case System.Windows.Forms.Keys.Return : xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
    End Sub

    Private Sub BL13_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, nprg)
        Me.Dispose()
    End Sub
End Class
