' A form that checks a bolt against two loads N and V and shows the result as an RTF note in
' ED_rtf. Load reads the inputs from configuration and VBOU_aff puts them on the controls. Almost
' every control change then calls calcul, which copies the controls into the shared vbou record
' through VBOU_Get and runs either a check or a search for a bolt diameter or class. Inputs can be
' saved to and loaded from a keyword text file, and they are written back to configuration on
' close. IsInitializing makes the event handlers return at once, and iniLoadForm makes calcul
' return while controls are being filled.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class BL93_VerifBOU
    Inherits System.Windows.Forms.Form

    Private Sub chk_Filetage_NoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Filetage_NoCis.CheckStateChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub cmbBouCls_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouCls.SelectedIndexChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub cmbBouDia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouDia.SelectedIndexChanged
        If IsInitializing Then Return
        ' Keeps the up-down control on the same index as the diameter combo; its own handler
        ' writes the index back the other way.
        Me.upDown_BoltDiameter.Value = cmbBouDia.SelectedIndex
        Call calcul()
    End Sub

    Private Sub cmbBouFic_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouFic.SelectedIndexChanged
        If IsInitializing Then Return
        Dim BouClsSel As Single, Ficb As String
        Dim Vnbcl() As METAL.Tclas, nbcl As Short, i As Short
        Dim Fyb As Single
        Dim A As String = ""
        ReDim Vnbcl(12)
        ' The bolt file is looked up in the dprg directory with a .BLB extension. If it is
        ' missing, the handler leaves both lists as they were.
        Ficb = dprg & cmbBouFic.Text & ".BLB"
        If Dir(Ficb) <= "" Then Exit Sub
        Call METAL.LoadFicBou(Ficb, Fyb, A, A, nbcl, Vnbcl, METAL.nbou, METAL.bou, Fyb)
        With cmbBouCls
            ' On the first fill the combo has no selection, so the class stored in BouCls_ini by
            ' VBOU_aff is used. Otherwise the class the user had chosen is kept if the new file
            ' holds it.
            If .SelectedIndex = -1 Then
                BouClsSel = BouCls_ini
            Else
                BouClsSel = cmb_val(cmbBouCls)
            End If
            .Items.Clear()
            For i = 1 To nbcl
                .Items.Add(CStr(Vnbcl(i).ClasBou))
                If BouClsSel = Vnbcl(i).ClasBou Then
                    .SelectedIndex = i - 1
                    ' The tooltip shows the class's sig value times 1000, formatted by valPRS, so
                    ' the user sees it without opening the note.
                    ToolTip1.SetToolTip(cmbBouCls, valPRS(Vnbcl(i).sig * 1000) & Unit_PRS())
                End If
            Next
            ' When the previous class is not in the new file, the first class is chosen. For
            ' example, 10.9 chosen and a file with 4.6 and 8.8 gives 4.6.
            If .SelectedIndex = -1 Then
                .SelectedIndex = 0
                ToolTip1.SetToolTip(cmbBouCls, valPRS(Vnbcl(1).sig * 1000) & Unit_PRS())
            End If
        End With
        Call Ini_CmbBou(cmbBouDia, BouDia_ini)
        Me.upDown_BoltDiameter.Minimum = 0
        ' The up-down range follows the refilled diameter list, so its value can be used directly
        ' as a combo index.
        Me.upDown_BoltDiameter.Maximum = Me.cmbBouDia.Items.Count - 1
        Me.upDown_BoltDiameter.Value = Me.cmbBouDia.SelectedIndex
    End Sub

    Private Sub cmbCALCUL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCALCUL.SelectedIndexChanged
        If IsInitializing Then Return
        Dim enabled_var As Boolean

        ' The enum values follow the order of the items added to cmbCALCUL in Load, so the index
        ' maps straight onto the mode.
        modeCALCUL = cmbCALCUL.SelectedIndex
        ' In each pre-sizing mode the input being searched for is disabled, because the search
        ' overwrites its selection.
        enabled_var = modeCALCUL <> e_modeCALCUL.optim_cls
        lblBouCls.Enabled = enabled_var
        cmbBouCls.Enabled = enabled_var

        enabled_var = modeCALCUL <> e_modeCALCUL.optim_dia
        lblBouDia.Enabled = enabled_var
        cmbBouDia.Enabled = enabled_var
        Me.upDown_BoltDiameter.Enabled = enabled_var

        Call calcul()
    End Sub

    Private Sub cmbNbPlanCIS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbPlanCIS.SelectedIndexChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub ED_rtf_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ED_rtf.DoubleClick
        ' Double-clicking the note runs calcul with periph 1, which opens the note file instead of
        ' only refreshing the box.
        Call calcul(1, False)
    End Sub
    'UPGRADE_WARNING: Event Form.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub BL93_VerifBOU_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                Call xcmd("QUITTER")
        End Select
        ' KeyChar is written back unchanged, and the key is marked handled only when its code is
        ' 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL93_VerifBOU_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetupFormRead(Me, nprg)

        With ICO
            Call barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(imgNOTE, .imgNOTE, True, "")
            Call barOutilsAjout(imgIMPR, .imgIMPR, False, "")
            Call barOutilsAjout(imgLOAD, .imgOUVRIR, True, "")
            Call barOutilsAjout(imgSAVE, .imgSAUVE, False, "")
        End With

        ' Fills the combos from the numeric codes given; the item order of cmbCALCUL must stay in
        ' step with e_modeCALCUL.
        Call Cmb_AddLstItem(cmbClasseAttHR, -883, -884, "", "", "")  'valeur donnée par l'utilisation
        Call Cmb_AddLstItem(cmbCALCUL, -673, -615, -732, "", "")

        ' VBOU is the same field as vbou, since Visual Basic names are not case-sensitive. Each
        ' value falls back to the default shown when the key is absent.
        VBOU.titre = GCfgStr(nprg, "Titre", "", False)
        VBOU.Filetage_NoCis = GCfgInt(nprg, "Filetage_NoCis", 0)
        VBOU.nuf = GcfgSng(nprg, "CoefFrot", 0.3!)
        VBOU.N = GcfgSng(nprg, "EffortN", 0.0!)
        VBOU.V = GcfgSng(nprg, "EffortV", 0.0!)
        VBOU.nb_PlanCis = GCfgInt(nprg, "NbPlanCis", 1)
        VBOU.ClasseAtt = GCfgInt(nprg, "AttHR_Classe", 1)

        VBOU.BouCls.ClasBou = GcfgSng(nprg, "BoulonClasse", 8.8!)
        VBOU.BouDia.diabou = GcfgSng(nprg, "BoulonDiam", 14.0!) '.diabou ds METAL est en mm'
        VBOU.BouFic = GCfgStr(nprg, "BoulonFichier", "HR", False)
        modeCALCUL = GCfgInt(nprg, "Calcul", e_modeCALCUL.optim_dia)

        ' VBOU_aff fills the controls and ends with the first calcul.
        Call VBOU_aff()
    End Sub

    ''' <summary>
    ''' Path of the last file loaded or saved; it is offered as the default name in the save dialog.
    ''' </summary>
    Dim fic As String
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        Call xcmd("ENREG_SOUS")
    End Sub
    Private Sub txtN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtN.TextChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub txtNUF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNUF.TextChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub txtTITRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTITRE.TextChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub

    Private Sub txtV_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtV.TextChanged
        If IsInitializing Then Return
        Call calcul()
    End Sub


    Private Sub upDown_BoltDiameter_ValueChanged(sender As Object, e As EventArgs) Handles upDown_BoltDiameter.ValueChanged
        If IsInitializing Then Return
        Me.cmbBouDia.SelectedIndex = Convert.ToInt32(Me.upDown_BoltDiameter.Value)
    End Sub

    ''' <summary>
    ''' nprg is the configuration section for every stored setting and also names the file filter;
    ''' eprg is used as the dialog title.
    ''' </summary>
    Const nprg As String = "ML_ATT93"
    Const eprg As String = "BLF93"

    ''' <summary>
    ''' The shared input and result record. VBOU_Get, TOOL93_Load and Load write it; VBOU_aff, the
    ''' RTF note and FormClosed read it.
    ''' </summary>
    Dim vbou As New mdl_verifBOU.t_verifBOU(0)

    ''' <summary>
    ''' These hold the class and diameter read from configuration or a file until the bolt-file
    ''' handler rebuilds the lists and can preselect them.
    ''' </summary>
    Dim BouCls_ini As Single
    Dim BouDia_ini As Short

    ''' <summary>
    ''' When True, every event handler that checks it returns without recalculating.
    ''' </summary>
    Dim IsInitializing As Boolean

    Private Enum e_modeCALCUL
        vérif = 0
        optim_cls
        optim_dia
    End Enum

    Dim modeCALCUL As e_modeCALCUL

    Sub VBOU_aff()
        Dim ol As Boolean

        ' The previous iniLoadForm value is kept so a nested call restores it instead of clearing
        ' the flag. Setting it True stops each control change below from running calcul.
        ol = iniLoadForm : iniLoadForm = True

        txtTITRE.Text = vbou.titre

        ' A True Boolean converts to -1, so Abs turns it into 1, which is CheckState.Checked.
        chk_Filetage_NoCis.CheckState = Math.Abs(CInt(vbou.Filetage_NoCis))
        txtNUF.Text = vbou.nuf
        txtN.Text = valEFP(vbou.N, False)
        txtV.Text = valEFP(vbou.V, False) 'pour le format non fixe
        iniCmbPlageNum(cmbNbPlanCIS, 1, 2, vbou.nb_PlanCis, "", False)

        ' ClasseAtt is stored 1-based while the combo index is 0-based.
        cmb_ListIndex(cmbClasseAttHR, vbou.ClasseAtt - 1)

        cmb_ListIndex(cmbCALCUL, modeCALCUL)

        ' These must be set before iniCmbFICBOU, whose change of bolt file runs the handler that
        ' uses them to preselect class and diameter.
        BouCls_ini = vbou.BouCls.ClasBou
        BouDia_ini = vbou.BouDia.diabou

        Call iniCmbFICBOU(cmbBouFic, vbou.BouFic)

        iniLoadForm = ol

        ' One calculation runs after every control holds its final value.
        Call calcul()
    End Sub


    ''' <summary>
    ''' dia and cls override the combo values when non-zero. The pre-sizing loops pass each
    ''' candidate here, and a value of 0 reads the combo instead.
    ''' </summary>
    Sub VBOU_Get(Optional ByRef dia As Short = 0, Optional ByRef cls As Single = 0.0)
        Dim BouDia_WF As METAL.Tbou
        Dim BouCls_WF As METAL.Tclas
        Dim BouDia_WN As METAL.Tbou
        Dim BouCls_WN As METAL.Tclas

        vbou.titre = txtTITRE.Text
        vbou.BouFic = cmbBouFic.Text
        ' Loads the chosen bolt file into METAL so the class and diameter checks below look up the
        ' current table.
        Call METAL.LireFicBou(vbou.BouFic, False)
        vbou.kPVs = METAL.kPVs

        If cls = 0.0 Then
            vbou.BouCls.ClasBou = cmn_ml_jv.caltxt(cmbBouCls.Text, True, False)
        Else
            vbou.BouCls.ClasBou = cls
        End If
        ' If the class is not in the table, BouCls is replaced by BouCls_WN, which is never
        ' assigned and so carries default values only.
        If Not METAL.BOU_VerifClass(vbou.BouCls.ClasBou, BouCls_WF) Then
            vbou.BouCls = BouCls_WN
        Else
            ' The table values are multiplied by 1000 before being stored in vbou.
            vbou.BouCls.sig = BouCls_WF.sig * 1000
            vbou.BouCls.fyb = BouCls_WF.fyb * 1000
            vbou.BouCls.fub = BouCls_WF.fub * 1000
            vbou.BouCls.ductilité = BouCls_WF.ductilité
        End If

        If dia = 0 Then
            ' With Option Strict Off, the combo text is converted to a number implicitly.
            vbou.BouDia.diabou = cmbBouDia.Text
        Else
            vbou.BouDia.diabou = dia
        End If
        ' The diameter is matched within a tolerance of 0.001. On a match the whole table entry
        ' replaces BouDia; otherwise it is reset to defaults.
        If METAL.BOU_VerifDiam(vbou.BouDia.diabou, BouDia_WF, 0.001) Then
            vbou.BouDia = BouDia_WF
        Else
            vbou.BouDia = BouDia_WN
        End If

        ' The plane combo is filled with 1 to 2, so index 0 means one shear plane.
        vbou.nb_PlanCis = cmbNbPlanCIS.SelectedIndex + 1
        vbou.Filetage_NoCis = chk_Filetage_NoCis.CheckState = System.Windows.Forms.CheckState.Checked
        vbou.nuf = cmn_ml_jv.caltxt(txtNUF.Text, True, False)
        vbou.ClasseAtt = cmbClasseAttHR.SelectedIndex + 1
        vbou.N = Get_EFP(txtN.Text)
        vbou.V = Get_EFP(txtV.Text)
    End Sub

    ''' <summary>
    ''' periph 0 only refreshes the box, 1 opens the note, and 2 prints it. Aperçu is passed on to
    ''' VBOU_editRTF.
    ''' </summary>
    Sub calcul(Optional ByRef periph As Short = 0, Optional ByRef Aperçu As Boolean = True)
        If iniLoadForm Then Exit Sub

        Dim EdRTF As New RTFENGINECOMLib.GrRtfDocumentEngine
        Dim init_uRTF, init_RTF_AutoNumFile As Short

        ' uRTF is forced True and Nued is reset for this note; both uRTF and RTF_AutoNumFile are
        ' restored at L0 on every path.
        init_uRTF = uRTF: uRTF = True : Nued = 0

        init_RTF_AutoNumFile = RTF_AutoNumFile
        RTF_AutoNumFile = False

        ' Only the opening of the RTF template is trapped. A failure shows a message and jumps to
        ' L0, skipping the calculation.
        On Error GoTo L1

        Call Init_EdRTF(EdRTF, disc & "CalculBoulon.RTF", "")

        On Error GoTo 0
        RTF_AutoNumFile = init_RTF_AutoNumFile

        ' The mode is read from the combo again so the computation follows the visible choice.
        modeCALCUL = cmbCALCUL.SelectedIndex
        Select Case modeCALCUL
            ' Both pre-sizing routines call VBOU_Get and VBOU_verif themselves for each candidate.
            ' When they finish, vbou holds the last candidate checked.
            Case e_modeCALCUL.optim_dia : Call Predim_DiaBou()
            Case e_modeCALCUL.optim_cls : Call Predim_ClsBou()
            Case e_modeCALCUL.vérif
                Call VBOU_Get()
                Call VBOU_verif(vbou)
        End Select


        Call VBOU_editRTF(EdRTF, vbou, Aperçu, False)
        EdRTF.CloseDocument(False)

        SetCurrentCursor(System.Windows.Forms.Cursors.Default)

        ' The note written by the engine is reloaded into the box, so the display always shows the
        ' latest calculation.
        Me.ED_rtf.LoadFile(RTFoutputFILE)

        Select Case periph
            Case 1 'apercu : edition d'une note au format rtf

                MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                OpenNoteRTF(RTFoutputFILE)

            Case 2 'impression directe exemple BLT08 calcul rivet ou boulon en cisaillement'
                SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
                MainMESSAGE("Début de l'impression de " & RTFoutputFILE, False)
                EdRTF.PrintDocument((RTFoutputFILE))
                MainMESSAGE("Impression finie de " & RTFoutputFILE, False)
                SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        End Select

        If RTF_SavDerMnu Then
            saveder(RTFoutputFILE)
        End If

' Common exit for both the normal path and the error path.
L0:     uRTF = init_uRTF
        RTF_AutoNumFile = init_RTF_AutoNumFile

        SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub

L1:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Note au format RTF impossible", MsgBoxStyle.OkOnly, "Edition au format RTF")
        Resume L0

    End Sub

    Private Sub BL93_VerifBOU_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If IsInitializing Then Return
        Dim w_max, h_max As Single
        ' Sizes are computed in twips so that ED_rtf stretches to the form's right and bottom
        ' edges. A side is changed only if more than 100 twips are left.
        w_max = VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(ED_rtf.Left)
        h_max = VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(ED_rtf.Top)
        If w_max > 100 Then ED_rtf.Width = VB6.TwipsToPixelsX(w_max)
        If h_max > 100 Then ED_rtf.Height = VB6.TwipsToPixelsY(h_max)
    End Sub
	Private Sub BL93_VerifBOU_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The stored values are those last copied into vbou by VBOU_Get during a calculation, not
        ' the text currently in the controls.
        Call SetupFormSave(Me, nprg)

        Call WCfgStr(nprg, "Titre", vbou.titre, False)
        Call wcfgInt(nprg, "Calcul", modeCALCUL)
        Call WCfgStr(nprg, "BoulonFichier", vbou.BouFic, False)
        Call WcfgSng(nprg, "BoulonClasse", vbou.BouCls.ClasBou)
        Call WcfgSng(nprg, "BoulonDiam", vbou.BouDia.diabou)
        Call WcfgSng(nprg, "EffortN", vbou.N)
        Call WcfgSng(nprg, "EffortV", vbou.V)
        ' True is written as -1; VBOU_aff takes the absolute value when it reads it back.
        Call wcfgInt(nprg, "Filetage_NoCis", CShort(vbou.Filetage_NoCis))
        Call WcfgSng(nprg, "CoefFrot", vbou.nuf)
        Call wcfgInt(nprg, "NbPlanCis", vbou.nb_PlanCis)
        Call wcfgInt(nprg, "AttHR_Classe", vbou.ClasseAtt)

        Me.Dispose()
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Call xcmd("IMPRIMER")
    End Sub

    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        Call xcmd("OUVRIR")
    End Sub
    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        Call xcmd("EDITER")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        Call xcmd("QUITTER")
    End Sub
    Sub xcmd(ByRef c As String)
        Dim titre As String, eprg1 As String, fic1 As String
        Select Case c

            Case "ENREG_SOUS"
                eprg1 = "ML_ATT93|*.BLF93"
                titre = eprg
                fic1 = Main_ShowSave(fic, eprg1, titre, "", "")
                ' An empty name means the dialog was cancelled, so nothing is written.
                If fic1 > "" Then Call TOOL93_Save(fic1)
            Case "OUVRIR"
                eprg1 = "ML_ATT93|*.BLF93"
                titre = eprg
                fic1 = Main_ShowOpen(eprg1, titre, "", "", disc, "", False, False)
                If fic1 > "" Then
                    Call TOOL93_Load(fic1)
                    ' After loading, the controls are refilled from vbou and VBOU_aff
                    ' recalculates.
                    Call VBOU_aff()
                End If
            Case "IMPRIMER" : Call calcul(2, False)
            Case "EDITER" : Call calcul(1, False)
            Case "QUITTER" : Me.Close()
        End Select
    End Sub
    Sub TOOL93_Load(ByRef f As String)
        Dim ss As String
        Dim strgs(10) As String
        Dim i, nb As Short
        Dim v(10) As Single
        Dim vF As Short

        vF = FreeFile()
        ' Expected format: one header line, one title line, then lines each made of a keyword and
        ' a value separated by spaces.
        Call FileOpen(vF, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try

        ss = LineInput(vF)
        vbou.titre = LineInput(vF)

        Do While Not EOF(vF) 'tant que pas EOF


            ss = LineInput(vF)
            If ss > "" Then

                ' Each line is split on spaces, with strgs(1) as the keyword. Every token is also
                ' converted with Val, so v(2) holds the numeric value.
                Call DecompString(ss, " ", 0, strgs, nb, True)

                For i = 1 To nb
                    v(i) = Val(strgs(i))
                Next

                ' The keyword match ignores case and unknown keywords are skipped. For example,
                ' "BouCls 8.8" sets the class to 8.8.
                Select Case UCase(strgs(1))
                    Case "CALCUL" : modeCALCUL = v(2)
                    Case "BOUFIC" : vbou.BouFic = strgs(2)
                    Case "BOUCLS" : vbou.BouCls.ClasBou = v(2)
                    Case "BOUDIA" : vbou.BouDia.diabou = v(2)
                    Case "EFFN" : vbou.N = v(2)
                    Case "EFFV" : vbou.V = v(2)
                    ' Any non-zero value counts as True, which accepts the -1 that TOOL93_Save
                    ' writes.
                    Case "FILETNOCIS" : vbou.Filetage_NoCis = v(2) <> 0
                    Case "COEFFROT" : vbou.nuf = v(2)
                    Case "NBPLANCIS" : vbou.nb_PlanCis = v(2)
                    Case "ATTCLS" : vbou.ClasseAtt = v(2)

                End Select

            End If
        Loop

        Finally
            Call FileClose(vF)
        End Try
        ' fic is updated only after the read completes; an exception propagates after the file is
        ' closed.
        fic = f

    End Sub

    Sub TOOL93_Save(ByRef f As String)

        Dim r As Short
        Dim s1 As String
        r = FreeFile()
        Call FileOpen(r, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        s1 = ""
        Call WriteHeader(r, s1)

        ' The title follows the header and the keyword lines follow it, matching the order
        ' TOOL93_Load reads.
        Call PrintLine(r, vbou.titre)
        Call PrintLine(r, "Calcul " & modeCALCUL)
        Call PrintLine(r, "BouFic " & vbou.BouFic)
        Call PrintLine(r, "BouCls " & ChgComma(vbou.BouCls.ClasBou, "", "", "", "", "", ""))
        Call PrintLine(r, "BouDia " & vbou.BouDia.diabou)
        Call PrintLine(r, "EffN   " & ChgComma(vbou.N, "", "", "", "", "", ""))
        Call PrintLine(r, "EffV   " & ChgComma(vbou.V, "", "", "", "", "", ""))
        ' True is written as -1; the loader accepts any non-zero value as True.
        Call PrintLine(r, "FiletNoCis " & CShort(vbou.Filetage_NoCis))
        Call PrintLine(r, "CoefFrot   " & ChgComma(vbou.nuf, "", "", "", "", "", ""))
        Call PrintLine(r, "NbPlanCis  " & vbou.nb_PlanCis)
        Call PrintLine(r, "AttCls     " & vbou.ClasseAtt)

        Call FileClose(r)
        fic = f

    End Sub

    Sub Predim_DiaBou()
        Dim BouDia_Sel As Short
        Dim Vnbcl() As METAL.Tclas, nbcl As Short, i As Short
        Dim Fyb As Single
        Dim Ficb As String
        Dim A As String = ""
        ReDim Vnbcl(12)

        Ficb = dprg & cmbBouFic.Text & ".BLB"
        ' If the bolt file is missing, vbou is not recomputed and calcul renders the record as it
        ' was.
        If Dir(Ficb) <= "" Then Exit Sub
        Call METAL.LoadFicBou(Ficb, Fyb, A, A, nbcl, Vnbcl, METAL.nbou, METAL.bou, Fyb)

        'sens du tri par contrainte croissante
        For i = 1 To METAL.nbou 'à partir du plus grand boulon
            BouDia_Sel = METAL.bou(i).diabou
            Call VBOU_Get(BouDia_Sel)
            Call VBOU_verif(vbou)
            ' The first bolt whose ratio tx is below 1 and with no reported errors is kept. If
            ' none passes, the last bolt in the table stays selected.
            If vbou.tx < 1 And vbou.nberr = 0 Then Exit For
        Next
        Dim ol As Boolean
        ' The combo and up-down are updated with iniLoadForm set, so this selection does not start
        ' another calcul from inside calcul.
        ol = iniLoadForm : iniLoadForm = True
        Call iniIndexCmbVal(cmbBouDia, BouDia_Sel, -1)
        Me.upDown_BoltDiameter.Value = cmbBouDia.SelectedIndex
        iniLoadForm = ol
    End Sub

    Sub Predim_ClsBou()
        Dim BouCls_Sel As Single
        Dim Vnbcl() As METAL.Tclas, nbcl As Short, i As Short
        Dim Fyb As Single
        Dim Ficb As String
        Dim A As String = ""
        ReDim Vnbcl(12)

        Ficb = dprg & cmbBouFic.Text & ".BLB"
        If Dir(Ficb) <= "" Then Exit Sub
        Call METAL.LoadFicBou(Ficb, Fyb, A, A, nbcl, Vnbcl, METAL.nbou, METAL.bou, Fyb)

        'sens du tri par contrainte croissante
        For i = 1 To nbcl
            ' Candidates are tried in file order. For example, with 4.6 giving tx 1.2 and 8.8
            ' giving 0.8 with no errors, 8.8 is selected.
            BouCls_Sel = Vnbcl(i).ClasBou
            Call VBOU_Get(0, BouCls_Sel)
            Call VBOU_verif(vbou)
            If vbou.tx < 1 And vbou.nberr = 0 Then Exit For
        Next
        Dim ol As Boolean
        ol = iniLoadForm : iniLoadForm = True
        ' The combo is set to the chosen class without recalculating, for the same reason as in
        ' Predim_DiaBou.
        Call iniIndexCmbVal(cmbBouCls, BouCls_Sel, -1)
        iniLoadForm = ol
    End Sub


End Class
