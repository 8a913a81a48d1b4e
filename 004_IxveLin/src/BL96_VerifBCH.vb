' Drives a Windows form that reads input values from its controls, runs BCH_Calcul on the BCH and
' BET records with V1, V2 and the optimisation flags, and shows the resulting RTF note in ED_rtf.
' Almost every control change ends in calcul, which rebuilds the whole note each time. The flag
' iniLoadForm must be True while controls are filled in bulk so that calcul exits at once, and it
' must be reset before the one calcul that should run. Settings go to the configuration under the
' nprg key on load and close, and xcmd handles commands for files, print, note and quit.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class BL96_VerifBCH

    ''' <summary>
    ''' Path of the last file loaded or saved; the save dialog offers it as the default name.
    ''' </summary>
    Dim fic As String

    ''' <summary>
    ''' Key for every configuration read and write in this form, and the filter label for the file
    ''' dialogs.
    ''' </summary>
    Const nprg As String = "ML_ATT96" ' Nom du programme ou DLL
    Const eprg As String = "BLF96" ' extension de fichier

    Private BCH As t_PiedBeche
    Private BET As t_PiedBeton

    Dim V1, V2 As Single

    Dim Optim_Lng As Boolean
    Dim Optim_Sec As Boolean
    Dim UseFlangeForV2 As Boolean

    ''' <summary>
    ''' Blocks the event handlers only while InitializeComponent runs; later bulk updates use
    ''' iniLoadForm instead.
    ''' </summary>
    Dim IsInitializing As Boolean ' Avoids unwanted events within the initializing

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    Private Sub chk_Ed_Don2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Ed_Don2.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub chk_Ed_Res2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Ed_Res2.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub chk_Optim_LNG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Optim_LNG.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' With length optimisation on, the length box is disabled because its value is not used as
        ' input.
        txtBCH_lng.Enabled = (chk_Optim_LNG.CheckState = System.Windows.Forms.CheckState.Unchecked)
        calcul()
    End Sub

    Private Sub chk_Optim_SEC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Optim_SEC.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub cmbBCH_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBCH_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub cmbSML_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSML_mat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub cmdSECTION_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub

    Private Sub imgSEC_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE.Click
        xcmd("SECTION_BECHE")
    End Sub

    Private Sub imgSEC_BECHE_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_Moins.Click
        ' DerButtonMouse is set by the MouseDown handler just before this Click, so a right click
        ' jumps to the first section and a left click steps back one.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : xcmd("SECTION_BECHE_PREM")
            Case e_MouseButton.LEFT : xcmd("SECTION_BECHE_PREC")
        End Select
    End Sub

    Private Sub imgSEC_BECHE_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_Moins.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division gives 1 for
        ' left and 2 for right.
        DerButtonMouse = eventArgs.Button \ (&H100000)
    End Sub

    Private Sub imgSEC_BECHE_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_PLUS.Click
        Select Case DerButtonMouse
            ' A right click jumps to the last section and a left click to the next one.
            Case e_MouseButton.RIGHT : xcmd("SECTION_BECHE_DERN")
            Case e_MouseButton.LEFT : xcmd("SECTION_BECHE_SUIV")
        End Select
    End Sub

    Private Sub ED_rtf_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ED_rtf.DoubleClick
        ' Passing False for UseQview always builds the full note before it is opened outside the
        ' form.
        calcul(1, False)
    End Sub

    Private Sub BL96_VerifBCH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Escape is character 27, the same value as Keys.Escape, so the key closes the form
            ' through the quit command.
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub BL96_VerifBCH_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, nprg)

        With ICO
            barOutilsInit(Me.imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(Me.imgNOTE, .imgNOTE, True, "")
            barOutilsAjout(Me.imgIMPR, .imgIMPR, False, "")
            barOutilsAjout(Me.imgLOAD, .imgOUVRIR, True, "")
            barOutilsAjout(Me.imgSAVE, .imgSAUVE, False, "")
            barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")
        End With

        ' Keeps calcul idle while defaults, configuration and controls are loaded. The calcul at
        ' the end of VBCH_aff also exits, because VBCH_aff restores this True value.
        iniLoadForm = True

        BCH_Data_Def(BCH, e_JType.T_ML_ATT96)
        BET_Data_Def(BET, e_JType.T_ML_ATT96)

        BCH_FormLoad(Me)

        BCH.titre = GCfgStr(nprg, "Titre", "", False)

        V1 = GcfgSng(nprg, "V1", 0)
        V2 = GcfgSng(nprg, "V2", 0)

        iniCHK(chk_Ed_Don2, GCfgInt(nprg, "ED_DON2", 0))
        iniCHK(chk_Ed_Res2, GCfgInt(nprg, "ED_RES2", 1))
        iniCHK(chk_Optim_LNG, GCfgInt(nprg, "Optim_LNG", 0))
        iniCHK(chk_Optim_SEC, GCfgInt(nprg, "Optim_SEC", 0))

        ' CShort(True) is -1, so the default -1 matches what VBCH_Get writes when the box is
        ' checked.
        iniCHK(chk_UseFlangeForV2, GCfgInt(nprg, "UseFlangeForV2", -1))

        With Me.cmb_Qview
            With .Items
                .Add("Note rapide")
                .Add("Note complète")
            End With
            ' Index 0 is the quick note. calcul uses it only when UseQview is True.
            .SelectedIndex = GCfgInt(nprg, "Qview", 0)
        End With

        VBCH_aff()

        iniLoadForm = False
        ' This is the first calcul that actually runs, after every control holds its value.
        calcul(0, True)

    End Sub

    Sub VBCH_aff()
        Dim bkpLoadForm As Boolean

        ' Saves the caller's flag so that a caller already in bulk load keeps calcul suppressed
        ' after this method returns.
        bkpLoadForm = iniLoadForm ' inhibition de l'initialisation du Form (empeche calcul occultes)
        iniLoadForm = True

        BCH_affi_val(Me, BCH)
        BET_affi_val(Me, BET)

        txtTITRE.Text = BCH.titre
        txtV1.Text = valEFP(V1, False)
        txtV2.Text = valEFP(V2, False)

        iniLoadForm = bkpLoadForm
        calcul()

    End Sub

    ''' <summary>
    ''' Copies the control values into BCH and BET. Unlike the other settings, UseFlangeForV2 is
    ''' written to the configuration on every call, not on close.
    ''' </summary>
    Sub VBCH_Get(Optional ByRef dia As Short = 0, Optional ByRef cls As Single = 0)
        UseFlangeForV2 = (chk_UseFlangeForV2.CheckState = System.Windows.Forms.CheckState.Checked)
        wcfgInt(nprg, "UseFlangeForV2", CShort(UseFlangeForV2))

        BCH_lire_val(Me, BCH, e_JType.T_ML_ATT96)

        BET_lire_val(Me, BET, e_JType.T_ML_ATT96)

        BCH.titre = txtTITRE.Text

    End Sub

    ''' <summary>
    ''' periph chooses the output after the note is shown in ED_rtf: 0 only shows it, 1 also opens
    ''' the file, and 2 also prints it. Qview is True only when UseQview is True and index 0 is
    ''' selected.
    ''' </summary>
    Sub calcul(Optional ByRef periph As Short = 0, Optional ByRef UseQview As Boolean = True)

        Dim RTFENGINE As RTFENGINECOMLib.GrRtfDocumentEngine
        Dim titre(20) As String
        Dim Qview As Boolean

        ' Edition

        If iniLoadForm Then Exit Sub

        RTFENGINE = New RTFENGINECOMLib.GrRtfDocumentEngine

        Dim bk_uRTF As Short
        Dim bk_auto As Short

        ' uRTF and RTF_AutoNumFile are shared flags. They are saved here and restored at L0 on
        ' both the normal path and the error path.
        bk_uRTF = uRTF : uRTF = True
        Nued = 0 ' Initialise les bonnes valeurs de npag et n°Note.

        bk_auto = RTF_AutoNumFile : RTF_AutoNumFile = False

        ' The error handler covers only the opening of the RTF document. On failure a message is
        ' shown and control resumes at L0, where the flags are restored.
        On Error GoTo L1
        Call Init_EdRTF(RTFENGINE, disc & "CalculBeche.RTF", "")
        On Error GoTo 0

        RTF_AutoNumFile = bk_auto

        Qview = False
        If UseQview Then Qview = (cmb_Qview.SelectedIndex = 0)


        '========================================================================
        '========================================================================

        Optim_Lng = (Me.chk_Optim_LNG.CheckState = System.Windows.Forms.CheckState.Checked)
        Optim_Sec = (Me.chk_Optim_SEC.CheckState = System.Windows.Forms.CheckState.Checked)

        VBCH_Get()

        BET_ini_nfo(BET, 0)

        ' V1 and V2 are taken from the text boxes on each run, so the values saved on close are
        ' those of the last calculation.
        V1 = Get_EFP(txtV1.Text)
        V2 = Get_EFP(txtV2.Text)

        '========================================================================
        '========================================================================

        BCH_calcul_ini(BCH)
        BCH_Calcul(BCH, BET, Optim_Lng, Optim_Sec, V1, V2, "", UseFlangeForV2)

        BCH_Ed(BCH, BET, RTFENGINE, chk_Ed_Don2.CheckState = System.Windows.Forms.CheckState.Checked, chk_Ed_Res2.CheckState = System.Windows.Forms.CheckState.Checked, Qview)

        RTFENGINE.CloseDocument(False)

        SetCurrentCursor(System.Windows.Forms.Cursors.Default)

        ED_rtf.LoadFile(RTFoutputFILE)

        Select Case periph
            Case 1
                MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                OpenNoteRTF(RTFoutputFILE)

            Case 2
                SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
                MainMESSAGE("Début de l'impression de " & RTFoutputFILE, False)
                RTFENGINE.PrintDocument(RTFoutputFILE)
                MainMESSAGE("Impression finie de " & RTFoutputFILE, False)
                SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        End Select

        ' When RTF_SavDerMnu is set, the output file is also passed to saveder.
        If RTF_SavDerMnu Then saveder(RTFoutputFILE)

L0:
        uRTF = bk_uRTF
        RTF_AutoNumFile = bk_auto

        SetCurrentCursor(System.Windows.Forms.Cursors.Default)

        On Error GoTo 0
        Exit Sub
L1:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Note au format RTF impossible", MsgBoxStyle.OkOnly, "Edition au format RTF")
        Resume L0

    End Sub

    Private Sub BL96_VerifBCH_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If IsInitializing Then Exit Sub

        ' Sizes ED_rtf to run from its own left and top edges to the form's right and bottom
        ' edges. At 15 twips per pixel, a width of 800 px and a left of 10 px give 11850 twips, so
        ' the width becomes 790 px.
        Dim ww As Single = PixelsToTwipsX(Me.Width) - PixelsToTwipsX(Me.ED_rtf.Left)
        Dim wh As Single = PixelsToTwipsY(Me.Height) - PixelsToTwipsY(Me.ED_rtf.Top)

        ' Below 100 twips the size is left unchanged, so a very small form never sets a zero or
        ' negative size.
        If ww > 100 Then
            ED_rtf.Width = CInt(TwipsToPixelsX(ww))
        End If
        If wh > 100 Then
            ED_rtf.Height = CInt(TwipsToPixelsY(wh))
        End If

    End Sub

    Private Sub BL96_VerifBCH_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Most settings are saved here on close. CShort of a Boolean stores -1 or 0.
        SetupFormSave(Me, nprg)
        WCfgStr(nprg, "Titre", BCH.titre, False)

        wcfgInt(nprg, "Optim_SEC", CShort(Optim_Sec))
        wcfgInt(nprg, "Optim_LNG", CShort(Optim_Lng))

        WcfgSng(nprg, "V1", V1)
        WcfgSng(nprg, "V2", V2)

        wcfgInt(nprg, "ED_DON2", CShort(chk_Ed_Don2.CheckState))
        wcfgInt(nprg, "ED_RES2", CShort(chk_Ed_Res2.CheckState))
        wcfgInt(nprg, "Qview", CShort(cmb_Qview.SelectedIndex))

        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHM("att96_verifBCH", "FRA_MEL_ATT_tools")
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd("IMPRIMER")
    End Sub

    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        xcmd("OUVRIR")
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd("EDITER")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub

    Sub xcmd(ByRef c As String)
        Dim k As String
        Select Case c
            Case "ENREG_SOUS"
                ' Main_ShowSave returns an empty string when nothing is chosen, so k > "" saves
                ' only when a name is returned.
                k = Main_ShowSave(fic, "ML_ATT96|*.BLF96", eprg, "", "")
                If k > "" Then TOOL96_Save(k)

            Case "OUVRIR"
                k = Main_ShowOpen("ML_ATT96|*.BLF96", eprg, "", "", disc, "", False, False)
                If k > "" Then
                    TOOL96_Load(k)
                    ' The checkboxes are set from the loaded flags under iniLoadForm. Their
                    ' handlers then call calcul, which exits, and VBCH_aff shows the values and
                    ' runs a single calcul.
                    iniLoadForm = True
                    iniCHK(chk_Optim_SEC, CShort(Optim_Sec))
                    iniCHK(chk_Optim_LNG, CShort(Optim_Lng))
                    iniLoadForm = False
                    VBCH_aff()
                End If

            Case "IMPRIMER" : calcul(2, False)
            Case "EDITER" : calcul(1, False)
            Case "QUITTER" : Me.Close()

            Case Else
                ' Any other command, including the section navigation commands, goes to BCH_xcmd,
                ' and the note is rebuilt only when that call returns True.
                If BCH_xcmd(c, Me) Then calcul()
        End Select
    End Sub

    Sub TOOL96_Load(ByRef f As String)

        Dim c As String
        Dim k As Short

        Dim VP(10) As String
        Dim VL(10) As Single

        k = FreeFile()
        FileOpen(k, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try

        ' The first line is the header that WriteHeader writes in TOOL96_Save, and the second line
        ' is the title.
        c = LineInput(k) ' 1ère ligne ignorée

        BCH.titre = LineInput(k)

        Do While Not EOF(k)
            LectDecode(k, True, False)

            ' Lines whose first token starts with an apostrophe are skipped. Tokens with the
            ' prefix BCH. or BET. are handed to BCH_Load or BET_Load, and the remaining keys set
            ' V1, V2 and the two flags.
            If StrLeft(xac(1), "'", False) Then
            ElseIf wStrLeft(xac(1), "BCH.") Then
                BCH_Load(BCH)
            ElseIf wStrLeft(xac(1), "BET.") Then
                BET_Load(BET)
            Else
                Select Case xac(1)
                    Case ""
                    Case "V1" : V1 = xas(2)
                    Case "V2" : V2 = xas(2)
                    Case "OPTIM_SEC" : Optim_Sec = xai(2)
                    Case "OPTIM_LNG" : Optim_Lng = xai(2)
                End Select
            End If

        Loop
        Finally
            ' Finally closes the file even if a read fails. In that case fic is not updated,
            ' because the exception skips the next line.
            FileClose(k)
        End Try
        fic = f
    End Sub

    Sub TOOL96_Save(ByRef f As String)
        Dim k As Short

        k = FreeFile()
        FileOpen(k, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        WriteHeader(k, "")

        PrintLine(k, BCH.titre)

        ' Writes the same key order that TOOL96_Load reads. CInt of a flag writes -1 for True and
        ' 0 for False.
        PrintLine(k, "V1   " & ChgComma(CStr(V1), "", "", "", "", "", ""))
        PrintLine(k, "V2   " & ChgComma(CStr(V2), "", "", "", "", "", ""))
        PrintLine(k, "Optim_SEC " & CInt(Optim_Sec))
        PrintLine(k, "Optim_LNG " & CInt(Optim_Lng))

        BCH_save(k, BCH)

        BET_save(k, BET)

        FileClose(k)
        fic = f
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd("ENREG_SOUS")
    End Sub

    Private Sub imgSEC_BECHE_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_PLUS.MouseDown
        DerButtonMouse = eventArgs.Button \ (&H100000)
    End Sub

    Private Sub txtBCH_lng_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBCH_lng.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub txtTITRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTITRE.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub txtV1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtV1.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub txtV2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtV2.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub chk_UseFlangeForV2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_UseFlangeForV2.CheckedChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub

    Private Sub cmb_Qview_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Qview.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
End Class
