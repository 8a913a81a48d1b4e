Option Strict Off
Option Explicit On
''' <summary>
''' Options\Environnement: shows and writes the INI keys that init_données_prog (ENVIRON, MOUSE,
''' USE.FONT.WINDOWS, AFF.NOTAS.FONT.*, ENVIRON.MNUDER.*, CALCULER_FIC_DER, OpenData_OnFileByCmdLine,
''' Open01by07, DEFAUT_SETTINGS), ico_Gcfg (ICO_*), BL01_Load_Cfg (AlwaysSaveBL01_ForAS) and
''' AD_LoadCfg (ML_ATT.AD/ONSAVE_NOTE) read.
''' </summary>
Partial Friend Class ENVIRONT

    ''' <summary>
    ''' Shows the environment options and, on validation, stores them back both in the program's
    ''' global settings and in the INI file. On load, affi_environ copies the current globals into
    ''' the controls; VALIDER runs recup_environ, which reads the controls back into the same
    ''' globals, writes each key and then calls ico_Gcfg. QUITTER and Escape close without touching
    ''' any global or key. Closing by either path saves the window layout and the last open tab.
    ''' iniSS makes the last tab be restored only on the first activation after each opening, and
    ''' closing clears it again.
    ''' </summary>
    Dim iniSS As Boolean
    ''' <summary>
    ''' Working copy of Nota_Font that the font dialog edits. It reaches Nota_Font only in
    ''' recup_environ, so a font chosen and then left with QUITTER is discarded.
    ''' </summary>
    Dim FontNota As t_Font

    ''' <summary>The icon groups of the Interface tab, in the order of cmbICO.</summary>
    Private Function GroupesICO() As System.Windows.Forms.GroupBox()
        ' The array index is compared with cmbICO.SelectedIndex, so this order must match the 13
        ' items that affi_environ adds to cmbICO. A new group needs an item at the same position.
        Return New System.Windows.Forms.GroupBox() {frmICO_OPEN, frmICO_DISP, frmICO_NOTE, _
            frmICO_PROPSAV, frmICO_PROPSAV_AD, frmICO_PROPSAV_MP, frmICO_PROPSAV_AS, _
            frmICO_PROPQUIT, frmICO_PROPQUIT_AD, frmICO_PROPQUIT_MP, frmICO_PROPQUIT_AS, _
            frmICO_PROPDISP, frmICO_PROPNOTE}
    End Function

    ''' <summary>
    ''' Any other string does nothing, so a misspelt command neither saves nor closes.
    ''' </summary>
    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "QUITTER"
                Me.Close()
            Case "VALIDER"
                ' Values are saved before closing; QUITTER closes without saving them.
                recup_environ()
                Me.Close()
        End Select
    End Sub

    Private Sub ENVIRONT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")
        barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
        ' Filling the controls from the globals on every load makes the form open on the settings
        ' in force, never on edits abandoned with QUITTER.
        affi_environ()
    End Sub

    Private Sub ENVIRONT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires again whenever the form regains focus, for example after the modal
        ' BL_AFFC dialog closes. The flag keeps those later activations from switching the tab
        ' back to the saved one.
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
            iniSS = True
        End If
    End Sub

    Private Sub ENVIRONT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape takes the QUITTER path, so pending edits are dropped.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then cmd("QUITTER")
    End Sub

    Private Sub ENVIRONT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Layout and tab are saved on every close, whether the values were validated or not.
        ' Clearing iniSS lets the next opening restore the tab again.
        SetupFormSave(Me, "")
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the nbre + 1 entries 0..nbre, so the item index equals the enum value. A stored value
    ''' outside that range, such as TabFic + 1 for OPEN, is shown as entry 0. genre must be one of
    ''' the five strings handled; with any other the list stays empty.
    ''' </summary>
    Private Sub iniCmbIco(ByVal cmb As System.Windows.Forms.ComboBox, ByVal nbre As Short, ByVal valeur As Short, ByVal genre As String)
        Dim i As Short
        With cmb
            .Items.Clear()
            ' The item index is the enum value that ico_Gcfg reads back.
            For i = 0 To nbre
                Select Case genre
                    Case "OPEN" : .Items.Add(IcoOPEN_ToolTipText_sub(i))
                    Case "SAVE" : .Items.Add(icoPROPSAVE_ToolTipText_sub(i))
                    Case "QUIT" : .Items.Add(icoPROPQUIT_ToolTipText_sub(i))
                    Case "DISP" : .Items.Add(icoPROPDISP_ToolTipText_sub(i))
                    Case "NOTE" : .Items.Add(icoNOTE_ToolTipText_sub(i))
                End Select
            Next
            If 0 <= valeur And valeur <= nbre Then .SelectedIndex = valeur Else .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Only Checked or Unchecked is ever set, so CheckState is never left Indeterminate here.
    ''' </summary>
    Private Sub chk(ByVal c As System.Windows.Forms.CheckBox, ByVal v As Boolean)
        c.CheckState = IIf(v, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
    End Sub

    Private Sub affi_environ()
        Dim i As Short
        '------------------------------------------------------------------- Divers
        chk(chkNoMsgDefGraph, No_Msg_Definition_Minimale)
        chk(chkLock_ML_val, BL_Lock_ValPTQ)
        chk(chkOpenData_OnMnuNew, OpenData_OnMnuNew)
        chk(chkOpenData_OnFileByCmdLine, OpenData_OnFileByCmdLine)
        chk(chk_Open01by07, Open01by07)
        chk(chk_AlwaysSaveBL01_ForAS, AlwaysSaveBL01_ForAS)
        '------------------------------------------------------------------- Dessins
        ' Double click on the drawing, left (DS1) and right (DS3) button: the values graph_DoubleClick
        ' tests, 0 main display options, 1 properties, 2 secondary display options.
        For Each cmb As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {cmb_Fond_DS1, cmb_Fond_DS3}
            cmb.Items.Clear()
            cmb.Items.Add(icoPROPDISP_ToolTipText_sub(e_icoPROPDISP.OptionsP))
            cmb.Items.Add(MsgNum("#-609#", False))
            cmb.Items.Add(icoPROPDISP_ToolTipText_sub(e_icoPROPDISP.OptionsS))
        Next
        ' A stored value outside 0..2 is shown as entry 0, the main display options.
        cmb_Fond_DS1.SelectedIndex = IIf(0 <= DS1_Screen And DS1_Screen <= 2, DS1_Screen, 0)
        cmb_Fond_DS3.SelectedIndex = IIf(0 <= DS3_Screen And DS3_Screen <= 2, DS3_Screen, 0)
        chk(chkUseFont, UseWinFont)
        ' Works on a copy so that changes stay local until VALIDER.
        FontNota = Nota_Font
        affi_FontNota()
        '------------------------------------------------------------------- Interface
        iniCmbIco(cmbIcoOPEN_S1, e_icoOPEN.TabFic, S1_icoOPEN, "OPEN")
        iniCmbIco(cmbIcoOPEN_S2, e_icoOPEN.TabFic, S2_icoOPEN, "OPEN")
        iniCmbIco(cmbIcoOPEN_S3, e_icoOPEN.TabFic, S3_icoOPEN, "OPEN")
        iniCmbIco(cmbIcoDISP_S1, e_icoPROPDISP.TPL_open, S1_icoDISP, "DISP")
        iniCmbIco(cmbIcoDISP_S2, e_icoPROPDISP.TPL_open, S2_icoDISP, "DISP")
        iniCmbIco(cmbIcoDISP_S3, e_icoPROPDISP.TPL_open, S3_icoDISP, "DISP")
        iniCmbIco(cmbIcoNOTE_S1, e_icoNOTE.EXCEL, S1_icoNOTE, "NOTE")
        iniCmbIco(cmbIcoNOTE_S2, e_icoNOTE.EXCEL, S2_icoNOTE, "NOTE")
        iniCmbIco(cmbIcoNOTE_S3, e_icoNOTE.EXCEL, S3_icoNOTE, "NOTE")
        iniCmbIco(cmbIcoPROPSAVE_S1, e_icoPROPSAVE.SendTo, S1_icoPROPSAVE, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_S2, e_icoPROPSAVE.SendTo, S2_icoPROPSAVE, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_S3, e_icoPROPSAVE.SendTo, S3_icoPROPSAVE, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AD_S1, e_icoPROPSAVE.SendTo, S1_icoPROPSAVE_AD, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AD_S2, e_icoPROPSAVE.SendTo, S2_icoPROPSAVE_AD, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AD_S3, e_icoPROPSAVE.SendTo, S3_icoPROPSAVE_AD, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_MP_S1, e_icoPROPSAVE.SendTo, S1_icoPROPSAVE_MP, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_MP_S2, e_icoPROPSAVE.SendTo, S2_icoPROPSAVE_MP, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_MP_S3, e_icoPROPSAVE.SendTo, S3_icoPROPSAVE_MP, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AS_S1, e_icoPROPSAVE.SendTo, S1_icoPROPSAVE_AS, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AS_S2, e_icoPROPSAVE.SendTo, S2_icoPROPSAVE_AS, "SAVE")
        iniCmbIco(cmbIcoPROPSAVE_AS_S3, e_icoPROPSAVE.SendTo, S3_icoPROPSAVE_AS, "SAVE")
        iniCmbIco(cmbIcoPROPQUIT_S1, e_icoPROPQUIT.UTI, S1_icoPROPQUIT, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_S2, e_icoPROPQUIT.UTI, S2_icoPROPQUIT, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_S3, e_icoPROPQUIT.UTI, S3_icoPROPQUIT, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AD_S1, e_icoPROPQUIT.UTI, S1_icoPROPQUIT_AD, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AD_S2, e_icoPROPQUIT.UTI, S2_icoPROPQUIT_AD, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AD_S3, e_icoPROPQUIT.UTI, S3_icoPROPQUIT_AD, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_MP_S1, e_icoPROPQUIT.UTI, S1_icoPROPQUIT_MP, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_MP_S2, e_icoPROPQUIT.UTI, S2_icoPROPQUIT_MP, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_MP_S3, e_icoPROPQUIT.UTI, S3_icoPROPQUIT_MP, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AS_S1, e_icoPROPQUIT.UTI, S1_icoPROPQUIT_AS, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AS_S2, e_icoPROPQUIT.UTI, S2_icoPROPQUIT_AS, "QUIT")
        iniCmbIco(cmbIcoPROPQUIT_AS_S3, e_icoPROPQUIT.UTI, S3_icoPROPQUIT_AS, "QUIT")
        iniCmbIco(cmbIcoPROPDISP_S1, e_icoPROPDISP.TPL_open, S1_icoPROPDISP, "DISP")
        iniCmbIco(cmbIcoPROPDISP_S2, e_icoPROPDISP.TPL_open, S2_icoPROPDISP, "DISP")
        iniCmbIco(cmbIcoPROPDISP_S3, e_icoPROPDISP.TPL_open, S3_icoPROPDISP, "DISP")
        iniCmbIco(cmbIcoPROPNOTE_S1, e_icoNOTE.EXCEL, S1_icoPROPNOTE, "NOTE")
        iniCmbIco(cmbIcoPROPNOTE_S2, e_icoNOTE.EXCEL, S2_icoPROPNOTE, "NOTE")
        iniCmbIco(cmbIcoPROPNOTE_S3, e_icoNOTE.EXCEL, S3_icoPROPNOTE, "NOTE")
        ' One entry per group of GroupesICO: the icon, then the caller for the per-caller sets.
        With cmbICO
            .Items.Clear()
            .Items.Add(MsgNum("#-497#", False))
            .Items.Add(MsgNum("#-501#", False))
            .Items.Add("Note")
            .Items.Add(MsgNum("#-609#", False))
            .Items.Add(MsgNum("#-609#", False) & " (AD)")
            .Items.Add(MsgNum("#-609#", False) & " (MP)")
            .Items.Add(MsgNum("#-609#", False) & " (AS)")
            .Items.Add(MsgNum("#-591#", False))
            .Items.Add(MsgNum("#-591#", False) & " (AD)")
            .Items.Add(MsgNum("#-591#", False) & " (MP)")
            .Items.Add(MsgNum("#-591#", False) & " (AS)")
            .Items.Add(MsgNum("#-609# #-501#", False))
            .Items.Add(MsgNum("#-609# Notes", False))
            ' Clear first drops the index to -1 and this sets it to 0. The resulting
            ' SelectedIndexChanged shows only the first group.
            .SelectedIndex = 0
        End With
        chk(chkMnuDer_FicAff, MnuDer_FicAFF)
        chk(chkMnuDer_FicBLF, MnuDer_FicBLF)
        chk(chkMnuDer_FicUTI, MnuDer_FicUTI)
        chk(chkCalculerFicDer, CalculerFicDer)
        ' Run after the three recent-file boxes are set, so the enabled state matches the loaded
        ' values before any CheckStateChanged handler is involved.
        MnuDer_Enabled()
        ' ONSAVE_NOTE: 0 no note, 1 TXT note, 2 RTF note (BL_SaveATT).
        With cmbAD_onSAVE_Note
            .Items.Clear()
            .Items.Add(icoNOTE_ToolTipText_sub(e_icoNOTE.Nul))
            .Items.Add("TXT")
            .Items.Add("RTF")
            .SelectedIndex = IIf(0 <= AD_onSAVE_Note And AD_onSAVE_Note <= 2, AD_onSAVE_Note, 0)
        End With
        ' Index = HASP_Module.e_Called, the caller simulated when none is given on the command line.
        With cmb_DefaultSettings
            .Items.Clear()
            For i = HASP_Module.e_Called.CalledBy_None To HASP_Module.e_Called.CalledBy_AD
                ' Mid from character 10 drops the nine characters of "CalledBy_", so CalledBy_AD
                ' is listed as "AD". CalledBy_None shows the "none" icon text instead. Item
                ' positions equal the enum values only while the members from CalledBy_None to
                ' CalledBy_AD are consecutive from 0.
                .Items.Add(IIf(i = HASP_Module.e_Called.CalledBy_None, icoNOTE_ToolTipText_sub(e_icoNOTE.Nul), Mid(CType(i, HASP_Module.e_Called).ToString(), 10)))
            Next
            .SelectedIndex = IIf(0 <= DefaultCalledSimulation And DefaultCalledSimulation <= HASP_Module.e_Called.CalledBy_AD, DefaultCalledSimulation, 0)
        End With
    End Sub

    Private Sub affi_FontNota()
        With FontNota
            ' The label always shows the name and size, even when they are empty or 0.
            lblNotaFont.Text = Trim(.Name) & " " & .size
            ' A font is built only from a non-empty name and a positive size; otherwise the label
            ' keeps its previous font. The flags are combined by Or, so bold and italic give Bold
            ' Or Italic.
            If Trim(.Name) > "" And .size > 0 Then
                lblNotaFont.Font = New System.Drawing.Font(Trim(.Name), CSng(.size), _
                    CType(IIf(.bold, System.Drawing.FontStyle.Bold, 0) Or IIf(.italic, System.Drawing.FontStyle.Italic, 0) Or IIf(.Underline, System.Drawing.FontStyle.Underline, 0), System.Drawing.FontStyle))
            End If
        End With
    End Sub

    Private Function ico3(ByVal c1 As System.Windows.Forms.ComboBox, ByVal c2 As System.Windows.Forms.ComboBox, ByVal c3 As System.Windows.Forms.ComboBox) As String
        ' The three values as ico_Gcfg reads them back: left, middle, right.
        Return CStr(System.Math.Max(c1.SelectedIndex, 0)) & " " & CStr(System.Math.Max(c2.SelectedIndex, 0)) & " " & CStr(System.Math.Max(c3.SelectedIndex, 0))
    End Function

    Private Sub recup_environ()
        '------------------------------------------------------------------- Divers
        No_Msg_Definition_Minimale = CShort(chkNoMsgDefGraph.CheckState = System.Windows.Forms.CheckState.Checked)
        BL_Lock_ValPTQ = CShort(chkLock_ML_val.CheckState = System.Windows.Forms.CheckState.Checked)
        OpenData_OnMnuNew = CShort(chkOpenData_OnMnuNew.CheckState = System.Windows.Forms.CheckState.Checked)
        WCfgStr(Prog, "ENVIRON", CStr(No_Msg_Definition_Minimale) & " " & CStr(OpenData_OnMnuNew) & " " & CStr(BL_Lock_ValPTQ), False)
        OpenData_OnFileByCmdLine = (chkOpenData_OnFileByCmdLine.CheckState = System.Windows.Forms.CheckState.Checked)
        WCfgStr(Prog, "OpenData_OnFileByCmdLine", CStr(CShort(OpenData_OnFileByCmdLine)), False)
        Open01by07 = (chk_Open01by07.CheckState = System.Windows.Forms.CheckState.Checked)
        WCfgStr(Prog, "Open01by07", CStr(CShort(Open01by07)), False)
        AlwaysSaveBL01_ForAS = (chk_AlwaysSaveBL01_ForAS.CheckState = System.Windows.Forms.CheckState.Checked)
        ' This key goes under the ML_ATT01 section rather than Prog's.
        WCfgStr("ML_ATT01", "AlwaysSaveBL01_ForAS", CStr(CShort(AlwaysSaveBL01_ForAS)), False)
        '------------------------------------------------------------------- Dessins
        DS1_Screen = System.Math.Max(cmb_Fond_DS1.SelectedIndex, 0)
        DS3_Screen = System.Math.Max(cmb_Fond_DS3.SelectedIndex, 0)
        WCfgStr(Prog, "MOUSE", CStr(DS1_Screen) & " " & CStr(DS3_Screen), False)
        UseWinFont = (chkUseFont.CheckState = System.Windows.Forms.CheckState.Checked)
        wcfgInt(Prog, "USE.FONT.WINDOWS", CShort(UseWinFont))
        ' The dialog's choice becomes the program font only here, at validation.
        Nota_Font = FontNota
        With Nota_Font
            WCfgStr(Prog, "AFF.NOTAS.FONT.VALUES", CStr(.size) & " " & CStr(CShort(.bold)) & " " & CStr(CShort(.italic)) & " " & CStr(CShort(.Underline)), False)
            WCfgStr(Prog, "AFF.NOTAS.FONT.NAME", .Name, True)
        End With
        '------------------------------------------------------------------- Interface
        WCfgStr(Prog, "ICO_OPEN", ico3(cmbIcoOPEN_S1, cmbIcoOPEN_S2, cmbIcoOPEN_S3), False)
        WCfgStr(Prog, "ICO_DISP", ico3(cmbIcoDISP_S1, cmbIcoDISP_S2, cmbIcoDISP_S3), False)
        WCfgStr(Prog, "ICO_NOTE", ico3(cmbIcoNOTE_S1, cmbIcoNOTE_S2, cmbIcoNOTE_S3), False)
        WCfgStr(Prog, "ICO_PROPSAVE", ico3(cmbIcoPROPSAVE_S1, cmbIcoPROPSAVE_S2, cmbIcoPROPSAVE_S3), False)
        WCfgStr(Prog, "ICO_PROPSAVE_AD", ico3(cmbIcoPROPSAVE_AD_S1, cmbIcoPROPSAVE_AD_S2, cmbIcoPROPSAVE_AD_S3), False)
        WCfgStr(Prog, "ICO_PROPSAVE_MP", ico3(cmbIcoPROPSAVE_MP_S1, cmbIcoPROPSAVE_MP_S2, cmbIcoPROPSAVE_MP_S3), False)
        WCfgStr(Prog, "ICO_PROPSAVE_AS", ico3(cmbIcoPROPSAVE_AS_S1, cmbIcoPROPSAVE_AS_S2, cmbIcoPROPSAVE_AS_S3), False)
        WCfgStr(Prog, "ICO_PROPQUIT", ico3(cmbIcoPROPQUIT_S1, cmbIcoPROPQUIT_S2, cmbIcoPROPQUIT_S3), False)
        WCfgStr(Prog, "ICO_PROPQUIT_AD", ico3(cmbIcoPROPQUIT_AD_S1, cmbIcoPROPQUIT_AD_S2, cmbIcoPROPQUIT_AD_S3), False)
        WCfgStr(Prog, "ICO_PROPQUIT_MP", ico3(cmbIcoPROPQUIT_MP_S1, cmbIcoPROPQUIT_MP_S2, cmbIcoPROPQUIT_MP_S3), False)
        WCfgStr(Prog, "ICO_PROPQUIT_AS", ico3(cmbIcoPROPQUIT_AS_S1, cmbIcoPROPQUIT_AS_S2, cmbIcoPROPQUIT_AS_S3), False)
        WCfgStr(Prog, "ICO_PROPDISP", ico3(cmbIcoPROPDISP_S1, cmbIcoPROPDISP_S2, cmbIcoPROPDISP_S3), False)
        WCfgStr(Prog, "ICO_PROPNOTE", ico3(cmbIcoPROPNOTE_S1, cmbIcoPROPNOTE_S2, cmbIcoPROPNOTE_S3), False)
        ' Reads the ICO_* keys back into the S*_ico* sets and rebuilds the main window tooltips.
        ico_Gcfg()
        MnuDer_FicAFF = (chkMnuDer_FicAff.CheckState = System.Windows.Forms.CheckState.Checked)
        MnuDer_FicBLF = (chkMnuDer_FicBLF.CheckState = System.Windows.Forms.CheckState.Checked)
        MnuDer_FicUTI = (chkMnuDer_FicUTI.CheckState = System.Windows.Forms.CheckState.Checked)
        wcfgInt(Prog, "ENVIRON.MNUDER.BLG", CShort(MnuDer_FicAFF))
        wcfgInt(Prog, "ENVIRON.MNUDER.BLF", CShort(MnuDer_FicBLF))
        wcfgInt(Prog, "ENVIRON.MNUDER.UTI", CShort(MnuDer_FicUTI))
        CalculerFicDer = (chkCalculerFicDer.CheckState = System.Windows.Forms.CheckState.Checked)
        WCfgStr(Prog, "CALCULER_FIC_DER", CStr(CShort(CalculerFicDer)), False)
        ' An empty selection falls back to 0, no note. The value is written under the ML_ATT.AD
        ' section.
        AD_onSAVE_Note = System.Math.Max(cmbAD_onSAVE_Note.SelectedIndex, 0)
        wcfgInt("ML_ATT.AD", "ONSAVE_NOTE", AD_onSAVE_Note)
        ' The saved index is taken directly as the e_Called value, as in affi_environ.
        DefaultCalledSimulation = System.Math.Max(cmb_DefaultSettings.SelectedIndex, 0)
        wcfgInt(Prog, "DEFAUT_SETTINGS", DefaultCalledSimulation)
    End Sub

    ''' <summary>"Run the calculation" applies to the joint and result files reopened from the
    ''' recent-files menu, so it is offered only while one of those kinds is listed there.</summary>
    Private Sub MnuDer_Enabled()
        ' Disabling the box leaves its state unchanged, and recup_environ still saves it whatever
        ' Enabled is.
        chkCalculerFicDer.Enabled = (chkMnuDer_FicBLF.CheckState = System.Windows.Forms.CheckState.Checked) _
                                 Or (chkMnuDer_FicUTI.CheckState = System.Windows.Forms.CheckState.Checked)
    End Sub

    Private Sub chkMnuDer_FicBLF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMnuDer_FicBLF.CheckStateChanged
        MnuDer_Enabled()
    End Sub

    Private Sub chkMnuDer_FicUTI_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMnuDer_FicUTI.CheckStateChanged
        MnuDer_Enabled()
    End Sub

    Private Sub cmbICO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbICO.SelectedIndexChanged
        ' The groups share one place on the tab; only the chosen one is shown.
        Dim g() As System.Windows.Forms.GroupBox = GroupesICO()
        ' With an index of -1, for example while the list is being cleared, every group is hidden.
        For i As Integer = 0 To g.Length - 1
            g(i).Visible = (i = cmbICO.SelectedIndex)
        Next
    End Sub

    Private Sub lblNotaFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblNotaFont.Click
        ' The dialog opens on the font the label shows. Cancelling leaves FontNota untouched.
        dFont.Font = lblNotaFont.Font
        If dFont.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        With FontNota
            .Name = dFont.Font.Name
            ' Math.Round rounds halves to even, so 10.5 points gives 10 and 11.5 gives 12. The cap
            ' at 255 keeps CByte from overflowing.
            .size = CByte(System.Math.Min(System.Math.Round(dFont.Font.SizeInPoints), 255))
            .bold = dFont.Font.Bold
            .italic = dFont.Font.Italic
            .Underline = dFont.Font.Underline
        End With
        affi_FontNota()
    End Sub

    Private Sub cmdENCAS_fenCTRL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdENCAS_fenCTRL.Click
        BL_AFFC.ShowDialog(Me)
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        cmd("VALIDER")
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("ENVIRON", "")
    End Sub
End Class
