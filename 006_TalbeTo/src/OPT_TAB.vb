' Options dialog that shows table, document, filter and toolbar-icon settings as checkboxes and a
' combo box, then copies them back into shared global variables and writes them to configuration.
' Load fills each control from the same global that the VALIDER branch later reads it back into,
' so the two lists must stay paired. Toolbar clicks and the Escape key are routed by name through
' xcmd. Edits reach the globals only through VALIDER. Every way of closing ends in FormClosed,
' which saves the form layout and disposes the form.
Imports VB = Microsoft.VisualBasic

Imports Microsoft.Win32
Imports TalbeTo.COMMUN

Friend Class OPT_TAB
	Inherits System.Windows.Forms.Form

    Dim TBR_subkey As String
    ''' <summary>
    ''' Dispatches on a command key. Any key other than AIDE, QUITTER or VALIDER does nothing.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)

        Select Case c

            Case "AIDE" : CHMcmn("FRA_MEL_TAB/OPT_TAB", Langue_Interface.Value & "_MEL_TAB")

            Case "QUITTER" : Me.Close()

            ' Copies each control into its global first and only then builds the config strings,
            ' so each string holds the new values.
            Case "VALIDER"

                Graph_AffValTab_Nom = chkAffValTab_Nom.CheckState = System.Windows.Forms.CheckState.Checked
                Graph_AffValTab_unit = chkAffValTab_Unit.CheckState = System.Windows.Forms.CheckState.Checked
                ' Booleans concatenate as "True" or "False", so this writes a value such as "True
                ' False" (name flag, then unit flag).
                WCfgStr(Prog, "TAB_AFFVAL_GRAPH", Graph_AffValTab_Nom & " " & Graph_AffValTab_unit, False)

                TableOption_HoverSelection = chk_HoverSelection.CheckState = System.Windows.Forms.CheckState.Checked

                ' Stores the combo position, 0 to 2, matching the three entries added in Load.
                TableOption_AffUnités = cmbAffUnités.SelectedIndex
                TableOption_GridLines = chkGridLines.CheckState = System.Windows.Forms.CheckState.Checked
                DocOption_GridLines = chkDocGridLines.CheckState = System.Windows.Forms.CheckState.Checked
                TableOption_HotTracking = chkHotTracking.CheckState = System.Windows.Forms.CheckState.Checked
                MnuDer_FicTab = chkTab_SavNom.CheckState = System.Windows.Forms.CheckState.Checked
                MnuDer_FicDoc = chkDoc_SavNom.CheckState = System.Windows.Forms.CheckState.Checked
                MnuDer_FicFtr = chkFtr_SavNom.CheckState = System.Windows.Forms.CheckState.Checked
                Ftr_GridLines = chkFtrGridLines.CheckState = System.Windows.Forms.CheckState.Checked
                Ftr_OnMnuOpen_Edit = chkOnMnuOpenFtr_EdFtr.CheckState = System.Windows.Forms.CheckState.Checked
                GDoc_DetailFiltre = chkGDoc_DetailFiltre.CheckState = System.Windows.Forms.CheckState.Checked
                ' Writes eight space-separated values. Only their position identifies them, so
                ' keep this order when adding or removing one. Example: "True False True True
                ' False False 1 True" has AffUnités at position seven.
                WCfgStr(Prog, "OPT_TAB_AFF", TableOption_GridLines & " " & TableOption_HotTracking & " " & DocOption_GridLines & " " & Ftr_GridLines & " " & _
                        Ftr_OnMnuOpen_Edit & " " & GDoc_DetailFiltre & " " & TableOption_AffUnités & " " & TableOption_HoverSelection, False)

                ' Called only after the three MnuDer_ flags above have been updated from the form.
                WcfgMnuDerTab()
                TAB_icoMODIFIER = chkTAB_icoMODIFIER.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoSUPPRIMER = chkTAB_icoSUPPRIMER.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoMINI = chkTAB_icoMINI.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoMAXI = chkTAB_icoMAXI.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoINVERSER = chkTAB_icoINVERSER.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoMODIF_TABLE = chkTAB_icoMODIF_STYLE.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoEDIT = chkTAB_icoEDIT.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoNOTE_AJ = chkTAB_icoNOTE_AJ.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoIMPR = chkTAB_icoIMPR.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoEXCEL = chkTAB_icoEXCEL.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoFTR_MODIF = chkTAB_icoFTR_MODIF.CheckState = System.Windows.Forms.CheckState.Checked
                TAB_icoFTR_ACTIF = chkTAB_icoFTR_ACTIF.CheckState = System.Windows.Forms.CheckState.Checked
                ' Writes the twelve icon flags in this fixed order, then a six-space gap and ten
                ' constant -1 entries. The constant entries do not depend on the form.
                WCfgStr(Prog, "TAB_ICO", TAB_icoMODIFIER & " " & TAB_icoSUPPRIMER & " " & TAB_icoMINI & " " & TAB_icoMAXI & " " & TAB_icoINVERSER & " " & TAB_icoMODIF_TABLE _
                 & " " & TAB_icoEDIT & " " & TAB_icoNOTE_AJ & " " & TAB_icoIMPR & " " & TAB_icoEXCEL & " " & TAB_icoFTR_MODIF & " " & TAB_icoFTR_ACTIF _
                & "      " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1 & " " & -1, False)

                ' Closing here runs FormClosed, so the layout is saved after validation as well.
                Me.Close()

        End Select

    End Sub
    ''' <summary>
    ''' Escape closes without validating, so unsaved checkbox changes are dropped.
    ''' </summary>
    Private Sub OPT_TAB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Keys.Escape has the value 27, the same as the Escape character's code, so comparing the
        ' character code to it works.
        Dim KeyAscii As Short = VB.Asc(eventArgs.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
        eventArgs.KeyChar = VB.Chr(KeyAscii)
        ' The character is written back unchanged. Only a zero code marks the key as handled.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub OPT_TAB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Restores the saved form layout. It is paired with SetupFormSave in FormClosed, using the
        ' same empty second argument.
        SetupFormRead(Me, "")
        TBR_subkey = "MELODY\" & vers & "\Commons\Environ"

        ' Copies the shared icons from ICO. The MODIF_TABLE, FTR_MODIF and FTR_ACTIF images come
        ' from differently named ICO members.
        With ICO

            Toolbar1.ImageList = .ImageList1_NET
            imgPROP.Image = .imgPROP.Image
            imgSUPR.Image = .imgSUPR.Image
            imgMINI.Image = .imgMINI.Image
            imgMAXI.Image = .imgMAXI.Image
            imgINVERSE.Image = .imgINVERSE.Image
            imgMODIF_TABLE.Image = .imgPROP_TABLE.Image
            imgEDIT.Image = .imgEDIT.Image
            imgNOTE_AJ.Image = .imgNOTE_AJ.Image
            imgIMPR.Image = .imgIMPR.Image
            imgEXCEL.Image = .imgEXCEL.Image
            imgFTR_MODIF.Image = .imgFTR_Editer.Image
            imgFTR_ACTIF.Image = .imgFTR_on.Image

        End With

        ' The first string of each button is the key that xcmd switches on.
        TBR_AddBtn(Toolbar1, "QUITTER", "QUIT", msgout(-591, "", "", ""))
        TBR_AddBtn(Toolbar1, "VALIDER", "CHECK", "Valider")
        TBR_AddBtn(Toolbar1, "AIDE", "HELP", "Aide")

        iniCHK(chkAffValTab_Nom, Graph_AffValTab_Nom)
        iniCHK(chkAffValTab_Unit, Graph_AffValTab_unit)

        iniCHK(chkGridLines, TableOption_GridLines)
        iniCHK(chkDocGridLines, DocOption_GridLines)
        iniCHK(chkTab_SavNom, MnuDer_FicTab)
        iniCHK(chkDoc_SavNom, MnuDer_FicDoc)
        iniCHK(chk_HoverSelection, TableOption_HoverSelection)

        ' The item order fixes the meaning of the index saved as TableOption_AffUnités.
        With cmbAffUnités

            With .Items

                .Add("Ecran et imprimante")
                .Add("Juste écran")
                .Add("Juste imprimante")

            End With
            ' Setting an index outside -1 to 2 throws ArgumentOutOfRangeException, so the stored
            ' value must stay within the three items.
            .SelectedIndex = TableOption_AffUnités

        End With

        iniCHK(chkFtr_SavNom, MnuDer_FicFtr)
        iniCHK(chkFtrGridLines, Ftr_GridLines)
        iniCHK(chkOnMnuOpenFtr_EdFtr, Ftr_OnMnuOpen_Edit)
        iniCHK(chkGDoc_DetailFiltre, GDoc_DetailFiltre)

        iniCHK(chkHotTracking, TableOption_HotTracking)

        iniCHK(chkTAB_icoMODIFIER, TAB_icoMODIFIER)
        iniCHK(chkTAB_icoSUPPRIMER, TAB_icoSUPPRIMER)
        iniCHK(chkTAB_icoMINI, TAB_icoMINI)
        iniCHK(chkTAB_icoMAXI, TAB_icoMAXI)
        iniCHK(chkTAB_icoINVERSER, TAB_icoINVERSER)
        ' The MODIF_STYLE checkbox is bound to the TAB_icoMODIF_TABLE global, the same pairing
        ' used in VALIDER.
        iniCHK(chkTAB_icoMODIF_STYLE, TAB_icoMODIF_TABLE)
        iniCHK(chkTAB_icoEDIT, TAB_icoEDIT)
        iniCHK(chkTAB_icoNOTE_AJ, TAB_icoNOTE_AJ)
        iniCHK(chkTAB_icoIMPR, TAB_icoIMPR)
        iniCHK(chkTAB_icoEXCEL, TAB_icoEXCEL)
        iniCHK(chkTAB_icoFTR_MODIF, TAB_icoFTR_MODIF)
        iniCHK(chkTAB_icoFTR_ACTIF, TAB_icoFTR_ACTIF)

    End Sub

    ''' <summary>
    ''' Runs on every close path, including Escape and QUITTER, which skip VALIDER.
    ''' </summary>
    Private Sub OPT_TAB_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SetupFormSave(Me, "")
        Dispose()

    End Sub
    ''' <summary>
    ''' Toggles both display checkboxes together. It multiplies their states, where Unchecked is 0
    ''' and Checked is 1. Example: Nom checked and Unit unchecked gives 1 - 1*0 = 1, so both become
    ''' checked. Both checked gives 1 - 1 = 0, so both are cleared.
    ''' </summary>
    Private Sub Label20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label20.Click
        Dim i As Short = 1 - chkAffValTab_Nom.CheckState * chkAffValTab_Unit.CheckState
        chkAffValTab_Unit.CheckState = i
        chkAffValTab_Nom.CheckState = i
    End Sub
    ''' <summary>
    ''' Same toggle over all twelve icon checkboxes. The product is 1 only when every box is
    ''' checked, and then all are cleared. Otherwise the product is 0 and all are checked.
    ''' </summary>
    Private Sub Label8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label8.Click
        Dim i As Short = 1 - chkTAB_icoMODIFIER.CheckState * chkTAB_icoSUPPRIMER.CheckState * chkTAB_icoMINI.CheckState * chkTAB_icoMAXI.CheckState * chkTAB_icoINVERSER.CheckState * chkTAB_icoMODIF_STYLE.CheckState * chkTAB_icoEDIT.CheckState * chkTAB_icoNOTE_AJ.CheckState * chkTAB_icoIMPR.CheckState * chkTAB_icoEXCEL.CheckState * chkTAB_icoFTR_MODIF.CheckState * chkTAB_icoFTR_ACTIF.CheckState
        chkTAB_icoMODIFIER.CheckState = i
        chkTAB_icoSUPPRIMER.CheckState = i
        chkTAB_icoMINI.CheckState = i
        chkTAB_icoMAXI.CheckState = i
        chkTAB_icoINVERSER.CheckState = i
        chkTAB_icoMODIF_STYLE.CheckState = i
        chkTAB_icoEDIT.CheckState = i
        chkTAB_icoNOTE_AJ.CheckState = i
        chkTAB_icoIMPR.CheckState = i
        chkTAB_icoEXCEL.CheckState = i
        chkTAB_icoFTR_MODIF.CheckState = i
        chkTAB_icoFTR_ACTIF.CheckState = i
    End Sub

    ''' <summary>
    ''' Forwards the clicked item's Name to xcmd, which matches it against the keys given to
    ''' TBR_AddBtn in Load.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        xcmd(eventArgs.ClickedItem.Name)
    End Sub
End Class
