' Event handlers for a properties dialog. Toolbar images send fixed command strings to xcmd. Text
' boxes, check boxes and combos call ValideAuto when edited, unless IsInitializing is set. The
' perspective combo and the two rotation text boxes are kept in step through a shared table of
' preset angle pairs. The flag iniLoadForm is raised while code changes controls, and closing the
' form saves its layout and tab state before disposing it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class PROP_TYJ
	Inherits System.Windows.Forms.Form
	
	'+++ VERSION D  +++ Pas utilisé le 29/07/04 11:55
	'+++ VERSION D+  +++
	'+++ VERSION E  +++ Nettoyé des Btn Mouse  le 15/08/07
	'+++ VERSION E+  +++ (11)
	'+++ VERSION F  +++
	
	
	'+++ VERSION E +++
	'+++ VERSION E+ +++
	'(11)
	
	Public Sub OptAff_Affi_Pers_ini(ByRef rv As Single, ByRef rh As Single)
		' The angles are written into the text boxes before the combo is rebuilt. The combo index
		' is picked from the same angle pairs that cmbTypePersp_SelectedIndexChanged writes, so
		' the two methods must be changed together. For example, rv=180 and rh=0 selects index 3.
		txtPersRotV.Text = CStr(rv)
		txtPersRotH.Text = CStr(rh)
		Dim ActionCmb As Short
		' The comparisons are exact Single equality, so a near value such as rv=224.9 does not
		' match a preset and falls through to index 6.
		If rv = 225 And rh = -30 Then
			ActionCmb = 0
		ElseIf rv = - 180 And rh = -90 Then'---Dessus
			ActionCmb = 1
		ElseIf rv = 0 And rh = 0 Then'---Droite
			ActionCmb = 2
		ElseIf rv = 180 And rh = 0 Then'---Gauche
			ActionCmb = 3
		ElseIf rv = - 90 And rh = 0 Then'---Devant
			ActionCmb = 4
		ElseIf rv = 90 And rh = 0 Then'---Derrière
			ActionCmb = 5
		Else
			ActionCmb = 6
		End If
		With cmbTypePersp
			' The item order must match the Select Case indices in
			' cmbTypePersp_SelectedIndexChanged, with index 6 last as the free-angle entry.
			.Items.Clear()
			.Items.Add("Perspective par défaut")
			.Items.Add("Vue de dessus")
			.Items.Add("Vue de droite")
			.Items.Add("Vue de gauche")
			.Items.Add("Elevation devant")
			.Items.Add("Elevation derrière")
			.Items.Add("Perspective quelconque")
			' Setting SelectedIndex raises cmbTypePersp_SelectedIndexChanged. That handler enables
			' the rotation boxes only for index 6, and it rewrites them only when neither
			' IsInitializing nor iniLoadForm is set.
			.SelectedIndex = ActionCmb
		End With
	End Sub
	
	'+++ VERSION E +++
	Private Sub PROP_TYJ_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' The form setup is saved first, then the last-used tab of SSTab2 and SSTab1. After that,
		' iniSS is cleared and OuvreOnglet is set to -1 before the form is disposed.
		Call COMMUN.SetupFormSave(Me, "")
		Call SSTab_SaveDer(Me, SSTab2, False)
		Call SSTab_SaveDer(Me, SSTab1, False)
		iniSS = False
		OuvreOnglet = -1
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		'+++ VERSION D
		Call CHM(Langue_Interface.Value & "_" & rac3 & "/PROP_TYJ", "")
		
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		' Each image button only forwards a fixed command keyword to xcmd. The work for each
		' command happens there, not in this form.
		Call xcmd("APPLIQUER")
	End Sub
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		Call xcmd("SELECTION_MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		Call xcmd("SELECTION_MINI")
	End Sub
	
	Private Sub imgOptAff2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAff2.Click
		Call xcmd("AFF_OPT2")
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		Call xcmd("QUITTER")
	End Sub
	
	Private Sub imgRECADRE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgRECADRE.Click
		Call xcmd("AFFICHER_ZOOM")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		Call xcmd("VALIDER")
	End Sub
	
	'+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
	'                    Onglet Affichage
	'+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
	Private Sub lbl_AFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_AFF.Click
		' The caller's iniLoadForm value is saved and iniLoadForm is forced to True while three
		' check boxes are changed by code. The saved value is restored before ValideAuto is called
		' once for the whole group.
		Dim iniLoadFormEtat As Boolean = iniLoadForm
		iniLoadForm = True
		Dim c As Short
		' CheckState values are 0, 1 and 2, so the product is 1 only when all three boxes are
		' Checked. If all are checked, c becomes 0 and all are cleared. If any box is unchecked,
		' the product is 0, c becomes 1 and all are checked. States 1, 2, 1 give a product of 2
		' and c = -1, which the next test turns into 0.
		c = 1 - chg_AFF_AutoSave.CheckState * chg_AFF_AutoLoad.CheckState * chg_AFF_AutoVal.CheckState
		If Not c = 1 Then
			c = 0
		End If
		chg_AFF_AutoSave.CheckState = c
		chg_AFF_AutoLoad.CheckState = c
		chg_AFF_AutoVal.CheckState = c
		iniLoadForm = iniLoadFormEtat
		Call ValideAuto()
	End Sub
	
	Private Sub lblAutoValide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAutoValide.Click
		Dim iniLoadFormEtat As Boolean = iniLoadForm
		iniLoadForm = True
		Dim c As Short
		' This uses the same toggle rule for a single box. Checked (1) gives 0, Unchecked (0)
		' gives 1, and Indeterminate (2) gives -1, which is then forced to 0.
		c = 1 - chg_PRO_AutoVal.CheckState
		If Not c = 1 Then
			c = 0
		End If
		chg_PRO_AutoVal.CheckState = c
		iniLoadForm = iniLoadFormEtat
		Call ValideAuto()
	End Sub
	
	'+++ VERSION E +++
	Private Sub txt_BarP_amorce_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_BarP_amorce.TextChanged
		' The IsInitializing guard stops ValideAuto from running while control values are first
		' set up. The other change handlers below follow the same pattern.
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_BarS_amorce_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_BarS_amorce.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_COTA_size_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_COTA_size.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_DXF_Csize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DXF_Csize.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_DXF_Scale_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_DXF_Scale.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	
	Private Sub txt_Pers_Csize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Pers_Csize.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	
	Private Sub txt_VueEclatée_distP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_VueEclatée_distP.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_VueEclatée_distS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_VueEclatée_distS.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txtDisPla_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDisPla.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txt_LngCotaCourt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_LngCotaCourt.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	'-----Modif 28-3-2008
	Private Sub txtMargeD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMargeD.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txtMargeG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMargeG.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txtMargeI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMargeI.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	''' <summary>
	''' Despite its name, this handler is wired to txtMargeS.
	''' </summary>
	Private Sub txtMarges_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMargeS.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub cmbTypePersp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTypePersp.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' Only the free-angle entry (index 6) lets the user type rotation angles. Each preset
		' locks both boxes.
		Dim b As Boolean = cmbTypePersp.SelectedIndex = 6
		Me.txtPersRotV.Enabled = b
		txtPersRotH.Enabled = b
		' Enabling is done before this exit, so the boxes get the right state even while the form
		' is loading. During load, their text is left untouched.
		If iniLoadForm Then Exit Sub
		Dim rh, rv As Single
		Select Case cmbTypePersp.SelectedIndex
			Case 0 '+++   Perspective par défaut
				rv = 225
				rh = -30
			Case 1 '   ' Vue de dessus  (-180,-90)
				rv = - 180
				rh = -90
			Case 2 '   ' Vue de droite  (0,0)
				rv = 0
				rh = 0
			Case 3 '   ' Vue de gauche  (180,0)
				rv = 180
				rh = 0
			Case 4 '   ' Elevation devant (-90,0)
				rv = - 90
				rh = 0
			Case 5 '   ' Elevation derrière   (90,0)
				rv = 90
				rh = 0
			Case 6 '   ' Perspective quelconque
				' For the free-angle entry the typed angles are kept. ValideAuto then runs from
				' the text boxes' own TextChanged handlers as the user edits them.
				Exit Sub
		End Select
		' Writing these boxes raises their TextChanged handlers whenever the text actually
		' differs. Each of those handlers calls ValideAuto, so one preset choice can trigger it up
		' to three times.
		txtPersRotV.Text = CStr(rv)
		txtPersRotH.Text = CStr(rh)
		Call ValideAuto()
	End Sub
	
	Private Sub txtPersRotH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPersRotH.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	Private Sub txtPersRotV_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPersRotV.TextChanged
		If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub
	
	'+++ Test
	Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' MouseDown is raised before Click, so DerButtonMouse already holds the button used for
        ' this click. Any value that matches none of the three cases does nothing.
        Debug.Print("TPL_MouseUp" & DerButtonMouse.ToString)
		Select Case DerButtonMouse
			Case e_MouseButton.MIDDLE
				Call xcmd("TPL.EDIT")
			Case e_MouseButton.RIGHT
				Call xcmd("TPL.CHG")
			Case e_MouseButton.LEFT
				Call xcmd("TPL.OPEN")
		End Select
	End Sub
	
	Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
		' MouseButtons values are Left &H100000, Right &H200000 and Middle &H400000. Integer
		' division by &H100000 turns them into 1, 2 and 4, which imgTPL_Click compares with
		' e_MouseButton members. XButton1 gives 8.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
		Call xcmd("AFFICHER_PEN")
	End Sub

    ''' <summary>
    ''' This handler is on Click rather than CheckedChanged, so it reacts to user clicks on the box.
    ''' </summary>
    Private Sub chg_AffSoud_Click(sender As System.Object, e As System.EventArgs) Handles chg_AffSoud.Click
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub

    Private Sub chg_NbErr_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chg_NbErr.CheckedChanged
        If IsInitializing Then Exit Sub
		Call ValideAuto()
	End Sub

    ''' <summary>
    ''' The value is taken from a numeric control through ValueChanged, not TextChanged.
    ''' </summary>
    Private Sub txtNbErr_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtNbErr.ValueChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub

    Private Sub cmb_DrawTitle_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_DrawTitle.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub

    ''' <summary>
    ''' This combo is handled for both selection and text changes. Picking an item can therefore
    ''' call ValideAuto twice, while typing a title calls it on each keystroke.
    ''' </summary>
    Private Sub cmb_DrawTitle_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmb_DrawTitle.TextChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub

    Private Sub imgTABPEN_Click(sender As System.Object, e As System.EventArgs) Handles imgTABPEN.Click
        Call xcmd("TAB_PEN")
    End Sub

    Private Sub imgTABFNT_Click(sender As System.Object, e As System.EventArgs) Handles imgTABFNT.Click
        Call xcmd("TAB_FNT")
    End Sub


    Private Sub imgFNTnota_Click(sender As System.Object, e As System.EventArgs) Handles imgFNTNOTA.Click
        Call xcmd("FNTNOTA")
    End Sub

    Private Sub imgFNTCOT_Click(sender As System.Object, e As System.EventArgs) Handles imgFNTCOT.Click
        Call xcmd("FNTCOT")
    End Sub

    Private Sub imgPENAXE_Click(sender As System.Object, e As System.EventArgs) Handles imgPENAXE.Click
        Call xcmd("PENAXE")
    End Sub

    Private Sub imgPENCOT_Click(sender As System.Object, e As System.EventArgs) Handles imgPENCOT.Click
        Call xcmd("PENCOT")
    End Sub

    Private Sub imgFNTWLD_Click(sender As System.Object, e As System.EventArgs) Handles imgFNTWLD.Click
        Call xcmd("FNTWLD")
    End Sub

    Private Sub imgPENWLD_Click(sender As System.Object, e As System.EventArgs) Handles imgPENWLD.Click
        Call xcmd("PENWLD")
    End Sub

    '    -----------------------------
    '   gestion des HTML2 utilisé dans notas
    '    -----------------------------

    Private Sub chg_Notas_LinesDist_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chg_Notas_LinesDist.CheckedChanged
        If IsInitializing Then Exit Sub
        ' ValideAuto runs before the spacing box's enabled state is updated. During initialization
        ' the early exit leaves that state as designed.
        Call ValideAuto()
        ' Only Checked (1) enables the line-spacing box. Indeterminate disables it the same way
        ' Unchecked does.
        Dim b As Boolean = chg_Notas_LinesDist.CheckState = 1
        txt_Notas_Interligne.Enabled = b
    End Sub

    Private Sub txt_Notas_Interligne_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Notas_Interligne.TextChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
End Class
