' Sets up and drives a dialog for a base-connection calculation: on load it builds the toolbar,
' fills combos, check boxes and text boxes from shared globals (don2.R_Art, pied, BL2_* flags,
' lonMINI), then shows or hides panels depending on test_BL2_encas. Toolbar clicks send command
' strings to xcmd. The recu* helpers copy control values back into qval(2, i) and set Vimpose(i)
' to -1 when the value is imposed or 0 when it is free. Change handlers re-evaluate field
' visibility or enablement and then call VerifAuto.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL02
	Inherits System.Windows.Forms.Form
#Region "declarations"
#End Region

#Region "controls"
#End Region

	'*************************************
	Private Sub BL02_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        'Icones de la barre d'outils
        
		barOutilsInit(imgQUIT, ICO.ImgQUITTER)
		barOutilsAjout(imgVAL, ICO.imgVALIDER)
		barOutilsAjout(imgAPPLIQUE, ICO.imgAPPLIQUER, False, "Calculer")
		barOutilsAjout_AutoVerif(Me)
		barOutilsAjout(imgSAVE, ICO.imgSAUVE)
		barOutilsAjout(imgNOTE, ICO.imgNOTE, , "#-603#=Note... #-607#=Note (défaut)")
		barOutilsAjout(imgTRACEUR, ICO.imgTRACER, False)
		barOutilsAjout(imgVISION, ICO.imgVISION, False)
		barOutilsAjout(imgEFF, ICO.imgEFFORTS, , "#-603#=#-477#, #-607#=Table/#-484#")
		barOutilsAjout(imgMAXI, ICO.imgMAXI)
		barOutilsAjout(imgMINI, ICO.imgMINI, False)
		barOutilsAjout(imgDISP, ICO.imgoption_aff, False)
		barOutilsAjout(imgAIDE, ICO.imgAIDE)
		'
		imgPETITPLUS(imgSEC_BECHE_PLUS)
		imgPETITMOINS(imgSEC_BECHE_Moins)
		imgSEC_BECHE.Image = ICO.imgPETIT_SEC.Image
		'
		imgPETITPLUS(imgSEC_POTEAU_Plus)
		imgPETITMOINS(imgSEC_POTEAU_Moins)
		imgSEC_POTEAU.Image = ICO.imgPETIT_SEC.Image
		'
		ini_icoPROP(Me, e_JType.Base_Isection, True)
		
		SetupFormRead(Me, nprg)
		
		' Set after SetupFormRead and kept True while the controls are filled from stored data,
		' then cleared just before chkAutoVerif_Click at the end of the load.
		iniLoadForm = True
		
        txtEpMaxPlaEncNoRaid.Text = BL2_EpMaxPlaEncNoRaid
        Call TIG_FormLoad(Me)

        'Callibration des zones de texte permettant la saisie des données

        iniCmbPlageNum(cmbNBTIG, 0, 4)
		
		'REMPLI LES COMBO BOX CONFIGURATION TYPE ET MATERIAU POUR LA BECHE
        CmbMat_InitTyp(cmbBECHE_MAT, Beche_numat)
        CmbMat_InitTyp(cmbAcierPlats, Pied_numat, , "=Poteau")
		
		'
		iniCHK(chkToujoursTiges, CInt(BL2_ToujoursTiges))
		iniCHK(chkToujoursBeche, CInt(BL2_ToujoursBeche))
		iniCHK(chkNoEffHoriz, CInt(BL2_NoEffHoriz))
		'
		With txtANGLE.Items
			.Add("60")
			.Add("90")
		End With
		'44444444444444
        txtD_RAID.Text = don2.R_Art.d_ext_raid
		txtANGLE.Text = don2.R_Art.ang
		Call METAL.IniLstEp(cmbEpRaidHoriz, don2.R_Art.ep_horiz)
		Call METAL.IniLstEp(cmbEpRaidObliq, don2.R_Art.ep_obliq)
		txtRaidArtLarg.Text = don2.R_Art.larg
		txtRaidARTHaut.Text = don2.R_Art.haut
		'
		'44444444444444
        Cmb_AddLstItem(cmbRaidART_Position, -504, -676, -675)
        cmbRaidART_Position.SelectedIndex = don2.R_Art.pos
        Cmb_AddLstItem(cmbENC_beche_position, -675, -504, -676)
        ' The stored position is offset by one to become a list index: -1 selects the first item,
        ' 0 the second and 1 the third.
        cmbENC_beche_position.SelectedIndex = (BL2_ENC_Beche_Pos + 1)
        iniCHK(chkHBECHE, Vimpose(35))
        txtPSI.Text = psiac
		'
		txtEbeton.Text = valPRSba(Ebeton * 10)
		txtCON.Text = valPRSba(sigbet * 10)
		txtROTMAX.Text = valROT(rotmax)
		'
		txtHMAS.Text = hmas
		txtLMAS.Text = lmas
        Dim i As Short
        With cmbTIG_TYP.Items
            .Clear()
            For i = 1 To 4
                .Add(imagex(287, i))
            Next
        End With
        With cmbPlatine_TrouMode.Items
            .Add("rapport")
            .Add("diamètre")
            .Add("jeu")
            .Add(msgout(-899))
        End With
        With cmbPLAQUETTE_DimMode.Items
            .Add("rapport")
            .Add("côté")
            .Add("pince")
        End With
        cmbPlatine_TrouMode.SelectedIndex = pied.Platine_DiaTrou_Mode
        ' Only Rapport shows the raw stored value. Diamètre and Jeu are formatted through valDIM.
        ' Any other mode, such as the fourth list item, leaves the text box as it was.
        Select Case pied.Platine_DiaTrou_Mode
            Case e_TrouMode.Rapport
                txtPlatine_TrouModeVal.Text = pied.Platine_DiaTrou_ModeVal
            Case e_TrouMode.Diamètre, e_TrouMode.Jeu
                txtPlatine_TrouModeVal.Text = valDIM(pied.Platine_DiaTrou_ModeVal, , False)
        End Select
        cmbPLAQUETTE_DimMode.SelectedIndex = pied.Plaquette_Dim_Mode
        Select Case pied.Plaquette_Dim_Mode
            Case e_TrouMode.Rapport
                txtPLAQUETTE_DimModeVal.Text = pied.Plaquette_Dim_ModeVal
            Case e_TrouMode.Diamètre, e_TrouMode.Jeu
                txtPLAQUETTE_DimModeVal.Text = valDIM(pied.Plaquette_Dim_ModeVal, , False)
        End Select
		'
		Call TestEnc()

		'Initialisation du section du poteau
		If pgam > "" Then
            Call profcar(pgam, pref, sec_tmp_poteau.nuprf, sec_tmp_poteau.car, sec_tmp_poteau.pro)
		Else
            sec_tmp_poteau.nuprf = 0
            sec_tmp_poteau.pro = poto
        End If

        Call aff_sec_POTEAU()
        'REMPLI LES COMBO BOX CONFIGURATION TYPE ET MATERIAU POUR LA POUTRE OU LA POTEAU
        CmbMat_InitTyp(cmbPOTEAU_mat, poto_numat)

        '
        For i = 1 To 4
            ' The four minimum-length boxes are indexed from 1 to 4, matching lonMINI.
            txtLONMINI(i).Text = VB6.Format(lonMINI(i))
        Next

        ' affiche runs while iniLoadForm is still True, so display refresh happens before the
        ' auto-verification call.
        Call affiche()

        iniLoadForm = False
		
		'Pas d'appel de verification automatique avant la fin
		'de l'initialisation
        Call chkAutoVerif_Click()
		
	End Sub
	'
	Public Sub TestEnc()
		'TEST LE TYPE D'ASSEMBLAGE
		enc = test_BL2_encas()
		' The result is stored in both enc and BL2_encas. When it is True, the frmRAID/frmFILE_ENC
		' panels and the three position controls are shown. When it is False, the
		' frmRAID_ART/frmFILE_ART panels are shown instead.
		BL2_encas = enc
		frmRAID.Visible = enc
		frmRAID_ART.Visible = Not enc
		frmFILE_ENC.Visible = enc
		frmFILE_ART.Visible = Not enc
		cmbENC_beche_position.Visible = enc
		lblENC_beche_position.Visible = enc
		lblENC_beche_position_Nota.Visible = enc
	End Sub
	
	'*************************************
    Private Sub BL02_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Form settings and the last active tab are saved before iniSS is reset and the form is
		' disposed.
		SetupFormSave(Me, nprg)
		SSTab_SaveDer(Me, SSTab1)
		iniSS = False

        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.Base_Isection, "APPUI")
    End Sub

    Private Sub imgAPPLIQUE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUE.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgEFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFF.Click
        ' DerButtonMouse is set by the MouseDown handlers below. A right click opens the load
        ' table and a left click runs the force command.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                xcmd("TAB_CHA")
            Case e_MouseButton.LEFT
                xcmd("EFFORTS")
        End Select
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("MINI")
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE())
    End Sub

    Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division gives 1 for
        ' left, 2 for right and 4 for middle.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        xcmd(cmd_icoPROPDISP())
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT())
    End Sub

    Private Sub imgSEC_BECHE_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_PLUS.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgTRACEUR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACEUR.Click
        xcmd("TRACER")
    End Sub

    Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
        xcmd("VAL")
    End Sub

    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        xcmd("VISION")
    End Sub
	
	Private Sub OptPOS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptPOS.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Dim Index As Short = OptPOS.GetIndex(eventSender)
            Dim X As Boolean
            X = OptPOS(0).Checked
            ' The rod-count controls are enabled only while the first option button is checked.
            ' on_NbTig then re-evaluates the dependent fields before verification.
            cmbNBTIG.Enabled = X
            chkNBTIG.Enabled = X
            on_NbTig()
            VerifAuto()
        End If

    End Sub

    Private Sub recuCmb(ByRef cmb As ComboBox, ByRef i As Short)
        qval(2, i) = DBLval(VB6.GetItemString(cmb, cmb.SelectedIndex))
    End Sub

    Private Sub recuQcmb(ByRef cmb As ComboBox, ByRef chk As CheckBox, ByRef i As Short)
        ' When the value is free, qval is left untouched, so it keeps its previous content.
        If cmb.SelectedIndex = -1 Or chk.CheckState = CheckState.Unchecked Then
            Vimpose(i) = 0
        Else
            qval(2, i) = DBLval(VB6.GetItemString(cmb, cmb.SelectedIndex))
            Vimpose(i) = -1
        End If
    End Sub

    Private Sub recuQval(ByRef txt As TextBox, ByRef chk As CheckBox, ByRef i As Short)
        Dim val As Single
        val = DBLval(txt.Text)
        ' A zero entry counts the same as an unchecked box: "0" with the box checked still sets
        ' Vimpose(i) to 0.
        If val = 0 Or chk.CheckState = CheckState.Unchecked Then
            Vimpose(i) = 0
        Else
            qval(2, i) = val
            Vimpose(i) = -1
        End If
    End Sub

    Private Sub recuQcmbvalmm(ByRef cmb As ComboBox, ByRef chk As CheckBox, ByRef i As Short)
        Dim val As Single
        val = DBLval(cmb.Text)
        If val = 0 Or chk.CheckState = CheckState.Unchecked Then
            Vimpose(i) = 0
        Else
            ' The entry is divided by 10 before storage, so 25 typed in the box is stored as 2.5.
            qval(2, i) = val / 10
            Vimpose(i) = -1
        End If
    End Sub

    Private Sub recuQvalmm(ByRef txt As TextBox, ByRef chk As CheckBox, ByRef i As Short)
        Dim val As Single
        val = DBLval(txt.Text)
        If val = 0 Or chk.CheckState = CheckState.Unchecked Then
            Vimpose(i) = 0
        Else
            qval(2, i) = val / 10
            Vimpose(i) = -1
        End If
    End Sub

    Private Sub txtANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtANGLE.TextChanged
        Dim a As Single
        If IsInitializing Then Exit Sub
        ' A True comparison gives -1, and negating it gives 1. So "90" yields a = 1, which shows
        ' the height field and hides the horizontal thickness. "60" yields 0 and reverses both.
        a = -(DBLval(txtANGLE.Text) = 90)
        lblRaidARTHaut.Visible = a
        txtRaidARTHaut.Visible = a
        lblEpRaidHoriz.Visible = Not CBool(a)
        cmbEpRaidHoriz.Visible = Not CBool(a)
        VerifAuto()
    End Sub

    Sub on_NbTig()
        Dim b As Short
        ' The same sign trick makes b equal to 1 only when the rod count is 4 and the first option
        ' is checked. Otherwise it is 0 and both controls are disabled.
        b = -(valtxt(cmbNBTIG.Text) = 4 And OptPOS(0).Checked)
        chkCOTM.Enabled = b
        txtCOTM.Enabled = b
    End Sub
End Class
