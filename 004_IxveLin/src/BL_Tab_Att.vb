' A table form that lists numbered entries (at most 40, counted by nbAtt) and routes every button,
' menu item and key through the string dispatcher xcmd. That dispatcher opens modal edit dialogs
' (BL_LIEU, BL_REA3D, BL_CHA2), deletes entries by shifting ATT_info down, or passes unknown
' commands to the shared Table_Cmd. After most commands it calls ATT_Calcul and Aff_TabAtt to
' recompute and redraw the table. It then sets which buttons are visible from DerATT, the row last
' clicked, and from nbAtt. ExitSub lets a closing command stop the input loop run from Activated.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class BL_Tab_Att
    Inherits System.Windows.Forms.Form
    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The index is taken relative to the position of _ficder_0 in the menu: if _ficder_0 sits
        ' at 3 and the clicked item at 5, Index is 2.
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_ficder_0)
        table_ouvrir_der(Index)
        Tab_IniAff(ListView1)
        Aff_TabXXX()
    End Sub
    ''' <summary>
    ''' Set to True by VALIDER and QUITTER so the Activated loop stops once the form is closing.
    ''' </summary>
    Dim ExitSub As Boolean
    ''' <summary>
    ''' Numeric value of the text of the last clicked row; 0 means no selection, and a negative
    ''' value selects the second dialog path in xcmd.
    ''' </summary>
    Dim DerATT As Short
    Private Sub BL_Tab_Att_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' While NbNivmac is above zero, input is read with saisieDon; when xi is positive, the
        ' first xac entry is run as a command, and the loop ends early only if that command closed
        ' the form.
        xaX = 1000
        inisaisie()
        While NbNivmac > 0
            saisieDon(False)
            If xi > 0 Then
                xcmd(xac(1))
                If ExitSub Then Exit Sub
            End If
        End While
    End Sub
    Private Sub BL_Tab_Att_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Resize can fire inside InitializeComponent before the controls are ready, so it is
        ' ignored during construction.
        If IsInitializing Then Exit Sub
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub
    Private Sub BL_Tab_Att_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        table_open = False
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub
    Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
        xcmd("INVERSER")
    End Sub
    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("SELECTION_MAXI")
    End Sub
    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("SELECTION_MINI")
    End Sub
    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        xcmd("MODIFIER")
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub
    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SUPPRIMER")
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Dim clickedCol As System.Windows.Forms.ColumnHeader = ListView1.Columns.Item(eventArgs.Column)
        Table_ListView1_ColumnClick(clickedCol, ListView1)
    End Sub
    ''' <summary>
    ''' Commands that edit an entry (MODIFIER, "MODIFIER." prefixed, AJOUT_ATT) use the jatt branch,
    ''' all others jump to S20, and every path except closing ends at S30 to refresh button
    ''' visibility.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        his("  " & cmd, False, False)
        ExitSub = False
        Dim i As Integer
        Dim jatt As Integer
        If wStrLeft(cmd, "MODIFIER.") Then
            jatt = Val(cmd)
        Else
            Select Case cmd
                Case "AJOUT_ATT"
                    ' Caps the table at 40 entries: shows message -348 and jumps to S30 without
                    ' opening the dialog.
                    If (nbAtt >= 40) Then
                        affmsg(-348, "", "", "", "")
                        GoTo S30
                    End If
                    ' The new entry number, nbAtt + 1, is handed to BL_LIEU before the modal
                    ' dialog opens; once it returns, values are recomputed and the table redrawn.
                    BL_LIEU.TmpAtt_nu = nbAtt + 1
                    BL_LIEU.ShowDialog()
                    ATT_Calcul()
                    Aff_TabAtt()
                    GoTo S30
                Case "MODIFIER"
                    jatt = DerATT
                Case Else
                    GoTo S20
            End Select
        End If
        ' A positive jatt edits that entry in BL_LIEU, a negative one opens a secondary dialog,
        ' and zero opens none and only recomputes.
        Select Case jatt
            Case Is > 0
                BL_LIEU.TmpAtt_nu = jatt
                BL_LIEU.ShowDialog()
            Case Is < 0
                ' ML_val(1) must be set before the dialog opens: the gusset types use their
                ' diagonal count and every other type uses 3.
                Select Case ATT_typ
                    Case e_JType.AngleGusset
                        ML_val(1) = Att04.nbre_diag
                    Case e_JType.TubeGusset
                        ML_val(1) = att10.nbre_diag
                    Case Else
                        ML_val(1) = 3
                End Select
                ' The row number is the remainder of the absolute value by 100, e.g. -205 gives
                ' 205 Mod 100 = 5; negating first matters because VB's Mod keeps the sign.
                jatt = (-jatt) Mod 100
                ' Base and foot types go to BL_REA3D, the rest to BL_CHA2, each receiving the row
                ' number in nuatt.
                Select Case ATT_typ
                    Case e_JType.Base_RectTube, e_JType.Pied_TubeCirc_BRD, e_JType.Pied_TubeCirc_PLA
                        BL_REA3D.nuatt = jatt
                        BL_REA3D.ShowDialog()
                    Case Else
                        BL_CHA2.nuatt = jatt
                        BL_CHA2.ShowDialog()
                End Select
        End Select
        ' Every edit path ends here and then skips past S20 to S30.
        ATT_Calcul()
        Aff_TabAtt()
        GoTo S30
S20:
        Select Case cmd
            Case "SUPPRIMER"
                jatt = DerATT
                ' Decodes a negative selection the same way as the edit path; no selection or an
                ' out-of-range number falls through to S30 with no change.
                If jatt < 0 Then jatt = (-jatt) Mod 100
                If jatt < 1 Or jatt > nbAtt Then Exit Select
                ' Entry 1 cannot be deleted; message 9 is shown instead of the confirmation.
                If jatt = 1 Then
                    affmsg(9, "", "", "", "")
                ElseIf MsgBox(msgout(10, "", "", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Deletes by copying each later entry down one slot; with nbAtt = 4 and jatt =
                    ' 2, entry 3 goes to 2 and 4 to 3, then nbAtt becomes 3 and slot 4 is left as
                    ' is, beyond the count.
                    For i = jatt + 1 To nbAtt
                        ATT_info(i - 1).setFrom(ATT_info(i))
                    Next
                    nbAtt = nbAtt - 1
                    ATT_Calcul()
                    Aff_TabAtt()
                End If

            Case "VALIDER"
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                ' Leaves before S30 so no control is touched after Close.
                Exit Sub
            Case "QUITTER"
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub
            ' Does nothing itself; it only reaches S30 to refresh the buttons after Load and after
            ' a row click.
            Case "INIT"
            Case Else
                ' Any other command (export, print, filters, options) is handled by the shared
                ' table code with this form.
                Table_Cmd(Me, cmd)
        End Select
S30:
        ' Properties and Delete show only while a row is selected; New and the add menu show only
        ' while fewer than 40 entries exist.
        Dim aux As Boolean = (DerATT <> 0)
        imgPROP.Visible = aux
        imgSUPPRIMER.Visible = aux
        aux = (nbAtt < 40)
        imgNOUVEAU.Visible = aux
        mnuATT_Ajouter.Visible = aux
    End Sub
    Private Sub BL_Tab_Att_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter opens the selected entry and Escape quits the form.
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                xcmd("MODIFIER." & DerATT)
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
        xcmd("AIDE_GEN_TABLE")
    End Sub
    Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        xcmd("AJ_NDC")
    End Sub
    Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
        xcmd("PROP_TAB")
    End Sub
    Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' MouseButtons.Left is &H100000 and Right &H200000, so integer division stores 1 or 2;
        ' Click handlers such as imgEXCEL read it afterwards.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        xcmd(Table_kEDIT)
    End Sub
    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR)
    End Sub
    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub BL_Tab_Att_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' table_obj gets the type as two digits, e.g. ATT_typ 4 gives "A04".
        Table_Objet = "groupe d'#-389#/" & JType2Name(ATT_typ)
        table_obj = "A" & VB6.Format(ATT_typ, "00")

        Tables_IniForm(Me)
        TabForm_Resize(Me, ListView1, ImgQuitter)

        ' Adds the New button to the toolbar before the first display so INIT can set its
        ' visibility.
        barOutilsAjout(imgNOUVEAU, ICO.imgDEFAUT, True, "#-442# #-389#")

        Aff_TabAtt()
        xcmd("INIT")
    End Sub
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Table_OnClick_ICmbHeader(ICmbHeader)
    End Sub
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' Without a selected row a double-click does nothing.
        If DerATT = 0 Then Exit Sub
        xcmd("MODIFIER." & DerATT)
    End Sub
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The clicked row's text is read as a number; INIT then updates which buttons are shown.
        DerATT = Val(sender.FocusedItem.Text)
        xcmd("INIT")
    End Sub
    Private Sub BL_Tab_Att_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' The Delete key runs the same deletion as the toolbar button, including the
            ' confirmation.
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
        End Select
    End Sub
    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' Relies on MouseDown having stored the button before Click: a right click runs
        ' ExportExcel_CHG, otherwise the normal EXCEL command.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ExportExcel_MSG()
    End Sub
    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        xcmd(TABLE_imgFTR_activer_Click)
    End Sub
    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        ' Ignores check changes made while the designer sets up the controls.
        If IsInitializing Then Exit Sub
        Table_chkRTF_Click(Me)
    End Sub
    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
    ''' <summary>
    ''' Menu item tags become commands after NoBlanc, so a tag string must match a case handled in
    ''' xcmd or Table_Cmd.
    ''' </summary>
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        xcmd(NoBlanc(tag_Renamed))
    End Sub
    Private IsInitializing As Boolean
    <System.Diagnostics.DebuggerNonUserCode()> Sub New()
        ' Raised around InitializeComponent so Resize and chk_RTF handlers ignore events fired
        ' during setup.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub mnuATT_Ajouter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuATT_Ajouter.Click
        xcmd("AJOUT_ATT")
    End Sub
    Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The index is computed relative to _mnuFiltre_0, as in ficder_Click.
        Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
        tag2cmd(mnuFiltres.DropDownItems.Item(Index).Tag)
    End Sub
    Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
        tag2cmd(mnuFichier.DropDownItems.Item(Index).Tag)
    End Sub
    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
        xcmd("AJOUT_ATT")
    End Sub
    Private Sub imgFTR_Editer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
        xcmd(TABLE_imgFTR_editer_Click)
    End Sub
    Private Sub imgFTR_Editer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
        ' Stores the same 1 or 2 button code as the MouseDown handlers, here on MouseClick.
        DerButtonMouse = e.Button \ &H100000
    End Sub
    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        ' Filter selection is handled by the shared table code with this form and the combo box.
        TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
    End Sub

    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
    End Sub
End Class
