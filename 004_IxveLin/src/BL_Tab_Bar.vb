' Hosts the table list for the "BAR" table object and turns every button, menu, key and list
' action into a command string sent to xcmd. xcmd logs each command through his, handles QUITTER
' itself, ignores INIT and hands every other command to tables.Table_Cmd with this form. Derbar
' holds the number read from the last clicked row and is used to build "MODIFIER.n" commands.
' MouseDown handlers record the pressed button in the shared DerButtonMouse so that a later Click
' handler can branch on it. On activation, commands produced by saisieDon are replayed through
' xcmd until NbNivmac drops to zero or QUITTER closes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Friend Class BL_Tab_Bar
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by xcmd, True only when the current command was QUITTER, so the activation loop can stop
    ''' after the form has closed.
    ''' </summary>
    Private ExitSub As Boolean
    ''' <summary>
    ''' Taken from the focused row's text by ListView1_Click. Val returns a Double, so a number
    ''' above 32767 throws OverflowException on conversion to Short.
    ''' </summary>
    Private Derbar As Short
    Dim IsInitializing As Boolean


    ''' <summary>
    ''' Handler for the recent-table menu entries, which are not bound with Handles here.
    ''' </summary>
    Public Sub ficder_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Dim i As Short
        ' Gives the clicked entry's position counted from _ficder_0. For example, if _ficder_0 is
        ' item 5 and the clicked entry is item 7, i = 2 is passed to table_ouvrir_der. After that
        ' the list and display are refreshed.
        i = System.Convert.ToInt16(Me.mnuFichier.DropDownItems.IndexOf(eventSender) - Me.mnuFichier.DropDownItems.IndexOf(Me._ficder_0))
        tables.table_ouvrir_der(i)
        tables.Tab_IniAff(Me.ListView1)
        BL_Table.Aff_TabXXX()

    End Sub


    Private Sub BL_Tab_Bar_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated


        ' Sets the shared xaX before inisaisie runs.
        xaX = 1000
        Call inisaisie()
        ' Runs while the shared NbNivmac is positive. Each pass calls saisieDon, and when xi is
        ' positive it executes xac(1) as a command.
        While NbNivmac > 0
            Call saisieDon((False))
            If xi > 0 Then
                Call xcmd((xac(1)))
                ' A QUITTER has already closed and disposed the form, so the loop must not run
                ' another pass.
                If ExitSub = True Then Exit Sub
            End If
        End While
    End Sub

    Private Sub BL_Tab_Bar_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Resize events that arrive while IsInitializing is True are ignored.
        If IsInitializing = True Then Exit Sub
        TabForm_Resize(Me, Me.ListView1, Me.ImgQuitter)
    End Sub

    ''' <summary>
    ''' Clears tables.table_open, saves the form layout with an empty second argument, then disposes
    ''' the form.
    ''' </summary>
    Private Sub BL_Tab_Bar_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        tables.table_open = False
        Call SetupFormSave(Me, "")
        Call Me.Dispose()
    End Sub


    Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
        Call xcmd("INVERSER")
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call xcmd("SELECTION_MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call xcmd("SELECTION_MINI")
    End Sub


    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        Call xcmd("QUITTER")
    End Sub

    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        Call xcmd("SUPPRIMER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub


    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Call tables.Table_ListView1_ColumnClick(Me.ListView1.Columns(eventArgs.Column), Me.ListView1)
    End Sub

    ''' <summary>
    ''' Every command is logged with two leading spaces before it is dispatched. ExitSub is reset on
    ''' each call, so only a QUITTER in this call leaves it True.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        Call his(Space(2) & cmd, False, False)
        ExitSub = False
        Select Case cmd
            Case "QUITTER"
                ' Table_Quitter runs on the list before Close, and Return stops any further work
                ' on the closing form.
                Call tables.Table_Quitter(Me.ListView1)
                ExitSub = True
                Me.Close()
                Return
            ' INIT does nothing here. It is sent after Load and after each row click, so it only
            ' adds a log entry.
            Case "INIT"
            Case Else
                Call tables.Table_Cmd(Me, cmd)
        End Select
    End Sub


    Private Sub BL_Tab_Bar_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Enter edits the current bar, e.g. Derbar = 5 gives "MODIFIER.5". Unlike a double
            ' click, there is no check that Derbar is positive.
            Case System.Windows.Forms.Keys.Enter
                Call xcmd("MODIFIER." & Derbar)
            Case System.Windows.Forms.Keys.Escape
                Call xcmd("QUITTER")
        End Select
        ' The character is written back unchanged. The key is marked handled only when KeyAscii is
        ' 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
        Call xcmd("AIDE_GEN_TABLE")
    End Sub

    Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        Call xcmd("AJ_NDC")
    End Sub

    Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
        Call xcmd("PROP_TAB")
    End Sub

    Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' Turns the MouseButtons flag into a small code. Left (&H100000) gives 1, Right (&H200000)
        ' gives 2 and Middle (&H400000) gives 4.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        Call xcmd(tables.Table_kEDIT)
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Call xcmd(tables.Table_kIMPR)
    End Sub

    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub BL_Tab_Bar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Sets the shared Table_Objet and table_obj before Tables_IniForm sets up the form.
        Table_Objet = -481
        table_obj = "BAR"
        Call tables.Tables_IniForm(Me)
        TabForm_Resize(Me, Me.ListView1, Me.ImgQuitter)
        ' Five image buttons are hidden for this table. The Delete key still sends SUPPRIMER
        ' through KeyDown.
        imgSUPPRIMER.Visible = False
        imgMAXI.Visible = False
        imgMINI.Visible = False
        imgPROP.Visible = False
        imgVALIDER.Visible = False
        ' The list is filled by Aff_TabBar before INIT is sent, once the layout is done.
        Call BL_Table.Aff_TabBar()
        Call xcmd("INIT")
    End Sub


    ''' <summary>
    ''' Despite its name, this handler is bound to Leave, so it runs when focus leaves the header
    ''' combo.
    ''' </summary>
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Call tables.Table_OnClick_ICmbHeader(Me.ICmbHeader)
    End Sub

    Private Sub ListView1_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' A value of 0 or less means no row has been clicked yet, or the row text did not start
        ' with a number.
        If Derbar <= 0 Then Exit Sub
        Call xcmd("MODIFIER." & Derbar)
    End Sub

    ''' <summary>
    ''' Val reads the leading number of the focused item's text, e.g. "12 ..." gives 12 and a
    ''' non-numeric text gives 0. The sender is late-bound, which Option Strict Off permits.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        'UPGRADE_WARNING: Couldn't resolve default property of object sender.FocusedItem.Text.
        Derbar = Val(sender.FocusedItem.Text)
        Call xcmd("INIT")
    End Sub

    Private Sub BL_Tab_Bar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                Call xcmd("SUPPRIMER")
        End Select
    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' Relies on the MouseDown handler having stored the button first. A right click runs
        ' ExportExcel_CHG, and any other button sends the EXCEL command.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            Call ExportExcel_CHG()  'fonction propriete
        Else
            Call xcmd("EXCEL")
        End If

    End Sub

    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ' Called on every mouse move over the Excel image.
        Call ExportExcel_MSG()
    End Sub

    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        Call xcmd(tables.TABLE_imgFTR_activer_Click)
    End Sub

    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub


    Public Sub mnuSel_Afficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Afficher.Click
        Call xcmd("SELEC_AFFICHER")
    End Sub

    Public Sub mnuSel_Masquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Masquer.Click
        Call xcmd("SELEC_MASQUER")
    End Sub

    Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
        Call xcmd("SELECTION_TOUT")
    End Sub

    Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
        Call xcmd("INVERSER_SELECTION")
    End Sub

    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        If IsInitializing = True Then Exit Sub
        tables.Table_chkRTF_Click(Me)
    End Sub

    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        Call xcmd("OPTIONS_EDITION")
    End Sub
    ''' <summary>
    ''' Public entry point that lets tag-driven menus issue a command. The tag passes through
    ''' NoBlanc before reaching xcmd.
    ''' </summary>
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        Call xcmd(NoBlanc(tag_Renamed))
    End Sub
    Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim i As Short
        ' i is the clicked item's position relative to _mnuFiltre_0. The Tag of the DropDownItems
        ' entry at position i becomes the command.
        i = System.Convert.ToInt16(Me.mnuFiltres.DropDownItems.IndexOf(eventSender) - Me.mnuFiltres.DropDownItems.IndexOf(Me._mnuFiltre_0))
        tag2cmd(Me.mnuFiltres.DropDownItems.Item(i).Tag)
    End Sub

    Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim i As Short
        ' Same scheme as the filter menu, counted from _mnuTable_0 within the File menu.
        i = System.Convert.ToInt16(Me.mnuFichier.DropDownItems.IndexOf(eventSender) - Me.mnuFichier.DropDownItems.IndexOf(Me._mnuTable_0))
        tag2cmd(Me.mnuFichier.DropDownItems.Item(i).Tag)
    End Sub


    Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
        Call xcmd("INVERSER")
    End Sub

    Private Sub imgFTR_Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
        Call xcmd(tables.TABLE_imgFTR_editer_Click)
    End Sub

    Private Sub imgFTR_Editer_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
        ' Records the button on MouseClick, unlike the other images, which record it on MouseDown.
        DerButtonMouse = e.Button \ &H100000
    End Sub

    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        Call tables.TABLE_Cmb_FiltersList_Click(Me, Me.Cmb_FiltersList)
    End Sub

    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        Call tables.TABLE_Cmb_StandardsList_Click(Me, Me.Cmb_StandardsList)
    End Sub



    ''' <summary>
    ''' Sends the same command as the imgMAXI button. The menu below matches imgMINI.
    ''' </summary>
    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        xcmd("SELECTION_MAXI")
    End Sub

    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        xcmd("SELECTION_MINI")
    End Sub

    ''' <summary>
    ''' Unlike ListView1_DoubleClick, the command is sent even when Derbar is 0, giving "MODIFIER.0"
    ''' before any row has been clicked.
    ''' </summary>
    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        ' The bar of the last row clicked, as a double click does.
        Call xcmd("MODIFIER." & Derbar)
    End Sub

End Class
