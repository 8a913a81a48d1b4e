' Collects the options for RTF report output (paper size and orientation, margins, headers and
' footers, logo, notation style, slope unit and one display unit per physical quantity) and writes
' each one to the configuration through wCfgStr or wcfgInt. xcmd is the single command dispatcher.
' The keyboard, the toolbar images and the macro playback loop in the Activated handler all reach
' it. It shares the ExitSub flag with that loop so the loop stops once the form has closed. Load
' fills the controls from the global settings while iniLoadForm is True, and Affi_Unit is called
' under the same flag whenever a .MLU unit file is loaded.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class RTF_Options
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each command is first logged through his. LOAD_MLU and the LOADSTD branch only set sfile and
    ''' fall through to the shared load block at the end. SAVE_MLU and DLLPATH_RTF return early.
    ''' VALIDER and QUITTER close the form and set ExitSub.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim k As String
        Dim sfile As String
        Dim oldIniLoadForm As Boolean
        k = "CMD " & c
        his(k, False, False)
        ' The LOADSTD branch builds a .MLU path under dSTANDARD from the command text and then
        ' empties c. Because c is ByRef, the caller's variable is cleared too. This branch leaves
        ' ExitSub as it was.
        If wStrLeft(c, "LOADSTD.") Then
            sfile = dSTANDARD & c & ".MLU"
            c = ""
        Else
            ' ExitSub is reset before every other command, so only VALIDER and QUITTER leave it
            ' True.
            ExitSub = False
            Select Case c
                Case "DLLPATH_RTF"
                    MsgBox(RTF_DLLpath, , "Localisation DLL RTF")
                    Exit Sub
                Case "LOAD_MLU"
                    sfile = Main_ShowOpen_MLU()
                Case "SAVE_MLU"
                    sfile = Main_ShowSave_MLU()
                    ' A cancelled dialog gives an empty name, which is not greater than "", so
                    ' nothing is saved.
                    If sfile > "" Then
                        ' valide_unit runs first so that the unit structures and the ED_UNIT_ keys
                        ' match the current combo selections before Save_MLU writes the file.
                        valide_unit()
                        Save_MLU(sfile)
                    End If
                    Exit Sub
                Case "VALIDER"
                    typunitpente = cmbPENTE.SelectedIndex
                    wCfgStr("UNITE", "PENTES", CStr(typunitpente), False)
                    Dim pNotations As Short
                    pNotations = RTF_Notations
                    RTF_Notations = cmb_Notations.SelectedIndex
                    wcfgInt("MELODY", "RTF_Notations", RTF_Notations)
                    ' Ini_Notations is called only when the notation index actually changed.
                    If pNotations <> RTF_Notations Then Ini_Notations()
                    RTF_AutoNumFile = (chkAutoNumFile.CheckState = CheckState.Checked)
                    RTF_SavDerMnu = (chkSavDerMnu.CheckState = CheckState.Checked)
                    ' CShort(True) is -1 in VB, so these flags are stored as -1 or 0. Load
                    ' reverses this with Math.Abs, which turns -1 into CheckState.Checked (1).
                    wcfgInt(Prog, "RTF_AutoNumFile", CShort(RTF_AutoNumFile))
                    wcfgInt(Prog, "RTF_SavDerMnu", CShort(RTF_SavDerMnu))
                    EdSavMisePage = (chk_Sav_MisePage.CheckState = CheckState.Checked)
                    WCfgStr(Prog, "ED_SAV_PAGE_OPTIONS", CStr(CShort(EdSavMisePage)), False)
                    Ed_STP_auto = (chk_STP_AUTO.CheckState = CheckState.Checked)
                    WCfgStr(Prog, "ED_STP_AUTO", CStr(CShort(Ed_STP_auto)), False)
                    RTF_module.Ed_Unit = CShort(chk_Unit.CheckState = CheckState.Checked)
                    WCfgStr(Prog, "ED_UNIT", CStr(RTF_module.Ed_Unit), False)
                    ' Only indices 0 and 1 are mapped, so any other index keeps the previous
                    ' RTF_PaperSize.
                    Select Case cmbPapier_Taille.SelectedIndex
                        Case 0 : RTF_PaperSize = gr.GrRtfEnginePaperSizeA4
                        Case 1 : RTF_PaperSize = gr.GrRtfEnginePaperSizeA3
                    End Select
                    RTF_Landscape = (cmbPapier_Orientation.SelectedIndex = 1)
                    ' The value is stored as "orientation size"; landscape writes "-1 " followed
                    ' by the size constant, portrait writes "0 ".
                    wCfgStr("MELODY", "ED_PAPIER", CStr(CShort(RTF_Landscape)) & " " & CStr(RTF_PaperSize), False)
                    RTF_LeftMargin = caltxt(txtLeftMargin.Text, True, False)
                    RTF_RightMargin = caltxt(txtRightMargin.Text, True, False)
                    RTF_BottomMargin = caltxt(txtBottomMargin.Text, True, False)
                    RTF_TopMargin = caltxt(txtTopMargin.Text, True, False)
                    ' The margins go into one space-separated value in the order left, right,
                    ' bottom, top.
                    wCfgStr("MELODY", "ED_MARGES", RTF_LeftMargin & " " & RTF_RightMargin & " " & RTF_BottomMargin & " " & RTF_TopMargin, False)
                    RTF_module.CentralHeader = cmbCentralHeader.Text
                    wCfgStr("MELODY", "ED_HEADER.CENTRAL", RTF_module.CentralHeader, False)
                    RTF_module.LeftHeader = cmbLeftHeader.Text
                    wCfgStr("MELODY", "ED_HEADER.LEFT", RTF_module.LeftHeader, False)
                    RTF_module.RightHeader = cmbRightHeader.Text
                    wCfgStr("MELODY", "ED_HEADER.RIGHT", RTF_module.rightheader, False)
                    RTF_module.leftfooter = cmbLeftFooter.Text
                    wCfgStr("MELODY", "ED_FOOTER.LEFT", RTF_module.leftfooter, False)
                    RTF_module.CentralFooter = cmbCentralFooter.Text
                    wCfgStr("MELODY", "ED_FOOTER.CENTRAL", RTF_module.CentralFooter, False)
                    RTF_module.RightFooter = cmbRightFooter.Text
                    wCfgStr("MELODY", "ED_FOOTER.RIGHT", RTF_module.rightfooter, False)
                    RTF_LeftHeader_LogoTyp = cmbLogo.SelectedIndex
                    wcfgInt("MELODY", "EDCMN_LHEADER.LOGO_TYPE", RTF_LeftHeader_LogoTyp)
                    ' The full logo path is held in lblLOGO's tooltip, because Load puts only the
                    ' file name in the label text.
                    RTF_LeftHeader_UserLogoFile = ToolTip1.GetToolTip(lblLOGO)
                    wCfgStr("MELODY", "EDCMN_LHEADER.LOGO_FILE", RTF_LeftHeader_UserLogoFile, False)

                    wCfgStr("MELODY", "EDRTF_INI", "0", False)
                    valide_unit()
                    ' When Unit_AutoSave is set, the validated units are also written to
                    ' DEFAULT.MLU under disc.
                    If Unit_AutoSave Then
                        Save_MLU(disc & "DEFAULT.MLU")
                    End If
                    redess()
                    Me.Close()
                    ExitSub = True
                Case "QUITTER"
                    Me.Close()
                    ExitSub = True
            End Select
        End If
        ' Commands that never assign sfile leave it unset, and it then compares as empty, so only
        ' the load paths reach load_MLU.
        If sfile > "" Then
            load_MLU(sfile)
            ' The previous iniLoadForm value is saved and restored around Affi_Unit, so a load
            ' triggered during Load does not clear the flag Load relies on.
            oldIniLoadForm = iniLoadForm
            iniLoadForm = True
            Affi_Unit()
            iniLoadForm = oldIniLoadForm
        End If
    End Sub
    ''' <summary>
    ''' The fields of cv are passed ByRef, so sav_unit writes the chosen unit's values straight back
    ''' into the global RTF_cv structure.
    ''' </summary>
    Sub valide_cv(ByRef cv As t_tabunit, ByVal nu As Short, ByVal name As String)
        sav_unit(nu, name, cv.coef, cv.Forma, cv.Label, cv.RTFwidth, cv.TXTwidth)
    End Sub
    ''' <summary>
    ''' Each quantity pairs its combo index with a key suffix, and sav_unit stores it under
    ''' "ED_UNIT_" plus that suffix. For example, DIS is stored under ED_UNIT_DIS.
    ''' </summary>
    Sub valide_unit()
        valide_cv(RTF_cvDIS, nuDIS, "DIS")
        valide_cv(RTF_cvDEN, nuDEN, "DEN")
        valide_cv(RTF_cvDBI, nuDBI, "DBI")
        valide_cv(RTF_cvVOL, nuvol, "VOL")
        valide_cv(RTF_cvPNT, nuPNT, "PNT")
        valide_cv(RTF_cvROT, nuROT, "ROT")
        valide_cv(RTF_cvSEC, nuSEC, "SEC")

        valide_cv(RTF_cvDIM, nudim, "DIM")
        valide_cv(RTF_cvDIMba, nuDIMba, "DIMBA")
        valide_cv(RTF_cvDIM3, nudim3, "DIM3")
        valide_cv(RTF_cvDIM4, nudim4, "DIM4")

        valide_cv(RTF_cvDEP, nuDEP, "DEP")
        valide_cv(RTF_cvEFS, nuEFS, "EFS")
        valide_cv(RTF_cvEFL, nuEFL, "EFL")
        valide_cv(RTF_cvEFP, nuEFP, "EFP")
        valide_cv(RTF_cvMOM, nuMOM, "MOM")
        valide_cv(RTF_cvPRS, nuPRS, "PRS")
        valide_cv(RTF_cvPRSba, nuPRSba, "PRSBA")
        valide_cv(RTF_cvSRF, nuSRF, "SRF")

        valide_cv(RTF_cvPRX, nuPRX, "PRX")
        valide_cv(RTF_cvPRU, nuPRU, "PRU")
        valide_cv(RTF_cvPDS, nuPDS, "PDS")

        valide_cv(RTF_cvVIT, nuVIT, "VIT")
        valide_cv(RTF_cvVLV, nuVLV, "VLV")

        valide_cv(RTF_cvTX, nuTX, "TX")
    End Sub
    Private Sub cmbLogo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLogo.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        ' Index 2 is the "fichier ->" entry. Choosing it with no path stored yet opens the file
        ' picker at once through lblLOGO_Click.
        Dim logoFromFile As Boolean = (cmbLogo.SelectedIndex = 2)
        lblLOGO.Visible = logoFromFile
        If logoFromFile And ToolTip1.GetToolTip(lblLOGO) = "" Then lblLOGO_Click(lblLOGO, New System.EventArgs())
    End Sub
    Private Sub cmbLstUnit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLstUnit.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' The combos form a control array, so the sender's index selects which quantity's row of
        ' lstU to read.
        Dim Index As Short = cmbLstUnit.GetIndex(eventSender)
        Dim ind As Short
        Dim txt As String

        ind = cmbLstUnit(Index).SelectedIndex
        With lstU(Index, ind)
            txt = "format=" & .Forma & " coef=" & CStr(.coef)
            ' The column-width part is added only when a width is set. For example, Forma "0.00",
            ' coef 0.01 and RTFwidth 2.5 give "format=0.00 coef=0.01 Largeur Colonne RTF=2.5cm".
            If .RTFwidth > 0 Or .TXTwidth > 0 Then
                txt = txt & " Largeur Colonne"
                If .RTFwidth > 0 Then txt = txt & " RTF=" & CStr(lstU(Index, ind).RTFwidth) & "cm"
                If .TXTwidth > 0 Then txt = txt & " TXT=" & CStr(lstU(Index, ind).TXTwidth)
            End If
            ToolTip1.SetToolTip(cmbLstUnit(Index), txt)
        End With
    End Sub
    Sub sav_unit(ByRef IndeX As Short, ByRef key As String, ByRef coef As Single, ByRef forma As String, ByRef Label As String, ByRef RTFwidth As Single, ByRef TXTwidth As Short)
        Dim ind As Short
        ind = cmbLstUnit(IndeX).SelectedIndex
        ' Index 0 means "default": coef is set to 0 and the label, format and widths keep the
        ' values the caller passed in.
        If ind = 0 Then
            coef = 0
        Else
            With lstU(IndeX, ind)
                Label = .Label
                forma = .Forma
                coef = .coef
                RTFwidth = .RTFwidth
                TXTwidth = .TXTwidth
            End With
        End If
        ' The line is "coef label format rtfwidth txtwidth", separated by spaces, so an empty
        ' label leaves two spaces in a row.
        wCfgStr("MELODY", "ED_UNIT_" & key, CStr(coef) & " " & Label & " " & forma & " " & CStr(RTFwidth) & " " & CStr(TXTwidth), False)
    End Sub
    Private Sub cmbPapier_Orientation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPapier_Orientation.SelectedIndexChanged
        ' While IsInitializing, programmatic selections during setup are not passed to hisCMB.
        If IsInitializing Then Exit Sub
        hisCMB(cmbPapier_Orientation)
    End Sub
    Private Sub cmbPapier_Taille_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPapier_Taille.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbPapier_Taille)
    End Sub
    Private Sub cmbPENTE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPENTE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        hisCMB(cmbPENTE)
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Sets the shared OuvreOnglet to 2 before showing Cfg_Ed modally; cmdTitleStyle sets it to
        ' 0 instead.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
    End Sub
    Private Sub imgLOAD_MLU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD_MLU.Click
        xcmd("LOAD_MLU")
    End Sub
    Private Sub imgSAVE_MLU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE_MLU.Click
        xcmd("SAVE_MLU")
    End Sub
    Private Sub imgUNIT_DEFAUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT_DEFAUT.Click
        Dim i As Short
        For i = 0 To cmbLstUnit.Count - 1
            With cmbLstUnit(i)
                ' Empty combos are skipped because setting SelectedIndex to 0 on an empty list
                ' throws. Index 0 is the default entry that sav_unit treats as coef 0.
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With
        Next
        cmbPENTE.SelectedIndex = 0
    End Sub
    Private Sub cmdTitleStyle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTitleStyle.Click
        OuvreOnglet = 0
        Cfg_Ed.ShowDialog()
    End Sub
    Private Sub RTF_Options_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' The tab is restored only on the first activation; iniSS stops later activations from
        ' changing the user's tab.
        If Not iniSS Then SSTab_LastTab(Me, SSTab1, False, OuvreOnglet) : iniSS = True
        xaX = 5  'passage en mode saisie des unités
        inisaisie()
        ' Macro playback loop: saisieDon fetches the next recorded action, xac(1) gives its
        ' control type and xac(2) a command name. The loop ends when NbNivmac drops to 0 or when a
        ' command closes the form.
        While NbNivmac > 0
            saisieDon(False)
            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK" : chk_activate(Me)
                    Case "CMB" : cmb_activate(Me)
                    Case "CMD" : xcmd(xac(2)) : If ExitSub Then Exit Sub
                    Case "TXT" : txt_activate(Me)
                End Select
            End If
        End While
    End Sub
    Private Sub RTF_Options_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter validates, Escape quits.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The Keys values compared here are numerically the ASCII codes, 13 for Return and 27 for
        ' Escape, so they match the key character code.
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub RTF_Options_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        With imgUNIT_DEFAUT
            .Image = ICO.imgDEFAUT.Image
            ToolTip1.SetToolTip(imgUNIT_DEFAUT, "Mettre tout sur défaut")
        End With
        With imgSAVE_MLU
            .Image = ICO.imgSAUVE.Image
            ToolTip1.SetToolTip(imgSAVE_MLU, "Sauver les unités dans un fichier .MLU")
        End With
        With imgLOAD_MLU
            .Image = ICO.imgOUVRIR.Image
            ToolTip1.SetToolTip(imgLOAD_MLU, "charger un fichier .MLU")
        End With
        ' iniLoadForm stays True while the controls are filled and is cleared only after Affi_Unit
        ' at the end.
        iniLoadForm = True
        ' CInt(True) is -1, and Math.Abs maps it to 1, which is CheckState.Checked.
        chk_Sav_MisePage.CheckState = Math.Abs(CInt(EdSavMisePage))
        lblEditorName.Text = RTF_Editor
        lblOutputFileName.Text = RTF_FileName
        chkAutoNumFile.CheckState = Math.Abs(CInt(RTF_AutoNumFile))
        chkSavDerMnu.CheckState = Math.Abs(CInt(RTF_SavDerMnu))
        With cmbPapier_Orientation
            .Items.Add("Portrait")
            .Items.Add("Paysage")
            .SelectedIndex = Math.Abs(CInt(RTF_Landscape))
        End With
        With cmbPapier_Taille
            .Items.Add("A4")
            .Items.Add("A3")
            ' A paper size that is neither A4 nor A3 leaves the combo with no selection.
            Select Case RTF_PaperSize
                Case gr.GrRtfEnginePaperSizeA4
                    .SelectedIndex = 0
                Case gr.GrRtfEnginePaperSizeA3
                    .SelectedIndex = 1
            End Select
        End With
        With lblLOGO
            .Text = ExtractNameFile(RTF_LeftHeader_UserLogoFile)
            ToolTip1.SetToolTip(lblLOGO, RTF_LeftHeader_UserLogoFile)
        End With
        With cmbLogo
            .Items.Add("défaut")
            .Items.Add("aucun")
            .Items.Add("fichier ->")
            ' The stored logo type is used directly as the index, so it has to be 0, 1 or 2.
            .SelectedIndex = CInt(RTF_LeftHeader_LogoTyp)
        End With

        With cmb_Notations
            ' The first notation entry names the style that follows the platform setting, Eurocode
            ' when SteelCode is EC and French otherwise.
            .Items.Add("Plateforme->" & If(SteelCode = e_GARBEROSteelCode.EC, "Eurocode", "français"))
            .Items.Add("français")
            .Items.Add("eurocode")
            .SelectedIndex = RTF_Notations
        End With


        ini_cmbFooter(cmbLeftFooter)
        ini_cmbFooter(cmbRightFooter)
        ini_cmbFooter(cmbCentralFooter)

        txtLeftMargin.Text = CStr(RTF_LeftMargin)
        txtRightMargin.Text = CStr(RTF_RightMargin)
        txtBottomMargin.Text = CStr(RTF_BottomMargin)
        txtTopMargin.Text = CStr(RTF_TopMargin)
        ' The header combos get the same item list as the footers before their stored text is
        ' assigned.
        ini_cmbFooter(cmbLeftHeader)
        ini_cmbFooter(cmbRightHeader)
        ini_cmbFooter(cmbCentralHeader)

        cmbCentralHeader.Text = RTF_module.CentralHeader
        cmbLeftHeader.Text = RTF_module.LeftHeader
        cmbRightHeader.Text = RTF_module.rightheader
        cmbLeftFooter.Text = RTF_module.leftfooter
        cmbCentralFooter.Text = RTF_module.CentralFooter
        cmbRightFooter.Text = RTF_module.rightfooter
        chk_Unit.CheckState = Math.Abs(RTF_module.Ed_Unit)
        chk_STP_AUTO.CheckState = Math.Abs(CInt(Ed_STP_auto))
        With cmbPENTE
            .Items.Add(msgout(-423, "", "", ""))
            .Items.Add("rotation")
            .SelectedIndex = typunitpente
        End With
        ' Both labels only report whether faster file reading and writing is active and how to
        ' switch it off or back on.
        lbl_UseStreamWriterForFileSaves.Text = "accélération des écritures/lectures de fichiers=" & IIf(UseStreamWriterForFileSaves = True, "activée", "désactivée")
        lbl_Disable_StreamWriter.Text = If(UseStreamWriterForFileSaves = True, "pour la désactiver : créez un fichier NO_STREAM_WRITER.TXT dans le dossier BIN", "pour la réactiver : supprimer le fichier NO_STREAM_WRITER.TXT dans le dossier BIN")
        ' The unit-file list is built before Affi_Unit displays the current units.
        ini_cmb_UnitFile()
        Affi_Unit()
        iniLoadForm = False
    End Sub
    Sub ini_cmb_UnitFile()
        Dim file As String
        With cmb_UnitFile
            .Items.Clear()
            .Items.Add(msgout(-836, "", "", ""))
            ' Dir with a pattern starts the enumeration and Dir() with no argument returns the
            ' next match, or "" when no files remain. StrDelRight removes the four-character
            ' ".MLU", so "STEEL.MLU" is listed as "STEEL".
            file = Dir(dSTANDARD & "*.MLU")
            While file > ""
                .Items.Add(StrDelRight(file, 4))
                file = Dir()
            End While
            .SelectedIndex = 0
        End With
    End Sub
End Class
