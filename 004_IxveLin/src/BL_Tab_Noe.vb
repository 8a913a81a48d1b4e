' Runs a table window for NOE records, and turns most button, menu and key events into text
' commands that xcmd dispatches. xcmd logs each command through his, closes the form itself on
' QUITTER, does nothing more for INIT, and hands any other command with the form to
' tables.Table_Cmd. Two pieces of form state tie the handlers together: DerNoe keeps the number
' read from the last clicked row for the MODIFIER commands, and ExitSub tells the Activated loop
' that a command closed the form. Mouse-down handlers store the pressed button in DerButtonMouse
' so that a later Click handler can pick a right-click action.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL_Tab_Noe
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only the QUITTER branch of xcmd sets this, and every xcmd call clears it first, so it
    ''' reflects just the last command run.
    ''' </summary>
    Private ExitSub As Boolean
    ''' <summary>
    ''' Zero until a row is clicked. The MODIFIER commands append it, so a row whose text is "12"
    ''' gives "MODIFIER.12".
    ''' </summary>
    Private DerNoe As Short
    Dim IsInitializing As Boolean
	
	Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' The offset is measured from _ficder_0's position, so if _ficder_0 sits at position 5 and
		' the clicked item at 7, Index is 2.
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_ficder_0)
        tables.table_ouvrir_der(Index)
        ' The list view is reset only after the table has been reopened, and then Aff_TabXXX
        ' redraws it.
        tables.Tab_IniAff(ListView1)
        BL_Table.Aff_TabXXX()
	End Sub
	
	Private Sub BL_Tab_Noe_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
		xaX = 1000
		
		inisaisie()
		' This form never changes NbNivmac, so the loop ends only when saisieDon or a dispatched
		' command brings it to zero, or when a command sets ExitSub.
		Do While NbNivmac > 0
			saisieDon(False)
			If xi > 0 Then
				xcmd(xac(1))
				' After QUITTER the form is closed, and FormClosed disposes it, so the loop must
				' not go on using it.
				If ExitSub Then Return
			End If
			
		Loop 
	End Sub
	Private Sub BL_Tab_Noe_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Resize
		If IsInitializing Then
			Exit Sub
		End If
		
		' Skipped while IsInitializing is True, so layout is not recomputed on a half-built form.
		Call TabForm_Resize(Me, ListView1, ImgQuitter)
		
	End Sub
	Private Sub BL_Tab_Noe_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
		' UnloadMode is never assigned, so Table_Form_Unload always receives 0.
		Dim UnloadMode As Integer
		Call tables.Table_Form_Unload(UnloadMode, Me)
		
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
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
		xcmd("SUPPRIMER")
	End Sub
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub ListView1_ColumnClick(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
		Dim ColumnHeader As System.Windows.Forms.ColumnHeader
		ColumnHeader = Me.ListView1.Columns.Item(eventArgs.Column)
		
		tables.Table_ListView1_ColumnClick(ColumnHeader, ListView1)
		
	End Sub
	Private Sub xcmd(ByRef cmd As String)
		' Logging comes before the Select, so even INIT, which has an empty branch, leaves a
		' trace.
		his("  " & cmd, False, False)
		
		ExitSub = False
		Select Case cmd
			Case "QUITTER"
                ' Table_Quitter gets the list view while the form is still open. ExitSub then lets
                ' the Activated loop stop once this call returns.
                tables.Table_Quitter(ListView1)
				
				ExitSub = True
				Me.Close()
			Case "INIT"
			Case Else
                tables.Table_Cmd(Me, cmd)
		End Select
		
	End Sub
	
	Private Sub BL_Tab_Noe_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Keys.Enter and Keys.Escape equal the character codes 13 and 27, so they can be
			' compared with the Asc value of the typed character.
			Case System.Windows.Forms.Keys.Enter 'ENTRER
				' Unlike the double-click path, there is no DerNoe check here, so with no row
				' clicked the command sent is "MODIFIER.0".
				xcmd("MODIFIER." & DerNoe)
			Case System.Windows.Forms.Keys.Escape 'QUITTER
				xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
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
		' MouseButtons.Left is &H100000, Right is &H200000 and Middle is &H400000, so integer
		' division by 1048576 gives 1, 2 and 4.
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		xcmd(tables.Table_kEDIT)
	End Sub
	
	Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd(tables.Table_kIMPR)
	End Sub
	
	Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
    Private Sub BL_Tab_Noe_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		
		' Both table identifiers are set before Tables_IniForm receives the form.
		tables.Table_Objet = CStr(-478)
        tables.table_obj = "NOE"

        tables.Tables_IniForm(Me)
		
		Call TabForm_Resize(Me, ListView1, ImgQuitter)
		
		imgSUPPRIMER.Visible = False
		imgMAXI.Visible = False
		imgMINI.Visible = False
		imgPROP.Visible = False
		imgVALIDER.Visible = False
		BL_Table.Aff_TabNoe()
		' INIT is only logged, because xcmd's INIT branch is empty.
		xcmd("INIT")
	End Sub
	
	''' <summary>
	''' Wired to Leave, so the header combo is acted on when focus leaves it, not when it is
	''' clicked.
	''' </summary>
	Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
		tables.Table_OnClick_ICmbHeader(ICmbHeader)
	End Sub
	
	
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		' DerNoe stays 0 until a row has been clicked, or when the row text has no leading number,
		' and in that case nothing is opened.
		If DerNoe > 0 Then
			xcmd("MODIFIER." & DerNoe)
		End If
	End Sub
	Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
		' Val reads only the leading number, so "12 abc" gives 12 and non-numeric text gives 0. A
		' value outside the Short range fails on assignment.
		DerNoe = Val(sender.FocusedItem.Text)
		xcmd("INIT")
	End Sub
	Private Sub BL_Tab_Noe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier flags start at &H10000, so Shift gives 1, Ctrl gives 2 and Alt gives 4 here,
		' and Ctrl+Shift gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Delete 'SUPPRIMER
				xcmd("SUPPRIMER")
		End Select
	End Sub
	Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
		' This works because imgEXCEL_MouseDown fires before Click and records the button.
		If DerButtonMouse = e_MouseButton.RIGHT Then
			ExportExcel_CHG()
		Else
			xcmd("EXCEL")
		End If
	End Sub
	Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
	
	Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
		ExportExcel_MSG()
	End Sub
	Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
		xcmd(tables.TABLE_imgFTR_activer_Click)
	End Sub
	Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
	
	Public Sub mnuSel_Afficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Afficher.Click
		xcmd("SELEC_AFFICHER")
	End Sub
	
	Public Sub mnuSel_Masquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Masquer.Click
		xcmd("SELEC_MASQUER")
	End Sub
	
	Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
		xcmd("SELECTION_TOUT")
	End Sub
	
	Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
		xcmd("INVERSER_SELECTION")
	End Sub
	
    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        If IsInitializing Then
            Exit Sub
        End If

        tables.Table_chkRTF_Click(Me)

    End Sub
	
	Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
		xcmd("OPTIONS_EDITION")
	End Sub
	
	''' <summary>
	''' Public entry point for menu tags. The tag passes through NoBlanc before it is dispatched as
	''' a command.
	''' </summary>
	Public Sub tag2cmd(ByVal tag_Renamed As String)
		xcmd(NoBlanc(tag_Renamed))
	End Sub
	
	
	Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Index is the clicked item's offset from _mnuFiltre_0 and is then used directly to read a
		' Tag from DropDownItems.
		Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
		tag2cmd(CStr(mnuFiltres.DropDownItems.Item(Index).Tag))
	End Sub
	
	Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
		tag2cmd(CStr(mnuFichier.DropDownItems.Item(Index).Tag))
	End Sub
	
	Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
		xcmd("INVERSER")
	End Sub
	
    Private Sub imgFTR_Editer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
        xcmd(tables.TABLE_imgFTR_editer_Click)
    End Sub
    Private Sub imgFTR_Editer_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
        DerButtonMouse = e.Button \ 1048576
    End Sub

    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        tables.TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
    End Sub
    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        tables.TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
    End Sub


    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        ' Sends the same command as the imgMAXI button.
        xcmd("SELECTION_MAXI")
    End Sub

    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        ' Sends the same command as the imgMINI button.
        xcmd("SELECTION_MINI")
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        ' The node of the last row clicked, as a double click does.
        If DerNoe > 0 Then xcmd("MODIFIER." & DerNoe)
    End Sub

End Class
