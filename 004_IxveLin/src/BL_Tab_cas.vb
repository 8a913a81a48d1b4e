' A Windows Forms table of load cases: ListView1 lists one case per row, and the row text begins
' with the case number. Most buttons, menu items, keys and list clicks become a command string for
' xcmd. xcmd reads the selected rows through Val(.Text) and changes the shared per-case arrays
' (nat, wzz, ncas, tcas) and the count nbcas. It then redisplays the list with Aff_TabCas and
' shows the edit and delete buttons only while DerCas is set. Load builds the submenu for changing
' case types and sends INIT, and Activated runs commands queued through saisieDon. The helpers add
' cases in pairs (Nouveau_Expl, Nouveau_Pont) or remove one case (delcas), keeping later cases and
' combination coefficients aligned.
Option Strict Off
Option Explicit On

Imports IxveLin.BoleroCom
Imports IxveLin.Bolero_Graphes
Friend Class BL_Tab_cas
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True by VALIDER and QUITTER just before the form closes, so the command loop in
    ''' ME_Activated stops instead of running more commands on a closed form.
    ''' </summary>
    Private ExitSub As Boolean
    ''' <summary>
    ''' Number of the last clicked case, parsed from the focused row's text; 0 means none. It gates
    ''' MODIFIER, the double-click edit and the visibility of imgPROP and imgSUPPRIMER.
    ''' </summary>
    Private DerCas As Short
    ''' <summary>
    ''' When True, the Resize and chk_RTF handlers return at once.
    ''' </summary>
    Private IsInitializing As Boolean

    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' H is the clicked item's position counted from _ficder_0, e.g. _ficder_0 at index 5 and
        ' the clicked item at 7 gives H = 2. The list is then rebuilt and redisplayed for the
        ' reopened table.
        Dim H As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_ficder_0)
        table_ouvrir_der(H)
        Tab_IniAff(ListView1)
        Aff_TabXXX()
    End Sub
    Private Sub ME_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        'à chaque sollicitation de la table remettre l'élément de commande
        'à sa position initiale
        xaX = 1000
        inisaisie() 'initialisation du niveau de menu
        ' Runs pending entries while NbNivmac stays positive; when saisieDon leaves xi positive,
        ' the first token xac(1) runs as a command.
        Do While NbNivmac > 0
            saisieDon(False)
            If xi > 0 Then
                xcmd(xac(1))
                If ExitSub Then Exit Sub
            End If
        Loop
    End Sub
    Private Sub ME_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Skipped while IsInitializing is set, so the layout is not recomputed during setup.
        If Me.IsInitializing Then Exit Sub
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub ME_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim Cancel As Short
        ' Cancel starts at 0 and is not read afterwards; the form is disposed in any case.
        Table_Form_Unload(Cancel, Me)
        Me.Dispose()
    End Sub


#Region "Declaration des fonctions de saisie"
	Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
		xcmd("INVERSER")
	End Sub

	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("SELECTION_MAXI")
	End Sub


	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("SELECTION_MINI")
	End Sub
	
	
	Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		xcmd("AJOUT_XCAS")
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

	Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
		xcmd("TRACER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub



	Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
		Table_ListView1_ColumnClick(ListView1.Columns.Item(eventArgs.Column), ListView1)
	End Sub
	
	
	Public Sub mnuGenCasQQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGenCasQQ.Click
		xcmd("AJOUT_XCAS")
	End Sub

	Private Sub Ini_MnuSelec_ChgCaseType()
		Dim i, j As Short
		Dim CaseTypes(100) As e_CaseType
		Dim ncaseType As Short
		' CaseType_Lst fills entries 1 to ncaseType; entry 0 of the array is not used here. i
		' starts at 0, so the first type reuses the existing first item of mnuSel_Nat.
		Call CaseType_Lst(ncaseType, CaseTypes)
		For j = 1 To ncaseType
			Call Aj_MnuSelec_ChgCaseType(i, CaseTypes(j))
		Next
	End Sub
	Private Sub Aj_MnuSelec_ChgCaseType(ByRef i As Short, ByVal CaseType As e_CaseType)
		Dim COMMANDE As String
		Dim caption As String
		caption = nature2name(CaseType)
		' The command carries the type value, e.g. type 3 gives "SELEC_NAT_3", which the Case Else
		' branch of xcmd handles.
		COMMANDE = "SELEC_NAT_" & CaseType
		Call createMenuItems(mnuSel_Nat, i, caption, COMMANDE)
		' i is ByRef, so the next call inserts after this item.
		i = i + 1
	End Sub
    ''' <summary>
    ''' A caption of "-" makes a separator. An item is inserted only when i &gt; 0; for i = 0 the
    ''' item already at InsertingPos is relabelled and reused. The Text comes from MsgNum1 and the
    ''' Tag holds the command.
    ''' </summary>
    Public Sub createMenuItems(ByRef parentItem As System.Windows.Forms.ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
        Dim IsSep As Boolean
        IsSep = False
        If caption = "-" Then
            Dim itx As New Windows.Forms.ToolStripSeparator
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, itx)
            IsSep = True
        Else
            Dim ity As New Windows.Forms.ToolStripMenuItem
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, ity)
        End If
        If parentItem.DropDownItems.Count > i + InsertingPos Then
            With parentItem.DropDownItems(i + InsertingPos)
                .Text = MsgNum1(caption)
                .Tag = COMMANDE
                .Visible = True
                If Not IsSep Then
                    ' Removing the handler before adding it keeps a reused item from firing
                    ' mnuItem_Click twice.
                    RemoveHandler .Click, AddressOf mnuItem_Click
                    AddHandler .Click, AddressOf mnuItem_Click
                End If
            End With
        End If
    End Sub
    Public Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim mnuctrl As Windows.Forms.ToolStripMenuItem = eventSender
        ' The item's Tag holds the command string set by createMenuItems.
        tag2cmd(mnuctrl.Tag)
    End Sub


    Public Sub mnuSelVider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelVider.Click
        xcmd("SEL.VIDER")
    End Sub
	''' <summary>
	''' Central dispatcher: each branch mutates shared case data, usually autosaves first with a
	''' label, and redisplays. The final lines refresh the button visibility for every command that
	''' does not close the form.
	''' </summary>
	Private Sub xcmd(ByRef cmd As String)
		Dim ncaseType As e_CaseType
		Dim stitre As String

		Dim i, selNb, nl, nuch As Integer

		Dim supcas(80) As Boolean
		Dim er As Boolean

		' Every command is logged through his before it runs.
		his("  " & cmd)
		ExitSub = False
		' Commands that begin or end with "SELEC" (e.g. "SELECTION_MINI", "SELEC_NAT_3") first
		' copy the ListView selection into the shared selection state.
		If (StrLeft(cmd, "SELEC") Or StrRight(cmd, "SELEC")) Then
			ListViewSelected_2_selec(ListView1, 0)
		End If

		Select Case cmd
			Case "SEL.VIDER"
				autosav("Vider les chargements sélectionnés")
				' Rows map to cases through Val(.Text); a row whose text gives 0 is skipped. wzz
				' is set to 0 for each selected case.
				For nl = 1 To ListView1.Items.Count
                    With ListView1.Items.Item(nl - 1)
                        nuch = Val(.Text)
                        If nuch > 0 And .Selected Then wzz(nuch) = 0
                    End With
				Next
				Aff_TabCas()

			Case "TRACER"
                Dim OldAffCha As e_AffEff_Cha
                Dim OldNomCas As String
                ' The display mode and case name are saved here, switched to per-case plotting for
                ' each selected case with wzz > 0, and restored after the loop.
                OldAffCha = GOAffCha
                OldNomCas = GONomCas
                GOAffCha = e_AffEff_Cha.nucas
				For nl = 1 To ListView1.Items.Count
					With ListView1.Items.Item(nl - 1)
						nuch = Val(.Text)
						If .Selected And nuch > 0 Then
                            If wzz(nuch) > 0 Then
                                GONomCas = nuch
                                MLgraph(e_Periph_graph.impr)
                            End If
                        End If
					End With
                Next
                GOAffCha = OldAffCha
                GONomCas = OldNomCas
            Case "AJOUT.PERM"
                autosav("Ajout d'un nouveau cas permanent")
                ' IniCasCP does nothing if a permanent case already exists.
                Call IniCasCP(False)
                Aff_TabCas()
            Case "AJOUT.CAS"
                ' 80 is the case capacity, matching supcas(80) and the CombCoefs range cleared in
                ' delcas. AJOUT.CAS only raises nbcas, exposing the next slot of the per-case
                ' arrays as it stands.
                If (nbcas < 80) Then
                    autosav("Ajout d'un nouveau cas RDM")
                    nbcas = nbcas + 1
                    Aff_TabCas()
                Else
                    affmsg(700, 1)
                End If

            Case "AJOUT.EX"
                ' These commands add two cases, so they need two free slots; e.g. nbcas = 79 is
                ' refused with message 700.
                If (nbcas + 2 <= 80) Then
                    autosav("Ajout d'un nouveau cas d'exploitation")
                    Call Nouveau_Expl(0)
                    Aff_TabCas()
                Else
                    affmsg(700, 2)
                End If
            Case "AJOUT.PR"
                If (nbcas + 2 <= 80) Then
                    autosav("Ajout d'un nouveau pont roulant")
                    Call Nouveau_Pont(0)
                    Aff_TabCas()
                Else
                    affmsg(700, 2)
                End If
            Case "SELECTION_MINI"
                Table_cmd_selec(ListView1, cmd, i)
                Aff_TabCas()
            Case "SELECTION_MAXI"
                Table_cmd_selec(ListView1, cmd, i)
                Aff_TabCas()
            Case "INVERSER"
                Table_cmd_selec(ListView1, cmd, i)
                Aff_TabCas()
            Case "MODIFIER"
                ' The case to edit is handed to the ML_CAS dialog through nucasMODIF. The range
                ' check rejects a DerCas that is beyond the current nbcas.
                If (DerCas > 0) Then
                    nucasMODIF = DerCas
                    If (0 < nucasMODIF And nucasMODIF <= nbcas) Then
                        ML_CAS.ShowDialog()
                        Aff_TabCas()
                    End If
                End If
            Case "AJOUT_XCAS"
                If (nbcas < 80) Then
                    XX_AJ_XCAS.ShowDialog()
                    Aff_TabCas()
                Else
                    affmsg(-184, "#-484#", 80)
                End If
            Case "SUPPRIMER"
                selNb = 0
                ' First pass only marks the selected cases. selNb also counts selected rows whose
                ' text does not give a case number.
                For nl = 1 To ListView1.Items.Count
                    With ListView1.Items.Item(nl - 1)
                        If (.Selected) Then
                            selNb = selNb + 1
                            nuch = Val(.Text)
                            If (nuch > 0) Then supcas(nuch) = True
                        End If
                    End With
                Next
                If selNb = 0 Then Exit Sub

                Call autosav("Suppression de " & CStr(selNb) & " Cas")
                ' Deleting runs from the highest case down because delcas moves every later case
                ' down by one. With cases 3 and 5 selected, deleting 3 first would move the old
                ' case 6 into slot 5 and delete it in place of the intended case.
                For nuch = nbcas To 1 Step -1
                    If (supcas(nuch)) Then
                        ' -1 for fSupCmb makes delcas delete any combination that uses this case.
                        Call delcas(nuch, -1)
                    End If
                Next nuch
                stitre = CStr(selNb) & " cas de charges supprimé(s)"
                Call MainMESSAGE(stitre, False)
                Aff_TabCas()
                Call redess()
            Case "VALIDER"
                Table_Quitter(ListView1)
                ' The selection is turned into the SelCas list before closing. Exit Sub skips the
                ' button update on the closed form.
                SelCas = cvLstElt(nbcas, Selec, " ", "A")
                ExitSub = True
                Me.Close()
                Exit Sub
            Case "QUITTER"
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub


            ' INIT changes nothing; it exists so the visibility update at the end runs, e.g. after
            ' Load or a list click.
            Case "INIT"

			Case Else
				If (wStrLeft(cmd, "SELEC_NAT_")) Then
                    ncaseType = Val(cmd)
                    stitre = "Sélection\Changer\Type->" & nature2name(ncaseType)

					' er tracks whether a change was made, so autosav runs once, just before the
					' first actual type change. Nothing is saved when every selected case already
					' has the type.
					er = False
					For nl = 1 To ListView1.Items.Count
                        With ListView1.Items.Item(nl - 1)
                            nuch = Val(.Text)
                            If nuch > 0 And .Selected Then
                                If nat(nuch) <> ncaseType Then
                                    If Not er Then Call autosav(stitre)
                                    er = True
                                    nat(nuch) = ncaseType
                                End If
                            End If
                        End With
					Next
					Aff_TabCas()

				Else
					If (wStrLeft(cmd, "MODIFIER.")) Then
                        nucasMODIF = Val(cmd)
                        If (0 < nucasMODIF And nucasMODIF <= nbcas) Then
                            ML_CAS.ShowDialog()
                            Aff_TabCas()
                        End If
					Else
						' Any command not handled above (e.g. EXCEL, AJ_NDC, PROP_TAB,
						' SELECTION_TOUT) goes to the shared Table_Cmd.
						Table_Cmd(Me, cmd)
					End If
				End If
		End Select
		Dim newState As Boolean
		' Edit and delete buttons are shown only while a case has been clicked.
		newState = (DerCas > 0)
		imgPROP.Visible = newState
		imgSUPPRIMER.Visible = newState
	End Sub

	Private Sub BL_Tab_cas_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Enter edits the last clicked case and Escape quits; the character code is compared with
		' the Keys values 13 and 27.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return
				xcmd("MODIFIER." & DerCas)
			Case System.Windows.Forms.Keys.Escape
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

    Private Sub ListView1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' MouseButtons Left, Right and Middle are &H100000, &H200000 and &H400000, so the division
        ' gives 1, 2 and 4 (left gives 1). imgEXCEL_Click reads the result after MouseDown has set
        ' it.
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        xcmd(Table_kEDIT())
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR())
    End Sub
    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
#End Region


    Private Sub BL_Tab_cas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Table_Objet = -575
        table_obj = "CHA"
        ' Table_Objet and table_obj are assigned before this and before any other shared Table_
        ' call in this handler.
        Tables_IniForm(Me)
        TabForm_Resize(Me, ListView1, ImgQuitter)
        Call Ini_MnuSelec_ChgCaseType()
        barOutilsAjout(imgNOUVEAU, IxveLin.ICO.imgDEFAUT, True, "#-442# #-575#")
        Aff_TabCas()
        ' DerCas is still 0 at this point, so INIT hides the edit and delete buttons.
        xcmd("INIT")
    End Sub

    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Table_OnClick_ICmbHeader(ICmbHeader)
    End Sub
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        If DerCas > 0 Then
            xcmd("MODIFIER." & DerCas)
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Row text that is not a number gives DerCas = 0, which hides the edit buttons again.
        DerCas = Val(sender.FocusedItem.Text)
        xcmd("INIT")
    End Sub
    Private Sub BL_Tab_cas_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
        End Select
    End Sub
    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' A right click, recorded by imgEXCEL_MouseDown, exports directly; any other click goes
        ' through xcmd and on to Table_Cmd.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ExportExcel_MSG()
    End Sub
    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        xcmd(TABLE_imgFTR_activer_Click())
    End Sub

    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
	Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
		xcmd("SELECTION_TOUT")
	End Sub
	Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
		xcmd("INVERSER_SELECTION")
	End Sub
    ''' <summary>
    ''' If a permanent case exists, control jumps to continu and only clears er. Otherwise the first
    ''' RDM slot with wzz = 0 and an empty name is reused. When there is none, the loop ends with
    ''' nucas = nbcas + 1.
    ''' </summary>
    Public Sub IniCasCP(Optional ByRef er As Boolean = False)
        Dim nucas As Short
        For nucas = 1 To nbcas
            If (nat(nucas) = e_CaseType.PERM) Then GoTo continu
        Next
        For nucas = 1 To nbcas
            If (nat(nucas) = e_CaseType.RDM And wzz(nucas) = 0 And ncas(nucas) = "") Then Exit For
        Next

        ' The new slot must not pass the limit in sys(3); e.g. nbcas = 4 with no free slot gives
        ' nucas = 5, which is refused with message 246 if sys(3) is 4.
        If nucas > sys(3) Then
            affmsg(246)
            er = True
            Exit Sub
        End If
        If nucas = nbcas + 1 Then
            nbcas = nbcas + 1
            wzz(nucas) = 0
        End If
        tcas(nucas) = "CHARGE PERMANENTE"
        nat(nucas) = e_CaseType.PERM
        ncas(nucas) = "CP"
        Call DonModif(-1)
continu:
        er = False
    End Sub
    ''' <summary>
    ''' With nexpl = 0 the number is derived from the existing EX2 cases, two per operation: 4 of
    ''' them give 4 / 2 + 1 = 3, naming the new pair "EXPL 3 POS 1" / "EX31" and "EXPL 3 POS 2" /
    ''' "EX32". There is no capacity check here, so callers check for two free slots. The function
    ''' returns the index of the first new case.
    ''' </summary>
    Public Function Nouveau_Expl(ByVal nexpl As Short) As Short
        Dim i As Integer
        If nexpl = 0 Then
            For i = 1 To nbcas
                If nat(i) = e_CaseType.EX2 Then
                    nexpl = nexpl + 1
                End If
            Next i
            nexpl = nexpl / 2 + 1
        End If


        For i = 1 To 2
            tcas(nbcas + i) = "EXPL " & nexpl & " POS " & i
            ncas(nbcas + i) = "EX" & nexpl & i
            nat(nbcas + i) = e_CaseType.EX2
        Next
        Nouveau_Expl = nbcas + 1
        nbcas = nbcas + 2
    End Function

    ''' <summary>
    ''' Same numbering as Nouveau_Expl, counted over the PR cases. The short names end in G for the
    ''' first position and D for the second, e.g. "PR2G" and "PR2D".
    ''' </summary>
    Public Function Nouveau_Pont(ByVal nexpl As Short) As Short
        Dim i As Short
        Dim cote As String
        If nexpl = 0 Then
            For i = 1 To nbcas
                If nat(i) = e_CaseType.PR Then
                    nexpl = nexpl + 1
                End If
            Next i
            nexpl = nexpl / 2 + 1
        End If

        cote = "G"
        For i = 1 To 2
            tcas(nbcas + i) = "PONT " & nexpl & " POS " & i
            ncas(nbcas + i) = "PR" & nexpl & cote
            nat(nbcas + i) = e_CaseType.PR
            cote = "D"
        Next
        Nouveau_Pont = nbcas + 1
        nbcas = nbcas + 2
    End Function


	''' <summary>
	''' Moves every case after nucas down by one slot across all per-case data: effg and effd, the
	''' effects at the other left and right positions, ATT_info, the names, wzz and nat. It then
	''' blanks the names of the last slot and resets its type to RDM.
	''' </summary>
	Public Sub delcas(ByRef nucas As Short, ByRef fSupCmb As Short)
		Dim i0 As Integer
		Dim itype, ia, i, ipt, iatt, nofr As Integer
		Dim listCH As Short
		Call DonModif(-1)
		For i0 = nucas + 1 To nbcas
			For itype = 1 To 3
				effg(i0 - 1, itype) = effg(i0, itype)
				effd(i0 - 1, itype) = effd(i0, itype)
				For ipt = 1 To NbPosD
					With autreposd(ipt)
						.eff(i0 - 1, itype) = .eff(i0, itype)
					End With
				Next
				For ipt = 1 To NbPosG
					With autreposg(ipt)
						.eff(i0 - 1, itype) = .eff(i0, itype)
					End With
				Next
			Next itype
			For itype = 1 To 6
				For iatt = 1 To nbAtt
					For ia = 1 To 4
						ATT_info(iatt).eff(ia, i0 - 1, itype) = ATT_info(iatt).eff(ia, i0, itype)
                    Next
				Next
			Next
			ncas(i0 - 1) = ncas(i0)
			tcas(i0 - 1) = tcas(i0)
			wzz(i0 - 1) = wzz(i0)
			nat(i0 - 1) = nat(i0)
		Next
		ncas(nbcas) = ""
		tcas(nbcas) = ""
		nat(nbcas) = e_CaseType.RDM
		' Combinations run from last to first. The index goes through listCH ByRef so
		' CBU_Supprimer or CBU_Set_Coefs can change where the loop continues.
		For i = nbcmb To 1 Step -1
            Call CBU_Get_Coefs(i)
            ' fSupCmb is combined with And; with -1, any combination with a nonzero coefficient
            ' for the deleted case is removed, and with 0 none is removed.
            If (fSupCmb And (CombCoefs(nucas) <> 0)) Then
                listCH = i
                CBU_Supprimer(listCH)
                i = listCH
            Else
                ' Otherwise the coefficients are shifted like the cases, and index nbcas upward is
                ' zeroed, e.g. deleting case 2 of 5 moves 3..5 to 2..4 and clears 5..80.
                For nofr = nucas + 1 To nbcas
                    CombCoefs(nofr - 1) = CombCoefs(nofr)
                Next nofr
                For nofr = nbcas To 80
                    CombCoefs(nofr) = 0.0!
                Next nofr
                listCH = i
                CBU_Set_Coefs(listCH)
                i = listCH
            End If
        Next
		' nbcas drops only at the end, because every loop above needs the old count.
		nbcas = nbcas - 1
	End Sub
    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Table_chkRTF_Click(Me)
    End Sub
    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        ' Blanks are removed from the tag with NoBlanc before it runs as a command.
        xcmd(NoBlanc(tag_Renamed))
    End Sub
    Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim H As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
        tag2cmd(mnuFiltres.DropDownItems.Item(H).Tag)
    End Sub
    Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim H As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
        tag2cmd(mnuFichier.DropDownItems.Item(H).Tag)
    End Sub
    Private Sub imgFTR_Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
        xcmd(TABLE_imgFTR_editer_Click())
    End Sub
    Private Sub imgFTR_Editer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
        DerButtonMouse = CType(e.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        ' The filter and standard lists are handled by shared routines that take this form.
        TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
    End Sub
    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
    End Sub

    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        ' Show-all and hide-all reuse the same commands as imgMAXI and imgMINI.
        xcmd("SELECTION_MAXI")
    End Sub

    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        xcmd("SELECTION_MINI")
    End Sub

    Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
        xcmd("INVERSER")
    End Sub

End Class
