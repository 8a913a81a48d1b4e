''' <summary>
''' Edits the SML export options kept in cmn_ml_jv and saves them when the user validates. Load
''' copies each cmn_ml_jv value into its control, and the change and leave handlers pass each edited
''' control to the COMMUN his* routines. Activated replays queued input through saisieDon, sending
''' each entry to a control activator or to xcmd. xcmd is the single command path: VALIDER checks
''' the variant and length, writes every control back to cmn_ml_jv, saves them to the "MEL_SML"
''' config and sets ML_retour to -1, while QUITTER sets ML_retour to 0 and closes.
''' </summary>
Friend Class OPT_EXPORT_SML
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True by xcmd when QUITTER or a successful VALIDER closes the form, and False for an
    ''' unknown command; a VALIDER rejected by validation leaves it unchanged.
    ''' </summary>
    Private ExitSub As Boolean
	''' <summary>
	''' Shown in the caption when above zero and reset to 0 on close, so a later opening does not
	''' show an old count.
	''' </summary>
	Public NbSelec As Short
    ''' <summary>
    ''' Counts of *.f3 and *.ESI files found in disc at load; they decide whether the delete
    ''' checkboxes and their shared label are visible.
    ''' </summary>
    Dim nbFilesF3 As Integer
    Dim nbFilesESI As Integer
    Private IsInitializing As Boolean

    Private Sub chkEffDal_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEffDal.CheckStateChanged
        ' Each handler in this top group returns early while IsInitializing is set, so only user
        ' changes reach COMMUN.hisCHK.
        If IsInitializing Then Exit Sub
        COMMUN.hisCHK(chkEffDal)
    End Sub
    Private Sub chkIcoExportRes_ArcheSML_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIcoExportRes_ArcheSML.CheckStateChanged
        If IsInitializing Then Exit Sub
        COMMUN.hisCHK(chkIcoExportRes_ArcheSML)
    End Sub
    Private Sub chkNonPoteletPignon_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNonPoteletPignon.CheckStateChanged
        If IsInitializing Then Exit Sub
        COMMUN.hisCHK(chkNonPoteletPignon)
    End Sub
    Private Sub chkOpt_AvExport_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOpt_AvExport.CheckStateChanged
        If IsInitializing Then Exit Sub
        COMMUN.hisCHK(chkOpt_AvExport)
    End Sub
    Private Sub cmbMode_DimFut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMode_DimFut.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The value box is only useful for modes 1 (add) and 2 (multiply); mode 0 has no value,
        ' and VALIDER forces DimFutPot to 0 for it.
        Me.txtDimFutPot.Visible = (Me.cmbMode_DimFut.SelectedIndex > 0)
    End Sub
    Private Sub OPT_EXPORT_SML_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Paired with SetupFormSave in FormClosed.
        Call SetupFormRead(Me)
        ' Raised while the controls are filled and lowered at the end of Load.
        COMMUN.iniLoadForm = True
        ' For example, NbSelec = 3 makes the caption end in " (selection=3)".
        If NbSelec > 0 Then Me.Text = Me.Text & " (selection=" & NbSelec & ")"
        '-Trt Barres Outils
        Call barOutilsInit(ImgQuitter, ICO.ImgQUITTER)
        Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER)
        Call barOutilsAjout(imgAIDE, ICO.imgAIDE)
        '-Ctrl1     txtFUT_h
        txtFUT_h.Text = RTF_module.valDIMba(cmn_ml_jv.hFUT)
        '-Ctrl2     txtSML_L
        txtSML_L.Text = RTF_module.valDIMba(cmn_ml_jv.SML_Length)
        '-Ctrl3     txtSML_B
        txtSML_B.Text = RTF_module.valDIMba(cmn_ml_jv.SML_Width, True)
        '-Ctrl4     txtSML_H
        txtSML_H.Text = RTF_module.valDIMba(cmn_ml_jv.SML_Height, True)
        '-Ctrl5     upDown_ETAGE
        With upDown_ETAGE
            ' Both Text and Value are set from SML_etage so the spinner shows the stored floor.
            .Text = CStr(cmn_ml_jv.SML_etage)
            .Value = CDec(cmn_ml_jv.SML_etage)
        End With
        txt_VARIANTE.Text = cmn_ml_jv.SML_variante
        '-Ctrl6     cmbMode_DimFut
        '-Ctrl7     txtDimFutPot
        With Me.cmbMode_DimFut
            .Items.Add("jamais de fut")
            .Items.Add("Ajouter à dim max poteaux (m)")
            .Items.Add("Multiplier dim max poteaux par")
            Select Case cmn_ml_jv.DimFutPot
                Case Is > 0
                    .SelectedIndex = 1
                Case 0
                    .SelectedIndex = 0
                Case Is < 0
                    .SelectedIndex = 2
            End Select
        End With
        txtDimFutPot.Text = Math.Abs(cmn_ml_jv.DimFutPot)
        ' The flag is stored as a number, and any nonzero value counts as checked.
        Call COMMUN.iniCHK(chkIcoExportRes_ArcheSML, (cmn_ml_jv.IcoExportRes_ArcheSML <> 0))
        Call COMMUN.iniCHK(chkOpt_AvExport, (cmn_ml_jv.Opt_AvExport <> 0))
        '-Ctrl8     txtSOL_sigmaELU
        txtSOL_sigmaELU.Text = cmn_ml_jv.SOL_SigmaAdmELU
        '-Ctrl9     chkEffDal
        Call COMMUN.iniCHK(chkEffDal, cmn_ml_jv.PTQSML_EffDallage)
        '-Ctrl10    chkNonPoteletPignon
        Call COMMUN.iniCHK(chkNonPoteletPignon, cmn_ml_jv.PTQSML_NoPoteletPignon)
        '-Batiment preview deletion
        nbFilesF3 = FileCount(disc & "*.f3")
        With chk_DelPrevF3
            .Text = "supprimer les semelles précédentes (" & nbFilesF3 & COMMUN.wn_Fic(nbFilesF3) & " F3)"
            .Visible = nbFilesF3 > 0
        End With
        iniCHK(chk_DelPrevF3, cmn_ml_jv.BATSML_DelPrevF3)
        nbFilesESI = FileCount(disc & "*.ESI")
        With chk_DelPrevESI
            .Text = "supprimer les exports précédents (" & nbFilesESI & COMMUN.wn_Fic(nbFilesESI) & " ESI)"
            .Visible = nbFilesESI > 0
        End With
        iniCHK(chk_DelPrevESI, cmn_ml_jv.BATSML_DelPrevESI)
        ' The label is shown when either file type exists; clicking it toggles the whole group.
        lbl_DelPrev.Visible = (nbFilesESI > 0 Or nbFilesF3 > 0)
        'frame BAEL
        lbl_ConcreteCode.Text = COMMUN.GARBEROConcreteCode_Name
        cmb_StyleFR.Items.Clear()
        ' A blank entry with item data 0 goes first so that no style can be chosen. The list is
        ' then filled with the *.f3 files of the default study folder, with the saved style passed
        ' along.
        CMB_AddItemData(cmb_StyleFR, "", 0)
        COMMUN.Cmb_Ini_FileNames(cmb_StyleFR, COMMUN.GARBERO_DefaultStudy & "\*.f3", cmn_ml_jv.SML_StyleFR)
        'frame Euro-Code
        ' init fichiers *.f3e
        cmb_StyleEC.Items.Clear()
        CMB_AddItemData(cmb_StyleEC, "", 0)
        COMMUN.Cmb_Ini_FileNames(cmb_StyleEC, COMMUN.GARBERO_DefaultStudy & "\*.f3e", cmn_ml_jv.SML_StyleEC)
        lbl_StyleFolder.Text = COMMUN.GARBERO_DefaultStudy
        lbl_GARBERO_ExeFolder.Text = GARBERO_ExeFolder
        ' test caracteristques Batiment
        iniCHK(chk_Warning_RDM, cmn_ml_jv.SML_Warning_RDM)
        iniCHK(chk_Warning_ELU, cmn_ml_jv.SML_Warning_ELU)
        iniCHK(chk_Warning_WINDNAME, cmn_ml_jv.SML_Warning_WindsNames_NoMatch)

        COMMUN.iniLoadForm = False

    End Sub
    Private Sub OPT_EXPORT_SML_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        COMMUN.xaX = 5
        ' inisaisie prepares the queued input. While NbNivmac > 0, saisieDon fills xi and xac, and
        ' when xi > 0, xac(1) names the kind of control to drive.
        Call inisaisie()
        While NbNivmac > 0
            Call saisieDon()
            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK" : chk_activate(Me)
                    Case "CMB" : Call cmb_activate(Me)
                    ' After a CMD, xcmd may have closed the form, so ExitSub ends the loop at once
                    ' instead of driving a closed form.
                    Case "CMD" : Call xcmd(xac(2)) : If ExitSub Then Exit Sub
                    Case "TXT" : Call txt_activate(Me)
                End Select
            End If
        End While
    End Sub
    Private Sub OPT_EXPORT_SML_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape takes the same path as the Quit toolbar button.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Call xcmd("QUITTER")
        eventArgs.KeyChar = Chr(KeyAscii)
        ' The key is only swallowed when its code is 0; every other key passes through unchanged.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub OPT_EXPORT_SML_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the form setup, clears NbSelec and then disposes the form.
        Call SetupFormSave(Me)
        NbSelec = 0
        Me.Dispose()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call xcmd("AIDE")
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        Call xcmd("QUITTER")
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub
    ''' <summary>
    ''' The one command path shared by the toolbar images, Escape and the replay loop; every command
    ''' is passed to his before it is handled.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim ks As String, xv As Single
        Dim cfgF As String

        his("CMD " & c, False)
        Select Case c
            Case "AIDE" : Call CHM("OPT_EXPORT_SML", "FRA_MEL_CMN")
            ' ML_retour tells the caller the outcome: 0 for cancel, -1 for validate.
            Case "QUITTER" : ML_retour = 0 : Me.Close() : ExitSub = True
            Case "VALIDER"
                '   verification du champF (non vide, non contenant des espaces)
                ks = txt_VARIANTE.Text
                ' InStr returns the position of the first space, and any nonzero position counts
                ' as true. Both "" and "v 2" are rejected.
                If ks = "" Or InStr(ks, " ") Then
                    MsgBox("La variante ne peut pas être vide ni contenir des espaces")
                    Call txt_VARIANTE.Focus()
                    Exit Sub
                End If

                '   verification longueur Semelle
                xv = RTF_module.Get_DIMba(txtSML_L)
                If xv <= 0 Then
                    MsgBox("La longueur des semelles ne peut pas être négative ou nulle")
                    Call txtSML_L.Focus()
                    Exit Sub
                End If
                '   ajuster variables
                cmn_ml_jv.SML_variante = ks
                cmn_ml_jv.IcoExportRes_ArcheSML = chkIcoExportRes_ArcheSML.CheckState
                cmn_ml_jv.Opt_AvExport = chkOpt_AvExport.CheckState
                cmn_ml_jv.SOL_SigmaAdmELU = cmn_ml_jv.caltxt(txtSOL_sigmaELU.Text, True)
                cmn_ml_jv.hFUT = RTF_module.Get_DIMba(txtFUT_h.Text)
                cmn_ml_jv.DimFutPot = cmn_ml_jv.caltxt(txtDimFutPot.Text, True)
                ' The combo mode overrides the sign typed in the box: with text "1.5", mode 2
                ' stores -1.5 and mode 0 stores 0, matching the decoding in Load.
                If cmbMode_DimFut.SelectedIndex = 2 Then cmn_ml_jv.DimFutPot = -Math.Abs(cmn_ml_jv.DimFutPot)
                If cmbMode_DimFut.SelectedIndex = 0 Then cmn_ml_jv.DimFutPot = 0
                cmn_ml_jv.PTQSML_EffDallage = (chkEffDal.CheckState = CheckState.Checked)
                cmn_ml_jv.PTQSML_NoPoteletPignon = (chkNonPoteletPignon.CheckState = CheckState.Checked)
                cmn_ml_jv.BATSML_DelPrevF3 = (chk_DelPrevF3.CheckState = CheckState.Checked)
                cmn_ml_jv.BATSML_DelPrevESI = (chk_DelPrevESI.CheckState = CheckState.Checked)
                ' The floor is parsed from the text and pushed back into Value so the spinner
                ' shows the parsed number.
                cmn_ml_jv.SML_etage = cmn_ml_jv.caltxt(upDown_ETAGE.Text, True)
                upDown_ETAGE.Value = CDec(cmn_ml_jv.SML_etage)
                cmn_ml_jv.SML_StyleFR = cmb_StyleFR.Text
                cmn_ml_jv.SML_StyleEC = cmb_StyleEC.Text
                cmn_ml_jv.SML_Width = RTF_module.Get_DIMba(txtSML_B, True)
                cmn_ml_jv.SML_Height = RTF_module.Get_DIMba(txtSML_H, True)
                cmn_ml_jv.SML_Length = xv
                cmn_ml_jv.SML_Warning_RDM = (chk_Warning_RDM.CheckState = CheckState.Checked)
                cmn_ml_jv.SML_Warning_ELU = (chk_Warning_ELU.CheckState = CheckState.Checked)
                cmn_ml_jv.SML_Warning_WindsNames_NoMatch = (chk_Warning_WINDNAME.CheckState = CheckState.Checked)

                '   creer fichier ini
                cfgF = "MEL_SML"
                ' Three values packed into one space-separated string; with checkbox states 1 and
                ' 0 and a sigma of 0.25 the string is "1 0 0.25".
                WCfgStr(cfgF, "OPT_EXPORT_SML", cmn_ml_jv.IcoExportRes_ArcheSML & " " & cmn_ml_jv.Opt_AvExport & " " & cmn_ml_jv.SOL_SigmaAdmELU)
                Call WCfgStr(cfgF, "OPT_EXPORT_SML_FUT", cmn_ml_jv.hFUT & " " & cmn_ml_jv.DimFutPot)
                ' The four flags are written in this order under one key.
                WCfgLstBln(cfgF, "OPT_EXPORT_PTQ_SML", cmn_ml_jv.PTQSML_EffDallage, cmn_ml_jv.PTQSML_NoPoteletPignon, cmn_ml_jv.BATSML_DelPrevF3, cmn_ml_jv.BATSML_DelPrevESI)
                wcfgInt(cfgF, "EXPORT_SML.ETAGE", cmn_ml_jv.SML_etage)
                WCfgStr(cfgF, "EXPORT_SML.VARIANTE", cmn_ml_jv.SML_variante)
                WCfgStr(cfgF, "EXPORT_SML.STYLE_FR", cmn_ml_jv.SML_StyleFR)
                WCfgStr(cfgF, "EXPORT_SML.STYLE_EC", cmn_ml_jv.SML_StyleEC)
                WCfgLstSng(cfgF, "DIM_SML", cmn_ml_jv.SML_Length, cmn_ml_jv.SML_Width, cmn_ml_jv.SML_Height)
                WCfgLstBln(cfgF, "WARNINGS_1", cmn_ml_jv.SML_Warning_RDM, cmn_ml_jv.SML_Warning_ELU, cmn_ml_jv.SML_Warning_WindsNames_NoMatch)

                ' Set only after every config write has been issued.
                ML_retour = -1
                ExitSub = True

                Me.Close()
            Case Else : ExitSub = False
        End Select
    End Sub
	
	Private Sub txt_VARIANTE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_VARIANTE.Leave
		Call COMMUN.hisTXT(txt_VARIANTE)
	End Sub
	
	Private Sub txtFUT_h_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFUT_h.Leave
		Call COMMUN.hisTXT(txtFUT_h)
	End Sub
	
	Private Sub upDown_ETAGE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles upDown_ETAGE.Leave
        Call mCommon.hisUPD(upDown_ETAGE)
	End Sub
	
	Private Sub txtSOL_sigmaELU_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSOL_sigmaELU.Leave
		Call COMMUN.hisTXT(txtSOL_sigmaELU)
	End Sub
    Private Sub lbl_DelPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_DelPrev.Click
        'toggle checkstates all group 3
        Dim newstate As Short

        'new state is opposite=1-1 of checkstate product
        newstate = 1 - chk_DelPrevF3.CheckState * chk_DelPrevESI.CheckState * chk_Warning_RDM.CheckState * chk_Warning_ELU.CheckState * chk_Warning_WINDNAME.CheckState
        chk_DelPrevF3.CheckState = newstate
        chk_DelPrevESI.CheckState = newstate
        chk_Warning_RDM.CheckState = newstate
        chk_Warning_ELU.CheckState = newstate
        chk_Warning_WINDNAME.CheckState = newstate

    End Sub

    
    ''' <summary>
    ''' Unlike the handlers at the top, these CheckedChanged handlers do not test IsInitializing.
    ''' </summary>
    Private Sub chk_DelPrevF3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_DelPrevF3.CheckedChanged
        hisCHK(chk_DelPrevF3)
    End Sub

    Private Sub chk_DelPrevESI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_DelPrevESI.CheckedChanged
        hisCHK(chk_DelPrevESI)
    End Sub

    ''' <summary>
    ''' Passes the French style combo to hisCMB whenever its selection changes.
    ''' </summary>
    Private Sub cmbStyleF3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_StyleFR.SelectedIndexChanged
        hisCMB(cmb_StyleFR)
    End Sub

    ''' <summary>
    ''' Each of the three SML dimension boxes is passed to hisTXT when focus leaves it; VALIDER
    ''' parses the boxes again.
    ''' </summary>
    Private Sub txt_smlH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSML_H.Leave
        hisTXT(txtSML_H)
    End Sub

    Private Sub txt_smlL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSML_L.Leave
        hisTXT(txtSML_L)
    End Sub
    Private Sub txt_smlB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSML_B.Leave
        hisTXT(txtSML_B)
    End Sub

    Private Sub chk_Warning_RDM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Warning_RDM.CheckedChanged
        hisCHK(chk_Warning_RDM)
    End Sub

    Private Sub chk_Warning_UnknownELU_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Warning_ELU.CheckedChanged
        hisCHK(chk_Warning_ELU)
    End Sub
    Private Sub chk_SML_Warning_WindsNames_NoMatch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Warning_WINDNAME.CheckedChanged
        ' Passes the wind-name warning box to hisCHK, like the other two warning handlers.
        hisCHK(chk_Warning_WINDNAME)
    End Sub

 End Class
