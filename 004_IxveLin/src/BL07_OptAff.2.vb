' Runs a display-options dialog whose toolbar, keyboard and buttons all funnel into the string
' command dispatcher xcmd, which loads, saves, prints, edits templates, applies or closes. Each
' option checkbox and combo handler returns at once while IsInitializing is set and otherwise
' calls ValideAuto, so filling controls from code does not trigger it. Image buttons store the
' pressed mouse button in the shared DerButtonMouse on MouseDown, and their Click handlers read
' that value to pick a command. Load builds the toolbar, fills the controls, restores saved form
' settings and then applies the auto-validate mode; closing saves settings and the last selected
' tab.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL07_OptAff
	Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
#End Region
#Region "PROPRIETE & VARIABLE"

#End Region
#Region "FORM"

	''' <summary>
	''' Central dispatcher for named commands from the toolbar, keyboard and other handlers; a
	''' string that matches no Case still passes through his but then does nothing.
	''' </summary>
	Public Sub xcmd(ByRef c As String)
		Dim fAtt As String
		' Runs before the Select, so every command string reaches his whether or not it is
		' recognised below.
		his(c, False, False)
		Select Case c
			Case "MAXI"
				Me.chkTOUT(1)
			Case "MINI"
				Me.chkTOUT(0)
			Case "LOAD_DER"
				' Right-click load: takes the newest *.BLG07 file in dSTANDARD without a dialog;
				' an empty result (no file found) skips the load, and a loaded file is followed by
				' a redraw and a refresh of the controls, in that order.
				fAtt = FichierPlusRécent(dSTANDARD, "*.BLG07")
				' String comparison: any non-empty path is greater than "", so only an empty
				' result is rejected.
				If fAtt > "" Then
					OPTGRA_Load(fAtt, 999)
					redess()
					BL07_Affi()
				End If
			Case "LOAD"
				' Browse load: the open dialog returns an empty string when nothing is chosen,
				' which the test below treats as no action.
				fAtt = Main_ShowOpen("#-501#|*.BLG07", "BLG07", CStr(87), "", dSTANDARD, "", False, False)
				If fAtt > "" Then
					BL07_OPTGRA_Load(fAtt)
					redess()
					BL07_Affi()
				End If
			Case "SAVE"
				' The save dialog returns an empty string on cancel; valide runs only after a path
				' is chosen, then the file is written.
				fAtt = Main_ShowSave("", "#-501#|*.BLG07", "BLG07", CStr(88), dSTANDARD)
				If fAtt > "" Then
					valide()
					BL07_OPTGRA_save(fAtt)
				End If
			' The three template commands share e_JType.Enc_PouPou; TPL.CHG and TPL.OPEN also
			' receive this form.
			Case "TPL.EDIT"
				ATT_TPL_Edit(e_JType.Enc_PouPou)
			Case "TPL.CHG"
				ATT_TPL_Chg(Me, e_JType.Enc_PouPou)
			Case "TPL.OPEN"
				ATT_TPL_Open(Me, e_JType.Enc_PouPou)
			Case "IMPRIMER"
				' valide runs before MLgraph so printing follows the same commit step as VALIDER
				' and APPLIQUER.
				valide()
				MLgraph(GRAPH.e_Periph_graph.impr, "")
			Case "AFFICHER_PEN"
				Cfg_Couleurs.ShowDialog()
			' Closes without calling valide, unlike VALIDER just below.
			Case "QUITTER"
				Me.Close()
			Case "VALIDER"
				valide()
				Me.Close()
			' Same commit as VALIDER plus a redraw, but the dialog stays open for further changes.
			Case "APPLIQUER"
				valide()
				redess()
		End Select
	End Sub
	''' <summary>
	''' Handlers from here on share one pattern: skip while IsInitializing, otherwise call
	''' ValideAuto so the change is applied when auto mode wants it.
	''' </summary>
	Private Sub chg_Elev_NomProf_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Elev_NomProf.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_Elev_WldP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Elev_WldP.CheckStateChanged
		If IsInitializing Then Exit Sub

		' Only the Checked state enables the matching combo; Unchecked and Indeterminate both
		' disable it. IIf returns Object, which Option Strict Off lets convert to Boolean.
		Me.cmb_Elev_WldP.Enabled = IIf(chk_Elev_WldP.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	Private Sub chk_Elev_WldS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Elev_WldS.CheckStateChanged
		If IsInitializing Then Exit Sub

		Me.cmb_Elev_WldS.Enabled = IIf(chk_Elev_WldS.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	Private Sub chk_NoErrPouG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NoErrPouG.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_D_MzInf_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_D_MzInf.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_D_MzSup_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_D_MzSup.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_D_Nx_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_D_Nx.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_G_MzInf_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_G_MzInf.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_G_MzSup_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_G_MzSup.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_NotasBOU_G_Nx_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NotasBOU_G_Nx.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	''' <summary>
	''' Handles every element of the chk_PA_dimAILE control array; GetIndex gives the position of
	''' the sender within that array.
	''' </summary>
	Private Sub chk_PA_dimAILE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_dimAILE.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_dimAILE.GetIndex(eventSender)

		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_nuAILE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_nuAILE.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_nuAILE.GetIndex(eventSender)

		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_Pou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Pou.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Pou.GetIndex(eventSender)

		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_Used_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Used.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Used.GetIndex(eventSender)

		Me.ValideAuto()
	End Sub

	Private Sub chk_Pers_WldP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pers_WldP.CheckStateChanged
		If IsInitializing Then Exit Sub

		Me.cmb_Pers_WldP.Enabled = IIf(chk_Pers_WldP.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	Private Sub chk_Pers_WldS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pers_WldS.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.cmb_Pers_WldS.Enabled = IIf(chk_Pers_WldS.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	Private Sub chk_Pla_DebordInf_Cot_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pla_DebordInf_Cot.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_Pla_DebordSup_Cot_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Pla_DebordSup_Cot.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chk_Plat_WldP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Plat_WldP.CheckStateChanged
		If IsInitializing Then Exit Sub

		Me.cmb_Plat_WldP.Enabled = IIf(chk_Plat_WldP.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	Private Sub chk_Plat_WldS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Plat_WldS.CheckStateChanged
		If IsInitializing Then Exit Sub

		Me.cmb_Plat_WldS.Enabled = IIf(chk_Plat_WldS.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Me.ValideAuto()
	End Sub

	''' <summary>
	''' Enables or disables the three anchor-point groups together. b is True only when the box is
	''' Checked, and the loop touches indices 0 to 2 of every listed control array, so each array
	''' needs at least three elements.
	''' </summary>
	Private Sub chkAffPointAccroch_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAffPointAccroch.CheckStateChanged
		If IsInitializing Then Exit Sub

		Dim b As Boolean = IIf(chkAffPointAccroch.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		Dim i As Short
		For i = 0 To 2
			Me.frmPA(i).Enabled = b
			Me.lblPA_Plans(i).Enabled = b
			Me.chk_PA_PlanJ(i).Enabled = b
			Me.chk_PA_PlanD(i).Enabled = b
			Me.chk_PA_PlanG(i).Enabled = b
			Me.chk_PA_Used(i).Enabled = b
			Me.lblPA_Textes(i).Enabled = b
			Me.chk_PA_nu(i).Enabled = b
			Me.chk_PA_xg(i).Enabled = b
			Me.chk_PA_yg(i).Enabled = b
			Me.chk_PA_xl(i).Enabled = b
			Me.chk_PA_nuAILE(i).Enabled = b
			Me.chk_PA_dimAILE(i).Enabled = b
			Me.lblPA_Lignes(i).Enabled = b
			Me.chk_PA_Aile(i).Enabled = b
			Me.chk_PA_AxeAile(i).Enabled = b
			Me.chk_PA_Pou(i).Enabled = b
			Me.chk_PA_AxePou(i).Enabled = b
			Me.chk_PA_Pla(i).Enabled = b
			Me.chk_PA_Bou(i).Enabled = b
			Me.chk_PA_Epure(i).Enabled = b
		Next i
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskPLAd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLAd.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskPLAg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLAg.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskPOUd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPOUd.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskPOUg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPOUg.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	''' <summary>
	''' Same pattern for the remaining anchor-point arrays below: the sender's index is read and
	''' ValideAuto runs for any element.
	''' </summary>
	Private Sub chk_PA_Aile_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Aile.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Aile.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_AxeAile_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_AxeAile.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_AxeAile.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_AxePou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_AxePou.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_AxePou.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_Bou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Bou.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Bou.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_Epure_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Epure.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Epure.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_nu_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_nu.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_nu.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_Pla_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_Pla.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_Pla.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_PlanD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_PlanD.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_PlanD.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_PlanG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_PlanG.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_PlanG.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_PlanJ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_PlanJ.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_PlanJ.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_xg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_xg.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_xg.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_xl_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_xl.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_xl.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chk_PA_yg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PA_yg.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = chk_PA_yg.GetIndex(eventSender)
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskWLDd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskWLDd.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_mskWLDg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskWLDg.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_TraitCoupe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_TraitCoupe.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_Epure_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_Epure.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElev_PouAxe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_PouAxe.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElevBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevBou_Axes.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElevBou_Cotations_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevBou_Cotations.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkElevBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevBou_Trous.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkPers_Epure_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPers_Epure.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub chkPers_TraitCoupe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPers_TraitCoupe.CheckStateChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	''' <summary>
	''' Typing in a combo raises only TextChanged; picking from its list can also change the text,
	''' so ValideAuto may run twice for one pick.
	''' </summary>
	Private Sub cmb_Elev_WldP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_WldP.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Elev_WldP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_WldP.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Elev_WldS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_WldS.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Elev_WldS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_WldS.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub
    Private Sub cmb_Elev_Bou1TXT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_Bou1TXT.TextChanged
        If IsInitializing Then Exit Sub
        Me.ValideAuto()
    End Sub

    Private Sub cmb_Elev_Bou1TXT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_Bou1TXT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Me.ValideAuto()
    End Sub

    Private Sub cmb_Elev_Bou2TXT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_Bou2TXT.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Elev_Bou2TXT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Elev_Bou2TXT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Pers_WldP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldP.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Pers_WldP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldP.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Pers_WldS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldS.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Pers_WldS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Pers_WldS.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_Bou1TXT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_Bou1TXT.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_Bou1TXT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_Bou1TXT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_Bou2TXT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_Bou2TXT.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_Bou2TXT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_Bou2TXT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_WldP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_WldP.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_WldP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_WldP.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_WldS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_WldS.TextChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub cmb_Plat_WldS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Plat_WldS.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Me.ValideAuto()
	End Sub

	Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
		' MouseButtons values are &H100000 for Left, &H200000 for Right and &H400000 for Middle,
		' so the integer division gives 1, 2 or 4; for example a right press gives 2097152 \
		' 1048576 = 2. The Click handlers then compare this with CONSTANT.e_MouseButton.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		' DerButtonMouse holds whichever button was last pressed on any toolbar image; only a left
		' click saves, while middle and right do nothing here.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.MIDDLE
			Case CONSTANT.e_MouseButton.RIGHT
			Case CONSTANT.e_MouseButton.LEFT
				Me.xcmd("SAVE")
		End Select
	End Sub

	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	''' <summary>
	''' One image carries three commands chosen by the mouse button: middle edits the template,
	''' right changes it, left opens it.
	''' </summary>
	Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.MIDDLE
				Me.xcmd("TPL.EDIT")
			Case CONSTANT.e_MouseButton.RIGHT
				Me.xcmd("TPL.CHG")
			Case CONSTANT.e_MouseButton.LEFT
				Me.xcmd("TPL.OPEN")
		End Select
	End Sub

	Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	''' <summary>
	''' iniSS limits the restore of the last selected tab to the first activation; FormClosed clears
	''' it so the next opening restores again.
	''' </summary>
	Private Sub BL07_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Not iniSS Then
			SSTab_LastTab(Me, SSTab1, False, -1)
			iniSS = True
		End If
	End Sub
	''' <summary>
	''' Keys.Return and Keys.Escape have the values 13 and 27, the same as the character codes of
	''' Enter and Escape, so the key code can be compared directly with the character code.
	''' </summary>
	Private Sub BL07_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Enter validates and closes. Escape closes without validating.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return
				Me.xcmd("VALIDER")
			Case System.Windows.Forms.Keys.Escape
				Me.xcmd("QUITTER")
		End Select
		' The character is written back from KeyAscii, and the key counts as handled only when
		' that code is 0.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Sets up the toolbar, quit button first, then adds the other images in display order, with
	''' the auto-verify control inserted after Apply.
	''' </summary>
	Private Sub BL07_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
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
		' Controls are filled first, and saved form settings are read afterwards.
		Call BL07_Affi()

		SetupFormRead(Me, nprg)
		' Calling the anchor-point handler directly with the real checkbox as sender brings the
		' enabled state of the three groups in line with the loaded value. iniLoadForm is set
		' around the call and cleared before chkAutoValide_Click, so in auto mode that method
		' still calls ValideAuto once at load.
		iniLoadForm = True
		chkAffPointAccroch_CheckStateChanged(Me.chkAffPointAccroch, New System.EventArgs())
		iniLoadForm = False
		chkAutoValide_Click()
	End Sub
	''' <summary>
	''' Slot 7 of OptAffAtt holds this dialog's auto-apply flag. Nonzero hides Valider, Appliquer
	''' and the ON image and shows the OFF image; zero does the reverse.
	''' </summary>
	Private Sub chkAutoValide_Click()
		Dim i As Integer = 7
		' And works bitwise on numbers: with AutoAff = 1 and iniLoadForm False, 1 And Not False is
		' 1 And -1, which gives 1, and ValideAuto runs; with iniLoadForm True, Not gives 0 and the
		' call is skipped.
		If OptAffAtt(i).AutoAff And Not iniLoadForm Then Me.ValideAuto()
		imgVALIDER.Visible = (OptAffAtt(i).AutoAff = 0)
		imgAPPLIQUER.Visible = (OptAffAtt(i).AutoAff = 0)
		Me.imgAUTOCALCUL_ON.Visible = (OptAffAtt(i).AutoAff = 0)
		Me.imgAUTOCALCUL_OFF.Visible = (OptAffAtt(i).AutoAff <> 0)
		' Writes the flag back under "AutoAff" for nprg on each call, including the one made
		' during Load.
		wcfgInt(nprg, "AutoAff", OptAffAtt(i).AutoAff)
	End Sub
	''' <summary>
	''' Saves form settings and the current tab before disposing; iniSS is reset so the tab is
	''' restored again the next time the form opens.
	''' </summary>
	Private Sub BL07_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, nprg)
		SSTab_SaveDer(Me, SSTab1, False)
		iniSS = False
		Me.Dispose()
	End Sub
	''' <summary>
	''' Right click opens a help topic for the selected tab, for example tab 2 gives "A07_AFF_TAB2";
	''' left click opens the general "A07_AFF" topic; middle click does nothing.
	''' </summary>
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click

		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT
				CHMatt(e_JType.Enc_PouPou, "A07_AFF_TAB" & SSTab1.SelectedIndex)
			Case CONSTANT.e_MouseButton.MIDDLE
			Case CONSTANT.e_MouseButton.LEFT
				CHMatt(e_JType.Enc_PouPou, "A07_AFF")
		End Select
	End Sub
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		Me.xcmd("APPLIQUER")
	End Sub
	Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
		Me.xcmd("AFFICHER_PEN")
	End Sub
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		Me.xcmd("IMPRIMER")
	End Sub
	''' <summary>
	''' Right click reloads the newest file without a dialog, left click opens the browse dialog,
	''' and middle click does nothing.
	''' </summary>
	Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.MIDDLE
			Case CONSTANT.e_MouseButton.RIGHT
				Me.xcmd("LOAD_DER")
			Case CONSTANT.e_MouseButton.LEFT
				Me.xcmd("LOAD")
		End Select
	End Sub
	''' <summary>
	''' Records the button for imgLOAD_Click with the same division as the other MouseDown handlers;
	''' WinForms raises MouseDown before Click, so the value is set in time.
	''' </summary>
	Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	''' <summary>
	''' Passes 1 to chkTOUT through xcmd; the MINI command passes 0 instead.
	''' </summary>
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		Me.xcmd("MAXI")
	End Sub


#End Region
End Class
