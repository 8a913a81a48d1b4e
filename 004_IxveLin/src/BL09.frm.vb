' Provides the edit form for a tube-with-flange joint (e_JType.TubeBride), moving values between
' the Att09 record and the controls. On load it builds the toolbar, fills every control through
' affi_val with iniLoadForm raised so change handlers stay quiet, then applies the auto-verify
' setting. After that, nearly every control change calls VerifAuto. Toolbar and key actions all go
' through the string dispatcher xcmd, which calls LireValeurs before any action that needs the
' edited values and stops if it returns False. Section picking exchanges data with the SECTION
' dialog through the shared globals section_tmp, ML_val, ML_str and ML_retour.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL09
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Not wired to an event: the load handler calls it last. The auto-verify flag is read from
    ''' entry 9 of OptAffAtt, and the resulting toolbar state is written back to the configuration.
    ''' </summary>
    Private Sub chkAutoVerif_Click()
        Const I As Short = 9

        Dim wkAutoVerif As Boolean

        ' While the form is being filled (iniLoadForm True) the immediate verification is skipped,
        ' so load does not verify half-populated controls.
        If OptAffAtt(I).AutoVerif And iniLoadForm = False Then VerifAuto()

        ' Validate, apply and auto-calc-on are shown only when auto-verify is off, and
        ' auto-calc-off only when it is on, so exactly one of the two icon sets is visible.
        imgVALIDER.Visible = OptAffAtt(I).AutoVerif = False
        imgAPPLIQUER.Visible = OptAffAtt(I).AutoVerif = False
        imgAUTOCALCUL_ON.Visible = OptAffAtt(I).AutoVerif = False
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(I).AutoVerif


        wkAutoVerif = OptAffAtt(I).AutoVerif
        ' The flag goes into a Boolean local before the wcfgInt call, which takes nprg as its
        ' first argument.
        wcfgInt(nprg, "AutoVerif", wkAutoVerif)

    End Sub
    Private Sub chk_tourne_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_tourne.CheckStateChanged
        ' Designer initialisation raises change events before the form is ready; this guard,
        ' repeated in each handler below, ignores them.
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chkBrdC_NBBOU_PAIR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBrdC_NBBOU_PAIR.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub chkBrdR_EpLimites_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBrdR_EpLimites.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbBouCls_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouCls.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbBouDia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouDia.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbBouFic_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouFic.SelectedIndexChanged
        ' The bolt file name is built as dprg & selected text & ".BLB" and is processed only if
        ' Dir finds it. LoadFicBou fills n classes into tcls starting at index 1.
        If Me.IsInitializing Then Exit Sub
        Dim wCls As Single
        Dim tcls() As Tclas
        Dim fic_BLB As String
        Dim n As Short
        Dim NumClas As Single
        Dim fic_vide As String = ""
        ReDim tcls(12)
        fic_BLB = dprg & cmbBouFic.Text & ".BLB"
        If Dir(fic_BLB) > "" Then
            LoadFicBou(fic_BLB, NumClas, fic_vide, fic_vide, n, tcls, nbou, bou, NumClas)
            With cmbBouCls
                If .SelectedIndex = -1 Then
                    ' With nothing selected yet, such as on first fill, the class stored in Att09
                    ' is reselected; otherwise the current choice is kept. It is read before
                    ' Items.Clear, which resets SelectedIndex to -1.
                    wCls = BouCls_ini
                Else
                    wCls = cmb_val(cmbBouCls)
                End If
                .Items.Clear()
                ' Items are added in file order, so class k sits at combo index k-1. For example,
                ' if the file lists 8.8 then 10.9 and wCls is 10.9, a match at k=2 gives
                ' SelectedIndex 1. Setting SelectedIndex raises cmbBouCls_SelectedIndexChanged,
                ' which runs VerifAuto.
                For k As Short = 1 To n
                    .Items.Add(CStr(tcls(k).ClasBou))
                    If wCls = tcls(k).ClasBou Then
                        .SelectedIndex = k - 1
                        ' The tooltip shows the class's sig value times 1000, formatted by valPRS,
                        ' followed by the pressure unit.
                        ToolTip1.SetToolTip(cmbBouCls, valPRS(tcls(k).sig * 1000) & Unit_PRS())
                    End If
                Next k
                If .SelectedIndex = -1 Then
                    ' If no class in the new file matches, the first one is chosen, with tooltip
                    ' to match.
                    .SelectedIndex = 0
                    ToolTip1.SetToolTip(cmbBouCls, valPRS(tcls(1).sig * 1000) & Unit_PRS())
                End If
            End With
            ' The diameter list is rebuilt for the new file, reselecting the diameter stored in
            ' Att09.
            Ini_CmbBou(cmbBouDia, BouDia_ini)
        End If
    End Sub
    Private Sub cmbBrdMat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBrdMat.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbBrdR_Bou_Pos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBrdR_Bou_Pos.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbFicBLS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.Enter
        With cmbFicBLS
            ' On focus the combo doubles in width and grows leftward, so its right edge stays
            ' fixed. Left is computed with the old width first. For example, Left 500 and Width
            ' 100 become Left 400 and Width 200.
            .Left = .Left - .Width
            .Width = .Width * 2
        End With
    End Sub
    Private Sub cmbFicBLS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.Leave
        With cmbFicBLS
            ' Undoes the widening in reverse order: Left 400 and Width 200 become Left 500 and
            ' Width 100.
            .Left = .Left + .Width / 2
            .Width = .Width / 2
        End With
    End Sub
    Private Sub cmbQsoud_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbQsoud.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        ' The .NET MouseButtons values Left &H100000, Right &H200000 and Middle &H400000 divide
        ' down to 1, 2 and 4. The result is stored in DerButtonMouse for later code.
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub txtAsoud_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAsoud.TextChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtBrdR_Bou_dist_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBrdR_Bou_dist.TextChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtBrdR_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBrdR_H.TextChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtBRIDE_E1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRIDE_E1.TextChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub txtEPL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEPL.TextChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbPOUmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUmat.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbPOUrev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUrev.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmdPouSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPOUsec.Click
        xcmd("POU_SEC")
    End Sub
    Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
        xcmd("TAB_ATT")
    End Sub
    Private Sub BL09_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' The last open tab is restored only on the first activation; iniSS stops later
        ' activations from resetting the tab.
        If iniSS = False Then
            SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
            iniSS = True
        End If
    End Sub
    Private Sub BL09_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape acts like the quit command.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
        ' The character is written back, and a zero KeyAscii marks the key handled, keeping the
        ' KeyAscii convention where zero cancels the key.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
        Dim initF As Boolean
        Dim BLS As String
        If Me.IsInitializing Then Exit Sub
        If iniLoadForm Then Exit Sub
        ' Index 0 is not a file entry. Like load, it is ignored, so filling the list does not
        ' trigger a file read.
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub
        ' The standard file path is dSTANDARD & name & ".BLS" & "09", since Format(9, "00") yields
        ' "09".
        BLS = dSTANDARD & cmbFicBLS.Items.Item(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(9, "00")
        ' The current control values are read in before BL09_Load replaces values from the
        ' standard file.
        LireValeurs()
        BL09_Load(BLS, True, False, True)
        ' affi_val runs with iniLoadForm forced True, and its previous value is restored
        ' afterward, so per-control handlers do not verify. A single VerifAuto follows once every
        ' field is set.
        initF = iniLoadForm
        iniLoadForm = True
        affi_val()
        iniLoadForm = initF
        VerifAuto()
    End Sub
    Private Sub BL09_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, nprg)
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(imgEFFORTS, .imgEFFORTS, True, CStr(-477))
            barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
            barOutilsAjout(imgTRACER, .imgTRACER, False, "")
            barOutilsAjout(imgVISION, .imgVISION, True, "")
            barOutilsAjout(imgDISP, .imgoption_aff, True, "")
            barOutilsAjout(imgCOLORS, .imgCOLORS, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
            imgPETITPLUS(imgPSEC_PLUS)
            imgPETITMOINS(imgPSEC_Moins)
            ini_icoPROP(Me, e_JType.TubeBride, True, False)
        End With
        iniLoadForm = True
        affi_val()
        iniLoadForm = False
        ' iniLoadForm is already False here, so if auto-verify is on, a first verification runs on
        ' the freshly loaded values.
        chkAutoVerif_Click()
    End Sub
    Sub affi_val()
        ' POU_sec must be set before OnChgPOUSEC, which reads it.
        POU_sec = Att09.sec
        cmdPOUsec.Text = LibelléSection(POU_sec, True, 1, 1000, False, -1)
        BL_CmbMat_Init(Me.cmbPOUmat, Att09.TUB_numat, "")
        REV_IniCmb(Me.cmbPOUrev, Att09.TUB_nurev, True, True, "Aucun", False, False)
        OnChgPOUSEC()
        ' CInt(True) is -1 in VB, so Math.Abs yields 1 (Checked) for True and 0 for False. The
        ' same pattern is used for the other check boxes.
        chk_tourne.CheckState = Math.Abs(CInt(Att09.tourne))
        ' The stored bolt class and diameter are saved before iniCmbFICBOU fills the file combo,
        ' whose change handler reselects them.
        BouCls_ini = Att09.BouClasse.ClasBou
        BouDia_ini = Att09.BouDia.diabou
        iniCmbFICBOU(cmbBouFic, Att09.BouFic)
        Affi_DIMdef(txtBouJeu, Att09.BouJeu, False)
        txtBRIDE_E1.Text = valDIM(Att09.BOU_e1_ini, False, False)
        CmbMat_InitTyp(cmbBrdMat, Att09.BRD_numat_ini, e_MaterialType.steel, "=Tube", 0, "", 0)
        txtEPL.Text = valDIM(Att09.BRD_e_ini, False, False)
        txtBrdR_NBBOU.Value = Att09.BrdR_Bou_NbIni
        txtBrdR_B.Text = valDIM(Att09.BrdR_B_ini, False, False)
        txtBrdR_H.Text = valDIM(Att09.BrdR_H_ini, False, False)
        txtBrdR_Bou_dist.Text = valDIM(Att09.BrdR_Bou_dist_ini, True, False)
        ' The position combo receives three entries, so Att09.BrdR_Bou_PosIni is expected to be 0,
        ' 1 or 2.
        Cmb_AddLstItem(cmbBrdR_Bou_Pos, "auto", CStr(-430), CStr(-431), "", "")
        cmbBrdR_Bou_Pos.SelectedIndex = Att09.BrdR_Bou_PosIni
        chkBrdC_NBBOU_PAIR.CheckState = Math.Abs(CInt(Att09.BrdC_NbBou_Pair))
        txtBrdC_NBBOU.Value = Att09.BrdC_Bou_NbIni
        txtBrdC_DIA.Text = valDIM(Att09.BrdC_Dia_ini, False, False)
        txtAsoud.Text = valDIM(Att09.WLD_a_ini, True, False)
        CmbMat_InitTyp(cmbQsoud, Att09.WLD_numat_ini, e_MaterialType.steel, "=Tube", 0, "", 0)
        chkBrdR_EpLimites.CheckState = Math.Abs(CInt(Att09.BrdR_EpLimit))
    End Sub
    Sub chgPOUSEC(ByRef d As Short)
        ' d is a step through the section list. xcmd passes -1 and 1 for previous and next, and
        ' -999 and 999 for first and last.
        POU_sec = Offset_Section(POU_sec, d, False)
        cmdPOUsec.Text = LibelléSection(POU_sec, True, 1, 1000, False, -1)
        OnChgPOUSEC()
        VerifAuto()
    End Sub
    Sub OnChgPOUSEC()
        Dim Rst As Boolean
        OnChg_Sec_Mat(cmbPOUmat, POU_sec.nuprf)
        OnChange_Sec(POU_sec, imgPSEC_Moins, imgPSEC_PLUS, False)

        ' K and R section forms show the rotate option and the rectangular-flange frames. Every
        ' other form shows the circular-flange frames instead, so exactly one of the two groups is
        ' visible.
        Rst = (POU_sec.pro.typ = e_SectionForm.K) Or (POU_sec.pro.typ = e_SectionForm.R)
        chk_tourne.Visible = Rst
        frmBOU_BrdR.Visible = Rst
        frmBrdR.Visible = Rst
        Rst = Not Rst
        frmBOU_BrdC.Visible = Rst
        frmBrdC.Visible = Rst


    End Sub
    '===== Proccesseur de commande =====
    Private Sub xcmd(ByRef c As String)
        ' Commands that end in Close() are followed by Exit Sub so nothing runs on the closed
        ' form. End stops the whole application without closing the form normally.
        Select Case c

            Case "TAB_CHA"
                BL_Tab_cas.ShowDialog()
            Case "TAB_ATT"
                BL_Tab_Att.ShowDialog()
            Case "EXPORT_VISION"
                If LireValeurs() Then Export_Vision()
            Case "TRACER"
                MLgraph(e_Periph_graph.impr, "")
            Case "POUSEC_PREM"
                chgPOUSEC(-999)
            Case "POUSEC_PREC"
                chgPOUSEC(-1)
            Case "POUSEC_SUIV"
                chgPOUSEC(1)
            Case "POUSEC_DERN"
                chgPOUSEC(999)
            Case "EFFORTS"
                ' ML_val(1) is set to 0 before BL_CHA2 opens, and VerifAuto runs after it closes.
                ML_val(1) = 0
                BL_CHA2.ShowDialog()
                VerifAuto()
            Case "POU_SEC"
                ML_str(1) = "Tube"
                ' ini_val10_gosub must run before the two assignments below, because it zeroes
                ' ML_val(10..19) and they override entries 13 and 14.
                ini_val10_gosub()
                ML_val(14) = -1
                ML_val(13) = -1
                ' The dialog edits the copy in section_tmp, which is taken into POU_sec only when
                ' ML_retour is -1.
                section_tmp = POU_sec
                SECTION.ShowDialog()
                If ML_retour = -1 Then
                    POU_sec = section_tmp
                    cmdPOUsec.Text = LibelléSection(POU_sec, True, 1, 1000, False, -1)
                    OnChgPOUSEC()
                    VerifAuto()
                End If
            Case "APPLIQUER"
                If LireValeurs() Then redess()
            Case "VALIDER"
                If LireValeurs() Then Close()
            Case Else
                Select Case True
                    ' The prefix groups are tested in order and the first match wins. Every save
                    ' variant reads the controls first and does nothing if LireValeurs fails.
                    Case StrLeft(c, "ENREG", False)
                        If LireValeurs() Then
                            Select Case c
                                Case "ENREG" : AutoSaveBLF()
                                Case "ENREG_SOUS" : BL_SaveATTas("", False)
                                Case "ENREG_QUITTER" : AutoSaveBLF() : Close() : Exit Sub
                                Case "ENREG_FIN" : AutoSaveBLF() : End
                                Case "ENREG_UTI" : BL_SaveUTI() : retourUTI = 3 : Close() : Exit Sub
                                Case "ENREG_UTI_QUITTER" : BL_SaveUTI() : End
                                Case "ENREG_STD_BLF" : BL_SaveATTas(dSTANDARD, False)
                                ' After a standard .BLS save, the standard file combo is rebuilt
                                ' so it lists the new file.
                                Case "ENREG_STD_BLS" : BL_SaveATTas(dSTANDARD, True) : ini_cmbFicBLS(cmbFicBLS, e_JType.TubeBride)
                                Case "ENREG_XST" : ATT_SaveXST()
                                Case "ENREG_SENDTO" : PRG_SendAnEmail()
                            End Select
                        End If
                    Case wStrLeft(c, "EDITER_")
                        If LireValeurs() Then xcmd_NOTE(c, e_JType.TubeBride)
                    Case StrLeft(c, "QUITTER", False)
                        ' ML_retour is cleared before any quit variant.
                        ML_retour = 0
                        Select Case c
                            Case "QUITTER" : Close() : Exit Sub
                            Case "QUITTER_FIN" : End
                            Case "QUITTER_UTI" : retourUTI = 3 : Close() : Exit Sub
                        End Select
                    Case wStrLeft(c, "AFFICHER_")
                        If LireValeurs() Then xcmd_PROPDISP(c, e_JType.TubeBride)
                End Select
        End Select
    End Sub
    Private Sub ini_val10_gosub()
        Dim I As Short

        ' Seeds ML_val(1..5) and zeroes ML_val(10) through ML_val(19).
        ML_val(1) = 998
        ML_val(2) = 999
        ML_val(3) = 0
        ML_val(4) = 0
        ML_val(5) = 0
        For I = 0 To 9
            ML_val(10 + I) = 0
        Next I

    End Sub
End Class
