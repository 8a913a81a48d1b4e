' An options dialog that edits display settings for a tube-gusset drawing, covering gusset, bolt
' and weld items, and keeps them in sync with the graph. Toolbar pictures and the Enter and Escape
' keys do not act directly; they pass a command word to xcmd, which loads or saves .BLG10 files,
' opens templates, prints, shows colours, applies or closes. Each checkbox and combo change calls
' ValideAuto unless IsInitializing is set, and label clicks flip whole groups of checkboxes before
' one final ValideAuto. The code shares several pieces of state: DerButtonMouse is written on
' MouseDown and read on the following Click, iniLoadForm is raised during loading and group
' toggles, iniSS limits tab restoring to one activation per open, and OptAffAtt(10).AutoAff
' decides which validate buttons are shown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL10_OptAff
    Inherits System.Windows.Forms.Form

    '++ BL10_OptAff
    'Affichage du
    '  - Gousset (si TubeGusset)
    '  - Boulons (si boulonne)
    '  - Soudure (si Soude)

#Region "Windows Form Designer generated code "
#End Region

    'lecture commande
    Sub xcmd(ByRef c As String)
        ' Every toolbar action and both keyboard shortcuts arrive here as a command word. A word
        ' that matches no Case falls through the Select and does nothing.
        Dim f As String
        Dim prt As Boolean
        'si on a eu get sub enregistrement
        prt = False
        COMMUN.his(c, prt, False)
        Select Case c
            Case "MAXI" : chkTOUT(1)
            Case "MINI" : chkTOUT(0)
            Case "LOAD_DER"
                ' LOAD_DER takes the most recent *.BLG10 in dSTANDARD without showing a dialog. It
                ' loads that file through OPTGRA_Load(f, 999), while LOAD uses BL10_OPTGRA_Load,
                ' so a change to one load path does not carry over to the other.
                f = FichierPlusRécent(dSTANDARD, "*.BLG10")
                ' The comparison f > "" holds for any non-empty path, so an empty result skips the
                ' load, the redraw and the form refresh.
                If f > "" Then
                    OPTGRA_Load(f, 999)
                    ' The graph is redrawn before BL10_Affi refreshes the controls, so both the
                    ' drawing and the form show the options that were just loaded.
                    BL_GRAPH.redess()
                    BL10_Affi()
                End If
            Case "LOAD"
                ' The open dialog is filtered on the BLG10 extension and starts in dSTANDARD, the
                ' same folder that LOAD_DER searches for its newest file.
                f = Main_ShowOpen(
                    "#-501#|*.BLG10",
                    "BLG10",
                    87,
                    "",
                    dSTANDARD,
                    "",
                    False,
                    False)
                If f > "" Then
                    BL10_OPTGRA_Load(f)
                    BL_GRAPH.redess()
                    BL10_Affi()
                End If
            Case "SAVE"
                f = Main_ShowSave(
                    "",
                    "#-501#|*.BLG10",
                    "BLG10",
                    88,
                    dSTANDARD)
                If f > "" Then
                    ' valide runs before the file is written, as it does before printing and
                    ' applying, so whatever it commits from the controls is in place when
                    ' BL10_OPTGRA_save runs.
                    valide()
                    BL10_OPTGRA_save(f)
                End If

                '+++26/09/07
                'Template pour Gousset
            Case "TPL.EDIT" : ATT_TPL_Edit(e_JType.TubeGusset) '14/02/08
            Case "TPL.CHG" : ATT_TPL_Chg(Me, e_JType.TubeGusset) '14/02/08
            Case "TPL.OPEN" : ATT_TPL_Open(Me, e_JType.TubeGusset) '14/02/08
                '---

            Case "IMPRIMER"
                ' Printing commits the form through valide before calling MLgraph with the printer
                ' device, so the printout uses the current settings rather than the last applied
                ' ones.
                valide()
                MLgraph(GRAPH.e_Periph_graph.impr, "") '14/02/08
            Case "AFFICHER_PEN"
                Cfg_Couleurs.ShowDialog()
            ' QUITTER closes without calling valide, VALIDER commits and then closes, and
            ' APPLIQUER commits and redraws while the form stays open.
            Case "QUITTER"
                Me.Close()
            Case "VALIDER"
                valide()
                Me.Close()
            Case "APPLIQUER"
                valide()
                BL_GRAPH.redess()
        End Select
    End Sub

    Private Sub chk_PGOU_ini_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PGOU_ini.CheckStateChanged
        ' Every CheckStateChanged, SelectedIndexChanged and TextChanged handler below follows this
        ' pattern. It ignores events raised while the designer sets up controls, and otherwise
        ' hands the change to ValideAuto.
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_MskTX_P_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_MskTX_P.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_MskTX_S_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_MskTX_S.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PBOU_cotY_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PBOU_cotY.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkELEV_Pcot_TextTjHoriz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_Pcot_TextTjHoriz.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PBOU_cotX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PBOU_cotX.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotAr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotAr.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotAv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotAv.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotX_Maxi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotX_Maxi.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotX_Points_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotX_Points.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotY_Maxi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotY_Maxi.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbELEV_PGOU_CotY_Points_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotY_Points.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkELEV_SBOU_cotX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SBOU_cotX.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkELEV_SBOU_cotY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SBOU_cotY.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkELEV_SGOU_cotX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SGOU_cotX.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_AffSec_P_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_AffSec_P.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_AffSec_S_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_AffSec_S.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_mskPLA_p_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLA_P.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_mskPLA_s_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLA_S.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_NuDiag_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_NuDiag.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkELEV_SGOU_cotY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SGOU_cotY.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_WELD_P_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_WELD_P.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElev_WELD_S_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_WELD_S.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElevPBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevPBou_Axes.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElevPBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevPBou_Trous.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElevSBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevSBou_Axes.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub chkElevSBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevSBou_Trous.CheckStateChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    ''' <summary>
    ''' Some combos handle both TextChanged and SelectedIndexChanged, so typed text and a list pick
    ''' both trigger ValideAuto. Picking an item also changes the text, so ValideAuto can run twice
    ''' for one selection.
    ''' </summary>
    Private Sub cmbTXT_PWLD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXT_PWLD.TextChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbTXT_PWLD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXT_PWLD.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_bou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BOU.TextChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_bou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BOU.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_BORD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BORD.TextChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_BORD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BORD.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_COIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_COIN.TextChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub cmbtxtGOU_COIN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_COIN.SelectedIndexChanged
        If IsInitializing Then Exit Sub '26/05/2023
        Call ValideAuto()
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' Only a left click saves; a middle or right click on this picture falls into an empty
        ' Case. The button comes from DerButtonMouse, which the MouseDown handler stores before
        ' Click fires.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
            Case e_MouseButton.LEFT
                Call xcmd("SAVE")
        End Select
    End Sub
    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' Integer division by &H100000 turns the MouseButtons flag into a small number: Left
        ' (&H100000) gives 1, Right (&H200000) gives 2 and Middle (&H400000) gives 4. The Click
        ' handler compares that number with e_MouseButton.
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' One template picture gives three actions: middle edits, right changes and left opens the
        ' gusset template. Each uses e_JType.TubeGusset.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE : Call xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT : Call xcmd("TPL.CHG")
            Case e_MouseButton.LEFT : Call xcmd("TPL.OPEN")
        End Select
    End Sub
    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub BL10_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so iniSS ensures the last-used tabs
        ' are restored only once. FormClosed clears iniSS, so the next opening restores the tabs
        ' again.
        If Not iniSS Then
            Call SSTab_LastTab(Me, SSTab1, False, -1)
            Call SSTab_LastTab(Me, SSTab2, False, -1)
            iniSS = True
        End If
    End Sub
    Private Sub BL10_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The key char is turned into a numeric code so it can be matched against Keys.Return (13)
        ' and Keys.Escape (27), which equal the Enter and Escape character codes.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : Call xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape : Call xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL10_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The toolbar is built with one barOutilsInit call followed by barOutilsAjout calls in
        ' display order. Tooltip texts with #-n# markers are passed through unchanged.
        With ICO
            Call barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            Call barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            Call barOutilsAjout_AutoVerif(Me)

            Call barOutilsAjout(imgIMPR, .imgTRACER, True, "Appliquer+Imprimer\Dessin")
            Call barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            Call barOutilsAjout(imgMINI, .imgMINI, False, "")
            Call barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            Call barOutilsAjout(imgLOAD, .imgOUVRIR, False, "Ouvrir: #-603#=parcourir #-607#=dernier")
            Call barOutilsAjout(imgCOULEURS, .imgCOLORS, True, "")

            'Template
            Call barOutilsAjout(imgTPL, .imgTPL, False, "") 'Template pour Gousset
            Call barOutilsAjout(imgUNIT, .imgBTN_MLU, True, "") '14/02/08

            Call barOutilsAjout(imgAIDE, .imgAIDE, True, "#-677#: #-603#=#-679# #-607#=#-681#")
        End With

        ' The four text combos are filled before SetupFormRead and BL10_Affi, so their lists
        ' already exist when stored values are shown in them.
        Call Ini_lblOptEd(Me, False)
        Call ini_cmbGOU_BOU(cmbTXTGOU_BOU)
        Call ini_cmbGOU_COINS(cmbTXTGOU_COIN)
        Call ini_cmbGOU_BORDS(cmbTXTGOU_BORD)
        Call BL_Soudures.ini_cmbTXTWLD(cmbTXT_PWLD)
        Call SetupFormRead(Me, nprg)

        ' iniLoadForm is True only while BL10_Affi fills the controls, and it is back to False
        ' before chkAutoValide_Click runs.
        iniLoadForm = True '24/02/09
        Call BL10_Affi()
        iniLoadForm = False

        ' At this point iniLoadForm is False, so if auto-display is on, ValideAuto runs once at
        ' the end of loading.
        chkAutoValide_Click()
    End Sub
    Private Sub chkAutoValide_Click()
        Dim i As Integer
        ' Index 10 selects this form's entry in OptAffAtt. The routine does not toggle AutoAff; it
        ' applies and saves the value it finds.
        i = 10
        ' With AutoAff on, the form is validated at once, except while iniLoadForm is set. At the
        ' end of Load that flag is already False, so the call does happen there.
        If OptAffAtt(i).AutoAff And Not iniLoadForm Then
            Call ValideAuto()
        End If
        ' In auto mode, VALIDER, APPLIQUER and AUTOCALCUL_ON are hidden and only AUTOCALCUL_OFF is
        ' visible. In manual mode it is the other way round.
        imgVALIDER.Visible = Not OptAffAtt(i).AutoAff
        imgAPPLIQUER.Visible = Not OptAffAtt(i).AutoAff
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(i).AutoAff
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(i).AutoAff
        ' The current AutoAff value is written to the configuration under this program's nprg
        ' section, so the next opening of the form starts in the same mode.
        wcfgInt(nprg, "AutoAff", OptAffAtt(i).AutoAff)
    End Sub

    Private Sub BL10_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' On closing, the form layout and the selected tab of both tab controls are saved. iniSS
        ' is then cleared so that the next Activated restores the tabs.
        Call SetupFormSave(Me, nprg)
        Call SSTab_SaveDer(Me, SSTab1, False)
        Call SSTab_SaveDer(Me, SSTab2, False)
        iniSS = False
        Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.TubeGusset, "A10_OPT_AFF")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        Call xcmd("APPLIQUER")
    End Sub

    Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
        Call xcmd("AFFICHER_PEN")
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Call xcmd("IMPRIMER")
    End Sub

    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        ' A right click reloads the newest .BLG10 file without a dialog, a left click opens the
        ' file browser, and a middle click does nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
                Call xcmd("LOAD_DER")
            Case e_MouseButton.LEFT
                Call xcmd("LOAD")
        End Select
    End Sub
    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call xcmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        Call xcmd("QUITTER")
    End Sub

    Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
        ' OuvreOnglet is set before the modal ShowDialog call, so the value is already in place
        ' when RTF_Options loads.
        OuvreOnglet = 2
        RTF_Options.ShowDialog()
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub

    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        ' Clearing all four text combos raises their TextChanged handlers, so ValideAuto can run
        ' up to four times in a row.
        cmbTXTGOU_COIN.Text = ""
        cmbTXTGOU_BORD.Text = ""
        cmbTXTGOU_BOU.Text = ""
        cmbTXT_PWLD.Text = ""
    End Sub

    Private Sub lbl_ELEV_P__AFFICHER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_ELEV_P__AFFICHER.Click
        Dim sav As Boolean
        Dim vp As Short
        ' Each group-toggle label saves iniLoadForm, raises it while it rewrites the checkboxes,
        ' restores the saved value and then calls ValideAuto once. The CheckStateChanged handlers
        ' test IsInitializing, not this flag.
        sav = iniLoadForm
        iniLoadForm = True
        ' The arithmetic works when each CheckState is 0 or 1. The product is 1 only when both
        ' mask boxes are clear and AffSec and WELD are both checked, which is the fully shown
        ' state; vp then becomes 0 and the group switches to fully masked. Any other mix gives vp
        ' = 1: for example, MskTX=1 makes the product 0, so the mask boxes are cleared and AffSec
        ' and WELD are checked.
        vp = 1 - (1 - chkElev_MskTX_P.CheckState) * (1 - chkElev_mskPLA_P.CheckState) * chkElev_AffSec_P.CheckState * chkElev_WELD_P.CheckState
        chkElev_mskPLA_P.CheckState = 1 - vp
        chkElev_MskTX_P.CheckState = 1 - vp
        chkElev_AffSec_P.CheckState = vp
        chkElev_WELD_P.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lbl_ELEV_S__AFFICHER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_ELEV_S__AFFICHER.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        ' This is the same rule for the secondary side, with NuDiag added to the shown set. Only
        ' mskPLA_S=0, MskTX_S=0 and AffSec_S=WELD_S=NuDiag=1 gives vp = 0 and masks everything;
        ' any other state shows everything.
        vp = 1 - (1 - chkElev_mskPLA_S.CheckState) * chkElev_AffSec_S.CheckState * chkElev_WELD_S.CheckState * chkElev_NuDiag.CheckState * (1 - chkElev_MskTX_S.CheckState)
        chkElev_mskPLA_S.CheckState = 1 - vp
        chkElev_MskTX_S.CheckState = 1 - vp
        chkElev_AffSec_S.CheckState = vp
        chkElev_WELD_S.CheckState = vp
        chkElev_NuDiag.CheckState = vp

        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lbl_ELEV_Soudures_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_ELEV_Soudures.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        ' vp = 1 - P*S: when both boxes are checked (1*1) vp is 0 and both are cleared. Any other
        ' pair, such as 1 and 0, gives vp = 1 and both are checked, so the two boxes always end up
        ' equal.
        vp = 1 - chkElev_WELD_P.CheckState * chkElev_WELD_S.CheckState
        chkElev_WELD_P.CheckState = vp
        chkElev_WELD_S.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lblElev_AffSec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_AffSec.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        vp = 1 - chkElev_AffSec_P.CheckState * chkElev_AffSec_S.CheckState
        chkElev_AffSec_P.CheckState = vp
        chkElev_AffSec_S.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lblElev_MskPIECES_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_MskPIECES.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        vp = 1 - chkElev_mskPLA_P.CheckState * chkElev_mskPLA_S.CheckState
        chkElev_mskPLA_P.CheckState = vp
        chkElev_mskPLA_S.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lblElev_MskTX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_MskTX.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        vp = 1 - chkElev_MskTX_P.CheckState * chkElev_MskTX_S.CheckState
        chkElev_MskTX_P.CheckState = vp
        chkElev_MskTX_S.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub


    Private Sub lblElev_PBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PBOU.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        vp = 1 - chkElevPBou_Trous.CheckState * chkElevPBou_Axes.CheckState
        chkElevPBou_Trous.CheckState = vp
        chkElevPBou_Axes.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lblElev_SBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_SBOU.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        vp = 1 - chkElevSBou_Trous.CheckState * chkElevSBou_Axes.CheckState
        chkElevSBou_Trous.CheckState = vp
        chkElevSBou_Axes.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub

    Private Sub lblElev_SCota_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_SCota.Click
        Dim sav As Boolean
        Dim vp As Short
        sav = iniLoadForm
        iniLoadForm = True
        ' All four dimension boxes are cleared only when every one of them is checked, because the
        ' product is 1 and vp is 0. A single unchecked box makes vp 1, and then all four are
        ' checked.
        vp = 1 - chkELEV_SGOU_cotX.CheckState * chkELEV_SBOU_cotX.CheckState * chkELEV_SGOU_cotY.CheckState * chkELEV_SBOU_cotY.CheckState
        chkELEV_SGOU_cotX.CheckState = vp
        chkELEV_SBOU_cotX.CheckState = vp
        chkELEV_SGOU_cotY.CheckState = vp
        chkELEV_SBOU_cotY.CheckState = vp
        iniLoadForm = sav
        Call ValideAuto()
    End Sub
End Class
