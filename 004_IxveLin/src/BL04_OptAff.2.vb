' Runs the display-options dialog for angle-gusset drawings: toolbar icons, keys and label clicks
' are turned into command strings, and xcmd carries them out. The commands load, save, print or
' apply option sets, or open template, colour and unit dialogs. Each checkbox and combo change
' calls ValideAuto unless IsInitializing is set. The label handlers flip a whole group of
' checkboxes at once. The shared flags iniLoadForm and iniSS, and the last mouse button held in
' DerButtonMouse, link the load, activate, click and close handlers, so their order of calls
' matters.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports IxveLin.COMMUN
Imports IxveLin.GRAPH
Imports IxveLin.CONSTANT

Partial Friend Class BL04_OptAff
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

#Region "des chk/txt/cmb"

	''' <summary>
	''' Carries out one command string from the toolbar, keyboard or mouse handlers. Every command,
	''' known or not, is first passed to his; an unknown string does nothing else. Commands that
	''' keep or send the current settings (SAVE, IMPRIMER, VALIDER, APPLIQUER) call valide first, so
	''' the options hold what the controls show before they are used. QUITTER closes without calling
	''' valide.
	''' </summary>
	Sub xcmd(ByRef c As String)
        Dim FichierSelected As String
        Dim dir As String
        Dim filtre As String

		his(c, False, False)

		Select Case c

			Case "MAXI"
                chkTOUT(1)

			Case "MINI"
                chkTOUT(0)

			Case "LOAD_DER"
				' Takes the most recent *.BLG04 file in dSTANDARD with no dialog. An empty result
				' fails the "> """ test, so nothing is loaded or redrawn.
				FichierSelected = FichierPlusRécent(dSTANDARD, "*.BLG04")
				If FichierSelected > "" Then
					' The order is load, then redraw with redess, then BL04_Affi to refresh the
					' controls from the loaded options.
					OPTGRA_Load(FichierSelected, 999)
					redess()
					BL04_Affi()
				End If

			Case "LOAD"
				filtre = "#-501#|*.BLG04"
				' The browse path loads through BL04_OPTGRA_Load, while the most-recent path above
				' uses OPTGRA_Load with 999. The two loads are not interchangeable.
				FichierSelected = Main_ShowOpen(filtre, "BLG04", CStr(87), "", dSTANDARD, "", False, False)
				If FichierSelected > "" Then
                    BL04_OPTGRA_Load(FichierSelected)
					redess()
					BL04_Affi()
				End If


			Case "SAVE"
				dir = ""
				filtre = "#-501#|*.BLG04"
                ' An empty return, such as a cancelled dialog, skips both valide and the save, so
                ' the options are left as they were.
                FichierSelected = Main_ShowSave(dir, filtre, "BLG04", 88, dSTANDARD)
                If FichierSelected > "" Then
                    ' valide must run before the write, or the file would hold the options as they
                    ' were before the user's latest edits.
                    valide()
                    BL04_OPTGRA_save(FichierSelected)
                End If

            Case "TPL.EDIT"
                ' All three template commands are tied to the angle-gusset joint type. They differ
                ' only in the called routine and in whether the form is passed.
                ATT_TPL_Edit(e_JType.AngleGusset)

            Case "TPL.CHG"
                ATT_TPL_Chg(Me, e_JType.AngleGusset)

            Case "TPL.OPEN"
                ATT_TPL_Open(Me, e_JType.AngleGusset)

            Case "IMPRIMER"
                valide()
                ' Printing applies the current control values first, so the printed drawing
                ' matches the form.
                MLgraph(e_Periph_graph.impr, "")


            Case "AFFICHER_PEN"
                Cfg_Couleurs.Showdialog()

            Case "QUITTER"
                Close()

            Case "VALIDER"
                valide()
                Close()

            Case "APPLIQUER"
                ' Applies and redraws but keeps the dialog open, unlike VALIDER, which closes
                ' after applying.
                valide()
                redess()

        End Select

    End Sub

    ''' <summary>
    ''' This handler and every check or combo handler after it do the same thing: they call
    ''' ValideAuto, except while IsInitializing is set. Programmatic updates made during that phase
    ''' therefore trigger nothing.
    ''' </summary>
    Private Sub chk_ElevS_axeNE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_ElevS_axeNE.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chk_ElevS_axeTQ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_ElevS_axeTQ.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chk_GOU_LinBloc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_GOU_LinBloc.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chk_PGOU_ini_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PGOU_ini.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBOU_Dist_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBOU_Dist.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBAR_TxTrv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBAR_TxTrv.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBOU_lib_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBOU_lib.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkELEV_Pcot_TextTjHoriz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_Pcot_TextTjHoriz.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkELEV_SBOU_cotX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SBOU_cotX.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkELEV_SBOU_cotY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SBOU_cotY.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkELEV_SGOU_cotX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SGOU_cotX.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_AffSec_P_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_AffSec_P.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_AffSec_S_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_AffSec_S.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_mskPLA_p_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLA_P.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_mskPLA_s_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLA_S.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_NuDiag_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_NuDiag.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkELEV_SGOU_cotY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkELEV_SGOU_cotY.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElev_Soud_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_Soud.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElevPBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevPBou_Axes.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElevPBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevPBou_Trous.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElevSBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevSBou_Axes.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkElevSBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevSBou_Trous.CheckStateChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PBOU_cotX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PBOU_cotX.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PBOU_cotY_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PBOU_cotY.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotAr_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotAr.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotAv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotAv.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotX_Maxi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotX_Maxi.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotX_Points_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotX_Points.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotY_Maxi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotY_Maxi.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbELEV_PGOU_CotY_Points_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_PGOU_CotY_Points.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Both TextChanged and SelectedIndexChanged are handled, so typing free text and picking a
    ''' list item each trigger ValideAuto. A selection can raise both events, and so call it twice.
    ''' </summary>
    Private Sub cmbTXT_PWLD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXT_PWLD.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbTXT_PWLD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXT_PWLD.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_bou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BOU.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_bou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BOU.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_BORD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BORD.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_BORD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_BORD.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_COIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_COIN.TextChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbtxtGOU_COIN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTXTGOU_COIN.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

#End Region

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' DerButtonMouse is set in the MouseDown handler, which runs before Click. Only the left
        ' button saves; middle and right do nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
            Case e_MouseButton.LEFT : xcmd("SAVE")
        End Select
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000. Integer
        ' division by &H100000 therefore gives 1, 2 or 4 for the e_MouseButton cases, e.g. a right
        ' press gives &H200000 \ &H100000 = 2.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' Each of the three buttons picks a different template action: middle edits, right
        ' changes, left opens.
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE : xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT : xcmd("TPL.CHG")
            Case e_MouseButton.LEFT : xcmd("TPL.OPEN")
        End Select
    End Sub

    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus. iniSS makes the last-used tabs of both tab
    ''' controls restore only on the first activation. FormClosed clears the flag so the next
    ''' opening restores them again.
    ''' </summary>
    Private Sub BL04_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, -1)
            SSTab_LastTab(Me, SSTab2, False, -1)
            iniSS = True
        End If
    End Sub

    ''' <summary>
    ''' Enter validates and closes; Escape closes without applying. The character code is
    ''' compared with the Keys values.
    ''' </summary>
    Private Sub BL04_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (13) and Escape (27) have Keys values equal to their character codes, so the
        ' comparison works on the Short code.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Enter : xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Builds the toolbar, fills the text combos and reads the saved form setup. It then shows the
    ''' current options with iniLoadForm raised, and ends by applying the auto-validate state.
    ''' </summary>
    Private Sub BL04_OptAff_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim O As ICO = ICO

        ' Toolbar icons are added in display order after barOutilsInit. The Boolean argument
        ' differs between neighbouring icons, which groups the buttons on the bar.
        barOutilsInit(imgQUIT, O.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, O.imgVALIDER, True, "")
        barOutilsAjout(imgAPPLIQUER, O.imgAPPLIQUER, False, "")
        barOutilsAjout_AutoVerif(Me)
        barOutilsAjout(imgIMPR, O.imgTRACER, True, "Appliquer+Imprimer\Dessin")
        barOutilsAjout(imgMAXI, O.imgMAXI, True, "")
        barOutilsAjout(imgMINI, O.imgMINI, False, "")
        barOutilsAjout(imgSAVE, O.imgSAUVE, True, "")
        barOutilsAjout(imgLOAD, O.imgOUVRIR, False, "Ouvrir: #-603#=parcourir #-607#=dernier")
        barOutilsAjout(imgCOULEURS, O.imgCOLORS, True, "")
        barOutilsAjout(imgTPL, O.imgTPL, False, "")
        barOutilsAjout(imgUNIT, O.imgBTN_MLU, True, "")
        barOutilsAjout(imgAIDE, O.imgAIDE, True, "#-677#: #-603#=#-679# #-607#=#-681#")
        ' O only held the icon set while the toolbar was built.
        O = Nothing

        ' The combos must be filled before BL04_Affi so that the displayed values can match their
        ' lists.
        ini_cmbGOU_BOU(cmbTXTGOU_BOU)
        ini_cmbGOU_COINS(cmbTXTGOU_COIN)
        ini_cmbGOU_BORDS(cmbTXTGOU_BORD)

        ini_cmbTXTWLD(cmbTXT_PWLD)
        SetupFormRead(Me, nprg)
        ' iniLoadForm is set only around BL04_Affi, so code that reads the flag treats the control
        ' writes made there as loading rather than user edits.
        iniLoadForm = True
        BL04_Affi()
        iniLoadForm = False

        ' This runs after iniLoadForm is back to False, so with AutoAff on, the loaded options are
        ' applied once when the form opens.
        chkAutoValide_Click()
    End Sub

    ''' <summary>
    ''' Syncs the form with the AutoAff setting of OptAffAtt entry 4, and persists it under
    ''' "AutoAff" for program nprg. With AutoAff on, changes apply on their own, so the Validate,
    ''' Apply and AUTOCALCUL_ON icons are hidden and AUTOCALCUL_OFF is shown; with it off, the
    ''' reverse.
    ''' </summary>
    Private Sub chkAutoValide_Click()
        Dim Index As Integer = 4
        ' The iniLoadForm test stops an automatic apply while the form is still loading.
        If OptAffAtt(Index).AutoAff And Not iniLoadForm Then
            ValideAuto()
        End If
        imgVALIDER.Visible = Not OptAffAtt(Index).AutoAff
        imgAPPLIQUER.Visible = Not OptAffAtt(Index).AutoAff
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(Index).AutoAff
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(Index).AutoAff
        wcfgInt(nprg, "AutoAff", OptAffAtt(Index).AutoAff)
    End Sub

    ''' <summary>
    ''' Saves the window setup and the selected tab of each tab control for the next opening. It
    ''' then clears iniSS so the next Activated restores those tabs, and disposes the form.
    ''' </summary>
    Private Sub BL04_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        SSTab_SaveDer(Me, SSTab2, False)
        iniSS = False
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.AngleGusset, "A04_OPT_AFF")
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
		' The right button reloads the most recent file without a dialog, and the left button
		' opens the file browser. The middle button does nothing.
		Select Case DerButtonMouse
			Case e_MouseButton.MIDDLE
			Case e_MouseButton.RIGHT
                xcmd("LOAD_DER")
			Case e_MouseButton.LEFT
                xcmd("LOAD")
		End Select
	End Sub

    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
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
        ' OuvreOnglet is set before the modal dialog opens, so the dialog can read it when it
        ' starts; here it selects tab 2.
        OuvreOnglet = 2
        RTF_Options.Showdialog()
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

#Region "au cas où"

	''' <summary>
	''' Clears the four text combos at once. Each change raises TextChanged, and so calls ValideAuto
	''' unless IsInitializing is set.
	''' </summary>
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		cmbTXTGOU_COIN.Text = ""
		cmbTXTGOU_BORD.Text = ""
		cmbTXTGOU_BOU.Text = ""
		cmbTXT_PWLD.Text = ""
	End Sub

	''' <summary>
	''' Clicking the label flips a whole group of checkboxes together. With CheckState Unchecked = 0
	''' and Checked = 1, the product of the states is 1 only when all boxes are checked. So A = 1 -
	''' product is 0 when all are checked, clearing them all, and 1 when any is unchecked, checking
	''' them all. Example: states 1, 0, 1 give product 0, so A = 1 and all three become checked.
	''' </summary>
	Private Sub lbl_ELEV_BAR_texts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_ELEV_BAR_texts.Click
		Dim iniLoad As Boolean
		Dim A As Short

		' The previous iniLoadForm value is kept and restored rather than forced to False, so a
		' click during loading leaves the flag as it was.
		iniLoad = iniLoadForm
		iniLoadForm = True

		A = 1 - chkBAR_TxTrv.CheckState * chkBOU_lib.CheckState * chkBOU_Dist.CheckState
		chkBAR_TxTrv.CheckState = A
		chkBOU_lib.CheckState = A
		chkBOU_Dist.CheckState = A

		iniLoadForm = iniLoad
		' After the group is set, one ValideAuto call applies the new state.
		Call ValideAuto()
	End Sub

	Private Sub lbl_ElevS_Corn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_ElevS_Corn.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

		' Same group toggle for the two corner-axis boxes: if both are checked (1 * 1 = 1), A = 0
		' and both are cleared; otherwise both become checked.
		A = 1 - chk_ElevS_axeNE.CheckState * chk_ElevS_axeTQ.CheckState
		chk_ElevS_axeNE.CheckState = A
		chk_ElevS_axeTQ.CheckState = A

		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub


	Private Sub lblElev_AffSec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_AffSec.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

		' Toggles the primary and secondary section boxes together by the same product rule.
		A = 1 - chkElev_AffSec_P.CheckState * chkElev_AffSec_S.CheckState
		chkElev_AffSec_P.CheckState = A
		chkElev_AffSec_S.CheckState = A

		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub


	Private Sub lblElev_MskPIECES_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_MskPIECES.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

		' Toggles the two masking boxes together. One unchecked box makes the product 0, so both
		' end up checked.
		A = 1 - chkElev_mskPLA_P.CheckState * chkElev_mskPLA_S.CheckState
		chkElev_mskPLA_P.CheckState = A
		chkElev_mskPLA_S.CheckState = A

		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub

	Private Sub lblElev_PBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PBOU.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

		' Toggles the holes and axes boxes of the first bolt group together by the same product
		' rule.
		A = 1 - chkElevPBou_Trous.CheckState * chkElevPBou_Axes.CheckState
		chkElevPBou_Trous.CheckState = A
		chkElevPBou_Axes.CheckState = A

		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub

	Private Sub lblElev_SBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_SBOU.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

        ' Same rule for the holes and axes boxes of the second bolt group.
        A = 1 - chkElevSBou_Trous.CheckState * chkElevSBou_Axes.CheckState
		chkElevSBou_Trous.CheckState = A
		chkElevSBou_Axes.CheckState = A

		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub

	Private Sub lblElev_SCota_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_SCota.Click
		Dim iniLoad As Boolean
		Dim A As Short

		iniLoad = iniLoadForm
		iniLoadForm = True

        ' Four dimension boxes form one group, so only when all four are checked (1 * 1 * 1 * 1 =
        ' 1) does the click clear them. Any single unchecked box makes the click check all four.
        A = 1 - chkELEV_SGOU_cotX.CheckState * chkELEV_SBOU_cotX.CheckState * chkELEV_SGOU_cotY.CheckState * chkELEV_SBOU_cotY.CheckState
		chkELEV_SGOU_cotX.CheckState = A
		chkELEV_SBOU_cotX.CheckState = A
        chkELEV_SGOU_cotY.CheckState = A
        chkELEV_SBOU_cotY.CheckState = A


		iniLoadForm = iniLoad
		Call ValideAuto()
	End Sub
#End Region
End Class
