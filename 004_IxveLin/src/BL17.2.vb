' Backs the steel built-up section tool form: it fills the controls from stored section values and
' option flags (Affi), reruns calcul(0) whenever a display option or material selection changes,
' routes toolbar and keyboard commands through xcmd, and writes the section and options back to
' configuration on close. On load, the toolbar, print combo and four material combos are set up,
' then Affi fills the controls and a first calcul(0) runs. Affi and the TOURNER command both set
' the shared iniLoadForm flag while they write to controls and afterwards restore whatever value
' it had. The change handlers test IsInitializing, not iniLoadForm.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Friend Class BL17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pushes stored state into the controls. Checkboxes come from the OA17_/OE17_ flags, the four
    ''' material combos are positioned by material number, and the dimension, force and margin boxes
    ''' get text formatted by valDIM/valEFP from the T17 record and margin variables. It does not
    ''' recompute, so callers run calcul(0) afterwards.
    ''' </summary>
    Sub Affi()
        Dim init_load As Boolean

        ' The previous flag value is kept and put back on exit, so a caller that already set
        ' iniLoadForm keeps it set after Affi returns.
        init_load = iniLoadForm
        iniLoadForm = True

        iniCHK(chk_AffSecINI, OA17_SecINI)
        iniCHK(chk_AffSecEFF, OA17_SecEFF)
        iniCHK(chk_AffSIG4, OA17_Sig4)
        iniCHK(chk_Cot4, OA17_Cot4)
        iniCHK(chk_Cot_Axe, OA17_CotAXE)
        iniCHK(chk_AffANE, OA17_ANE)
        iniCHK(chk_AffANP, OA17_ANP)
        iniCHK(chk_AffAN4, OA17_AN4)

        iniCHK(chk_ClasseAileINF, OE17_ClasseAileINF)
        iniCHK(chk_FacteurForme, OE17_FacteurForme)
        iniCHK(chk_Tj_CarPL, OE17_Tj_CarPL)
        iniCHK(chk_Tj_CarEL, OE17_Tj_CarEL)
        iniCHK(chk_TAB_PAROI_INI, OE17_TAB_PAROI_INI)
        iniCHK(chk_TAB_PAROI_EFF, OE17_TAB_PAROI_EFF)
        iniCHK(chk_INIcol_A, OE17_INIcol_A)
        iniCHK(chk_INIcol_fy, OE17_INIcol_fy)
        iniCHK(chk_INIcol_epsi, OE17_INIcol_epsi)
        iniCHK(chk_INIcol_c, OE17_INIcol_c)
        iniCHK(chk_INIcol_elan, OE17_INIcol_elan)
        iniCHK(chk_INIcol_Beff, OE17_INIcol_Beff)
        iniCHK(chk_EFFcol_A, OE17_EFFcol_A)
        iniCHK(chk_EFFcol_fy, OE17_EFFcol_fy)

        iniCHK(chk_EFFcol_yCDG, OE17_EFFcol_yCDG)
        iniCHK(chk_EFFcol_yINF, OE17_EFFcol_yINF)
        iniCHK(chk_EFFcol_ySUP, OE17_EFFcol_ySUP)
        iniCHK(chk_EFFcol_yMIN, OE17_EFFcol_yMIN)
        iniCHK(chk_EFFcol_yMAX, OE17_EFFcol_yMAX)

        ' Each combo is selected by the item data that matches the stored material number, not by
        ' list position. The general steel combo uses EC3outils_numat, and each plate combo uses
        ' its own T17 field.
        Cmb_ListIndex_ItemData(cmbACIER, EC3outils_numat, -2)
        Cmb_ListIndex_ItemData(cmbACIERsup, T17.nuMatSup_ini, -2)
        Cmb_ListIndex_ItemData(cmbACIERame, T17.nuMatAme_ini, -2)
        Cmb_ListIndex_ItemData(cmbACIERinf, T17.nuMatInf_ini, -2)

        txtBsup.Text = valDIM(T17.bsup, False, False)
        txtTFsup.Text = valDIM(T17.TFsup, False, False)
        txtHW.Text = valDIM(T17.hw, False, False)
        txtTW.Text = valDIM(T17.TW_ini, True, False)
        txtBinf.Text = valDIM(T17.Binf_ini, False, False)
        txtTFinf.Text = valDIM(T17.TFinf_ini, False, False)
        txtSOUD.Text = valDIM(T17.Bsoud_ini, True, False)
        txtV_ED.Text = valEFP(T17.Ved, False)

        ' CInt of a Boolean gives -1 for True and 0 for False, so Abs maps True to 1 (Checked) and
        ' False to 0 (Unchecked).
        chkEN10025.CheckState = System.Math.Abs(CInt(EC3_Module.EC3outils_EN10025))

        txt_MarginLeft.Text = valDIM(OA17_MarginLeft, False, False)
        txt_MarginRight.Text = valDIM(OA17_MarginRight, False, False)
        txt_MarginSup.Text = valDIM(OA17_MarginSup, False, False)
        txt_MarginInf.Text = valDIM(OA17_MarginInf, False, False)
        ' Restores the flag saved at entry rather than forcing it to False.
        iniLoadForm = init_load
    End Sub
    ''' <summary>
    ''' Every checkbox and combo handler from here on follows the same pattern: it does nothing
    ''' while the form is initializing, and otherwise reruns calcul(0) so the output reflects the
    ''' new option. The print button is the only place that passes a different argument.
    ''' </summary>
    Private Sub chk_AffAN4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffAN4.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_affANP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffANP.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_affane_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffANE.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_AffSIG4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffSIG4.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub chk_ClasseAileINF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_ClasseAileINF.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub chk_Cot_Axe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Cot_Axe.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_Cot4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Cot4.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_A_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_A.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_fy_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_fy.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_yCDG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_yCDG.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_yINF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_yINF.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_yMAX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_yMAX.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_yMIN_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_yMIN.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_EFFcol_ySUP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_EFFcol_ySUP.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_A_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_A.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_Beff_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_Beff.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_c_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_c.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_elan_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_elan.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_epsi_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_epsi.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_INIcol_fy_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_INIcol_fy.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_FacteurForme_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_FacteurForme.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_AffSecINI_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffSecINI.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_AffSecEFF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AffSecEFF.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub chk_TAB_PAROI_EFF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TAB_PAROI_EFF.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_TAB_PAROI_INI_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_TAB_PAROI_INI.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_Tj_CarEL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Tj_CarEL.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chk_Tj_CarPL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Tj_CarPL.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub chkEN10025_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEN10025.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub


    ''' <summary>
    ''' Changing any of the four material selections triggers the same recompute as the display
    ''' options.
    ''' </summary>
    Private Sub cmbACIER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIER.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub cmbACIERame_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIERame.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub cmbACIERinf_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIERinf.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub
    Private Sub cmbACIERsup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIERsup.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    ''' <summary>
    ''' The rotate button uses the shared command dispatcher, so its swap logic lives in one place.
    ''' </summary>
    Private Sub cmdTOURNER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTOURNER.Click
        xcmd("TOURNER")
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. The iniSS gate restores the last-used tab
    ''' only on the first activation, and FormClosed clears it so the next opening restores the tab
    ''' again.
    ''' </summary>
    Private Sub BL17_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, -1)
            iniSS = True
        End If
    End Sub
    ''' <summary>
    ''' Window setup is read first, then the toolbar and combos are built. Affi and calcul run last,
    ''' so the computation sees fully populated controls.
    ''' </summary>
    Private Sub BL17_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetupFormRead(Me, nprg)

        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgLOAD, .imgOUVRIR, True, "")
            barOutilsAjout(imgSAVE, .imgSAUVE, False, "")
            imgIMPR.Image = .imgIMPR.Image
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        ' Three entries are added to the print/screen combo before the stored OE17_PrnScr index is
        ' selected. That stored index must therefore be 0, 1 or 2, because setting SelectedIndex
        ' beyond the item count throws.
        Cmb_AddLstItem(cmbPrnScr, CStr(-673), CStr(-1024), CStr(-1025), "", "")

        cmbPrnScr.SelectedIndex = OE17_PrnScr

        ' The flag is raised only around the material combo setup and then set to False, unlike
        ' Affi, which restores the earlier value.
        iniLoadForm = True
        CmbMat_InitTyp(cmbACIER, 0, COMMUN.e_MaterialType.steel, "", 0, "", 0)

        ' The three plate combos are built with identical arguments, so their lists line up index
        ' for index. TOURNER relies on this when it swaps the top and bottom selections by
        ' SelectedIndex.
        CmbMat_InitTyp(cmbACIERsup, 0, COMMUN.e_MaterialType.steel, CStr(-899), 0, "", 0)
        CmbMat_InitTyp(cmbACIERame, 0, COMMUN.e_MaterialType.steel, CStr(-899), 0, "", 0)
        CmbMat_InitTyp(cmbACIERinf, 0, COMMUN.e_MaterialType.steel, CStr(-899), 0, "", 0)
        iniLoadForm = False

        Affi()
        calcul(0)

    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("OUTILS_EC3_CARPRS_MY", Langue_Interface.Value & "_MEL_ATT_EC3")
    End Sub

    ''' <summary>
    ''' Unlike the option handlers, calcul runs here with the selected print/screen mode rather than
    ''' 0. The file named by RTFoutputFILE is printed only after that call returns.
    ''' </summary>
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        calcul(OE17_PrnScr)
        Dim xRtf As New RTFENGINECOMLib.GrRtfDocumentEngine
        xRtf.PrintDocument(RTFoutputFILE)
    End Sub
    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        xcmd("OUVRIR")
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub

    ''' <summary>
    ''' Dispatches the form's commands by name. An unrecognised name falls into the empty Case Else
    ''' and does nothing.
    ''' </summary>
    Sub xcmd(ByRef c As String)

        Dim nFic As String
        Dim t As String, i As Short
        Dim init_load As Boolean

        Select Case c

            Case "OUVRIR"
                ' Loading, redisplay and recompute happen only when the open dialog returns a file
                ' name. The order matters: BL17_Load fills the stored values, Affi copies them
                ' into the controls, and calcul(0) recomputes from them.
                nFic = Main_ShowOpen("Outil17 section PRS suivant EC3|*.BLF17", eprg, "", "", disc, "", False, False)
                If nFic > "" Then
                    BL17_Load(nFic)
                    Affi()
                    calcul(0)
                End If

            Case "ENREG_SOUS"
                ' Saving writes only when a file name comes back from the save dialog. The current
                ' fic value is passed as the dialog's starting name.
                nFic = Main_ShowSave(fic, "Outil17 section PRS suivant EC3|*.BLF17", eprg, "", "")
                If nFic > "" Then
                    BL17_Save(nFic)
                End If

            ' Turns the section upside down by exchanging the top and bottom flange widths,
            ' thicknesses and materials, leaving the web unchanged. For example, top 300 x 20 and
            ' bottom 200 x 15 become top 200 x 15 and bottom 300 x 20.
            Case "TOURNER"
                init_load = iniLoadForm
                iniLoadForm = True

                ' The swap works on the text box contents, so values the user has typed but not
                ' yet processed are swapped as shown.
                t = txtBsup.Text
                txtBsup.Text = txtBinf.Text
                txtBinf.Text = t

                t = txtTFsup.Text
                txtTFsup.Text = txtTFinf.Text
                txtTFinf.Text = t

                ' The materials swap by list position, which is valid only because both plate
                ' combos hold the same item list.
                i = cmbACIERsup.SelectedIndex
                cmbACIERsup.SelectedIndex = cmbACIERinf.SelectedIndex
                cmbACIERinf.SelectedIndex = i

                iniLoadForm = init_load

                ' A single recompute runs after all three swaps rather than one per change.
                calcul(0)

            Case "QUITTER"
                ' ExitSub is set after Close returns, so whatever reads it sees the request only
                ' once the close call has finished.
                Me.Close()

                ExitSub = True

            Case Else
        End Select
    End Sub

    Private Sub BL17_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape quits through the same path as the quit button.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            xcmd("QUITTER")
        End If
        ' The key code is written back unchanged, and a zero code marks the key as handled so the
        ' focused control ignores it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Saves window setup and the last tab, then writes the section and option state to
    ''' configuration under this tool's nprg key, and disposes the form last. The values come from
    ''' the T17 record and the option variables, not from the text boxes.
    ''' </summary>
    Private Sub BL17_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)

        ' Clearing iniSS lets the next Activated restore the saved tab again.
        iniSS = False

        ' Each group is stored as one space-separated string. For example, bsup 300, TFsup 20 and
        ' material 3 give "300 20 3" under SUP. The AME entry holds four values, and SUP and INF
        ' hold three each.
        WCfgStr(nprg, "SUP", T17.bsup & " " & T17.TFsup & " " & T17.nuMatSup_ini, False)
        WCfgStr(nprg, "AME", T17.hw & " " & T17.TW_ini & " " & T17.nuMatAme_ini & " " & T17.Bsoud_ini, False)
        WCfgStr(nprg, "INF", T17.Binf_ini & " " & T17.TFinf_ini & " " & T17.nuMatInf_ini, False)
        WcfgSng(nprg, "V.ED", T17.Ved)

        ' Every WCfgLstBln call fills eleven boolean slots, padding the unused ones with False.
        ' WCfgLstInt likewise pads the single print/screen index with eight zeros.
        WCfgLstBln(nprg, "OPTG1", OA17_ANE, OA17_ANP, OA17_AN4, False, False, False, False, False, False, False, False)
        WCfgLstBln(nprg, "OPTG2", OA17_SecINI, OA17_SecEFF, OA17_Sig4, OA17_Cot4, OA17_CotAXE, False, False, False, False, False, False)
        WCfgLstInt(nprg, "OPTG3", OE17_PrnScr, 0, 0, 0, 0, 0, 0, 0, 0)

        WCfgLstBln(nprg, "OPTN1", OE17_ClasseAileINF, OE17_FacteurForme, OE17_Tj_CarPL, OE17_Tj_CarEL, OE17_TAB_PAROI_INI, OE17_TAB_PAROI_EFF, False, False, False, False, False)
        WCfgLstBln(nprg, "OPTN2", OE17_INIcol_A, OE17_INIcol_fy, OE17_INIcol_epsi, OE17_INIcol_c, OE17_INIcol_elan, OE17_INIcol_Beff, False, False, False, False, False)
        WCfgLstBln(nprg, "OPTN3", OE17_EFFcol_A, OE17_EFFcol_fy, False, False, False, False, False, False, False, False, False)
        WCfgLstBln(nprg, "OPTN4", OE17_EFFcol_yCDG, OE17_EFFcol_yINF, OE17_EFFcol_ySUP, OE17_EFFcol_yMIN, OE17_EFFcol_yMAX, False, False, False, False, False, False)

        ' The shared EC3 tool settings are written after this tool's own keys and before the form
        ' is disposed.
        EC3outils_Wcfg()

        Me.Dispose()
    End Sub

End Class
