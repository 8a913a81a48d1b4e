' A Windows Forms window that lists the profile references of one range, the gam entry whose index
' arrives in TABPRF_nugam, and optionally the steel material chosen in cmbACIER. Nearly every
' button, menu item and key is turned into a command string and passed to xcmd. xcmd handles the
' commands specific to this form and hands any other command to the shared Table_Cmd. After each
' command that does not close the form, xcmd refreshes the previous/next arrows. Load must run
' first: it copies the range index into nugam, resolves the material, builds the shared table
' layout and ends with xcmd("INIT"). State is shared with module-level globals such as
' TABPRF_nugam, TABPRF_numat, Selec, ML_val and ML_retour, and the material is written to the
' configuration on close.
Option Strict Off
Option Explicit On

Friend Class Tab_Prf_Ref
    Inherits System.Windows.Forms.Form

    Private ExitSub As Boolean ' indique si la dernière commande est VALIDER ou QUITTER, dans ce cas on ne réaffiche pas le form

    ''' <summary>
    ''' Index into gam of the range on screen; Load copies it from TABPRF_nugam, and
    ''' GAM_NEXT/GAM_PREV update both together because change_visible reads the global.
    ''' </summary>
    Private nugam As Short
    Private typ As Short

    Private LastSortColumn As Short
    Private SortOrder As Short
    ''' <summary>
    ''' Number taken from the text of the clicked list item; a double-click opens the modify dialog
    ''' only when it is above zero.
    ''' </summary>
    Private derREF As Short
    Private IsInitializing As Boolean

    Private Sub cmbACIER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIER.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        ' Takes the material number stored as item data of the chosen entry; Load sets iniLoadForm
        ' while preselecting the combo, so the list is not redrawn before Load's own
        ' Aff_TabProfRef.
        TABPRF_numat = CMB_ItemData(Me.cmbACIER)
        If Not iniLoadForm Then Aff_TabProfRef()
    End Sub

    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        Call xcmd("OPTIONS_EDITION")
    End Sub

    Private Sub Tab_Prf_Ref_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If IsInitializing Then Exit Sub
        Call TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub Tab_Prf_Ref_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Cancel is not examined after the call, so the material choice is always saved under
        ' MELODY/TABPRF_NUMAT, where Load reads it back when the range has no material.
        Dim Cancel As Integer = False
        Call Table_Form_Unload(Cancel, Me)
        Call wcfgInt("MELODY", "TABPRF_NUMAT", TABPRF_numat)
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs when the header combo loses focus (Leave), not on a click.
    ''' </summary>
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Call Table_OnClick_ICmbHeader(Me.ICmbHeader)
    End Sub

    Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
        Call xcmd("AIDE_GEN_TABLE")
    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        Call xcmd("EXCEL")
    End Sub

    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        Call xcmd(TABLE_imgFTR_activer_Click)
    End Sub

    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division yields 1 or
        ' 2; imgEDIT_Click compares the value stored here with e_MouseButton.RIGHT.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgGAM_NEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgGAM_NEXT.Click
        Call xcmd("GAM_NEXT")
    End Sub

    Private Sub imgGAM_PREV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgGAM_PREV.Click
        Call xcmd("GAM_PREV")
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Call Table_ListView1_ColumnClick(Me.ListView1.Columns(eventArgs.Column), Me.ListView1)
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        Call xcmd("MODIFIER")
    End Sub

    Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
        Call xcmd("PROP_TAB")
    End Sub


    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        Call xcmd("QUITTER")
    End Sub

    ''' <summary>
    ''' Applies the visibility to every reference flagged in Selec, from 1 to the range's reference
    ''' count, then redraws the list once.
    ''' </summary>
    Public Sub change_visible(ByVal visible As Boolean)
        Dim I As Short

        For I = 1 To gam(TABPRF_nugam).nref
            If Selec(I) Then ProRef_SetVisible(visible, nugam, I)
        Next I
        Aff_TabProfRef()
    End Sub

    ''' <summary>
    ''' Central dispatcher; every command except INIT is logged through his before it runs.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)

        Dim NuGam2 As Integer
        Dim periph As e_periphRTF
        Dim CRtfDoc As RTFENGINECOMLib.GrRtfDocumentEngine

        If cmd <> "INIT" Then his("CMD " & cmd)

        ExitSub = False

        ' For the SELEC_ commands, the rows highlighted in the list are copied into Selec first,
        ' so change_visible acts on what the user picked.
        If StrLeft(cmd, "SELEC_") Then Call ListViewSelected_2_selec(Me.ListView1, 0)

        Select Case cmd

            Case "SELEC_VISIBLE=1" : change_visible(True)
            Case "SELEC_VISIBLE=0" : change_visible(False)
            ' Clears Selec and then flags references 1 to nref, so every reference of the range
            ' becomes visible.
            Case "ALL_VISIBLE=1" : Mat_raz(Selec)
                For I As Integer = 1 To gam(nugam).nref : Selec(I) = True : Next I
                change_visible(True) : Aff_TabProfRef()

            ' The loop always exits after one pass, so it acts as an If: a linked index of 0 means
            ' there is no next range, and nothing changes.
            Case "GAM_NEXT" : NuGam2 = gam(nugam).NEXT_nugam
                Do While NuGam2 > 0
                    nugam = NuGam2
                    TABPRF_nugam = nugam
                    Aff_TabProfRef()
                    Exit Do
                Loop
            Case "GAM_PREV" : NuGam2 = gam(nugam).PREV_nugam
                Do While NuGam2 > 0
                    nugam = NuGam2
                    TABPRF_nugam = nugam
                    Aff_TabProfRef()
                    Exit Do
                Loop

            ' Writes the list to an RTF file named from disc and the trimmed range name; EDIT_TOUT
            ' and EDIT_SELEC differ only in the flag StrRight derives from the TOUT suffix.
            Case "EDIT_TOUT", "EDIT_SELEC"
                CRtfDoc = New RTFENGINECOMLib.GrRtfDocumentEngine
                periph = e_periphRTF.editor
                Init_EdRTF(CRtfDoc, disc & "MELODY - Liste profilés de la gamme" & Trim(gam(nugam).nom) & ".RTF")
                RTF_Edit_ListView(CRtfDoc, Me.ListView1, StrRight(cmd, "TOUT"))
                Call Close_EdRTF(CRtfDoc, periph)
                CRtfDoc = Nothing

            ' Unlike MODIFIER, Selec is cleared instead of filled from the list. ML_val(1) passes
            ' the range to PROP_REF, and the list is redrawn only when the dialog sets ML_retour
            ' to -1.
            Case "MODIF_TOUT"
                Mat_raz(Selec)
                ML_val(1) = nugam
                PROP_REF.ShowDialog(Me)

                If ML_retour = -1 Then Aff_TabProfRef()

            Case "MODIFIER"
                Call ListViewSelected_2_selec(Me.ListView1, 0)
                ML_val(1) = nugam
                PROP_REF.ShowDialog(Me)

                If ML_retour = -1 Then Aff_TabProfRef()

            ' Table_Quitter runs before Close; Exit Sub skips the arrow update below, since
            ' FormClosed has just disposed the form.
            Case "VALIDER", "QUITTER"
                Call Table_Quitter(Me.ListView1)
                ExitSub = True
                Me.Close() : Exit Sub


            ' Does nothing itself; it exists so callers reach the arrow refresh at the end of
            ' xcmd.
            Case "INIT"

            ' Commands not listed above go to the shared table handler, for example SUPPRIMER from
            ' the Delete key or FILTRE_EDITER.
            Case Else
                Call Table_Cmd(Me, cmd)
        End Select

        ' Each arrow is shown only when the range links to a neighbour with a positive index.
        With gam(nugam)
            imgGAM_PREV.Visible = (.PREV_nugam > 0)
            imgGAM_NEXT.Visible = (.NEXT_nugam > 0)
        End With

    End Sub

    Private Sub Tab_Prf_Ref_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Keys.Escape has the value 27, the same as the ASCII code of the Escape character, so
            ' the comparison with KeyAscii works.
            Case System.Windows.Forms.Keys.Escape : Call xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Tab_Prf_Ref_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I, iaciD, iMAXI, iMINI As Integer, IsSteel As Boolean

        ' TABPRF_numat starts from the range's own material; the configured value is used only
        ' when that is 0.
        nugam = TABPRF_nugam : TABPRF_numat = gam(nugam).numat : With gam(nugam) : typ = .typ : End With
        Table_Objet = "Gamme " & Trim(gam(nugam).nom)
        table_obj = "PRF"

        iaciD = TAB_icoSUPPRIMER : TAB_icoSUPPRIMER = False
        iMINI = TAB_icoMINI : TAB_icoMINI = False
        iMAXI = TAB_icoMAXI : TAB_icoMAXI = False
        I = TAB_icoINVERSER : TAB_icoINVERSER = False
        If TABPRF_numat = 0 Then TABPRF_numat = GCfgInt("MELODY", "TABPRF_NUMAT", nuMatAcier)
        Call Tables_IniForm(Me)
        TAB_icoSUPPRIMER = iaciD
        TAB_icoMINI = iMINI
        TAB_icoMAXI = iMAXI
        TAB_icoINVERSER = I

        ' A material number outside 1..NBMATER counts as non-steel, so Materiau is never indexed
        ' out of range and the combo stays hidden.
        If (TABPRF_numat < 1) Or (TABPRF_numat > NBMATER) Then
            IsSteel = False
        Else
            IsSteel = Materiau(TABPRF_numat).typ = e_MaterialType.steel
        End If

        Me.cmbACIER.Visible = IsSteel

        If IsSteel Then
            With Me.Cmb_StandardsList
                ' Places the material combo 10 pixels to the right of the standards combo, on the
                ' same top line.
                I = .Top : Me.cmbACIER.Left = .Left + .Width + 10 : Me.cmbACIER.Top = I
            End With
            CmbMat_InitTyp(Me.cmbACIER, 0, e_MaterialType.steel)
            iniLoadForm = True
            Cmb_ListIndex_ItemData(cmbACIER, TABPRF_numat) : iniLoadForm = False
        End If

        Aff_TabProfRef()
        Call xcmd("INIT")
    End Sub

    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        If derREF > 0 Then
            Call xcmd("MODIFIER")
        End If
    End Sub

    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        ' Val reads the leading number of the item text: "12" gives 12, and text that does not
        ' start with a digit gives 0.
        derREF = Val(eventSender.FocusedItem.Text)
        Call xcmd("INIT")
    End Sub

    Private Sub Tab_Prf_Ref_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete : xcmd("SUPPRIMER")
        End Select
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        ' Relies on MouseDown firing before Click: a right click prints the selection only, and
        ' any other button prints the whole list.
        Call xcmd(IIf(DerButtonMouse = e_MouseButton.RIGHT, "EDIT_SELEC", "EDIT_TOUT")) : End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Public Sub tag2cmd(ByVal tag_Renamed As String)
        ' Menu tags are passed through NoBlanc and then run as command strings.
        Call xcmd(NoBlanc(tag_Renamed))
    End Sub

    Private Sub imgFTR_Editer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_Editer.Click
        Call xcmd("FILTRE_EDITER")
    End Sub
    Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Item As System.Windows.Forms.ToolStripMenuItem = eventSender
        Call tag2cmd(Item.Tag)
    End Sub

    Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Item As System.Windows.Forms.ToolStripMenuItem = eventSender
        Call tag2cmd(Item.Tag)
    End Sub

    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Position of the clicked entry relative to _ficder_0 in the File menu: if _ficder_0 sits
        ' at index 4 and the click is on index 6, Der is 2.
        Dim Der As Short = Me.mnuFichier.DropDownItems.IndexOf(eventSender) - Me.mnuFichier.DropDownItems.IndexOf(Me._ficder_0)
        Call table_ouvrir_der(Der)
        Call Tab_IniAff(ListView1)
        Call Aff_TabXXX()
    End Sub

#Region "Ajout du menu Element"

    Private Sub mnuSelection_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelection_Modify.Click
        Call xcmd("MODIFIER")
    End Sub

    Private Sub mnuALL_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Modify.Click
        Call xcmd("MODIF_TOUT")
    End Sub

    Private Sub mnuSELEC_VISIBLE_yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_VISIBLE_yes.Click
        Call xcmd("SELEC_VISIBLE=1")
    End Sub

    Private Sub mnuSELEC_VISIBLE_no_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_VISIBLE_no.Click
        Call xcmd("SELEC_VISIBLE=0")
    End Sub

    Private Sub mnuSELEC_VISIBLE_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_VISIBLE_help.Click
        Call CHM("PTQ2012_Profilés_Obsolètes")
    End Sub

    Private Sub mnuALL_Visible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuALL_Visible.Click
        Call xcmd("ALL_VISIBLE=1")
    End Sub

    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        Call TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
    End Sub

    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        Call TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
    End Sub

#End Region

End Class
