' Edits the support reactions of one attach point and one bar at a time: one row per load case,
' each with a name, a title, a case type and six components (RX, RY, RZ as forces, MX, MY, MZ as
' moments). Load builds a row for every possible case, fills names, titles and types from the
' shared ncas, tcas and nat arrays, then affcmd shows ATT_info(nuatt).eff(nubar, case, component).
' Every navigation button first calls ValEff to store the grid under the current nuatt and nubar,
' then moves and redisplays. valide checks the case names and types, copies them back to the
' shared arrays, stores the grid and closes the form. Closing resets nuatt and nubar to 0, so the
' next Load clamps both to 1.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class BL_REA3D
	Inherits System.Windows.Forms.Form

	'-----------------------------------------------------------------
	'Réactions d'appui
	'-----------------------------------------------------------------
	Dim nucas As Short
	''' <summary>
	''' Set to -1 while Load fills the rows and to 0 afterwards, so txtNOM_TextChanged ignores text
	''' written by code and reacts only to typing.
	''' </summary>
	Dim ini As Short
	''' <summary>
	''' True when BL_Lock_ValPTQ is set and assUTI is not empty; it hides the add and validate
	''' buttons.
	''' </summary>
	Private LockML As Boolean
	''' <summary>
	''' Case type of each row as collected by valide, indexed 1 to 80; testcouple compares
	''' neighbouring entries.
	''' </summary>
	Dim natx(80) As Short
	''' <summary>
	''' Attach point on display, kept between 1 and nbAtt by Load and the navigation buttons.
	''' </summary>
	Public nuatt As Short
	Public nubar As Short
	''' <summary>
	''' Number of bars for navigation, taken from ATT_nbbar in Load and raised to 1 when it is 0.
	''' </summary>
	Dim nbbar As Short
	Private IsInitializing As Boolean
	'+------------------------------------
	'Mise en lecture d'une ligne attache
	'--------------------------------------
	Private Sub affcmd()
		Dim p As Boolean
		Dim fich As Short
		Dim nucas As Short
		
        ' Example: nuatt = 1 and nbAtt = 3 disables first and previous but enables next and last;
        ' with nbAtt = 1 all four are disabled.
        p = (nuatt > 1)
		cmdATT_PREM.Enabled = p
		cmdATT_PREC.Enabled = p
		
        p = nuatt < nbAtt
		cmdATT_SUIV.Enabled = p
		cmdATT_DERN.Enabled = p
		
        fich = nuatt
		lbl_nuATT.Text = nuatt & "/" & nbAtt
		lbl_nubar.Text = nubar & "/" & nbbar
		lblNUBARGRP.Visible = True
		' The bar label joins the bar's num and GRP fields with a dash.
		lblNUBARGRP.Text = ATT_info(fich).bar(nubar).num & "-" & ATT_info(fich).bar(nubar).GRP
		
        ' Only rows 1 to nbcas are filled; components 1 to 3 are shown as forces and 4 to 6 as
        ' moments, the same split ValEff uses when reading them back.
        For nucas = 1 To nbcas
            txtRX.Item(nucas).Text = RTF_module.valEFP(ATT_info(fich).eff(nubar, nucas, 1))
            txtRY.Item(nucas).Text = RTF_module.valEFP(ATT_info(fich).eff(nubar, nucas, 2))
            txtRZ.Item(nucas).Text = RTF_module.valEFP(ATT_info(fich).eff(nubar, nucas, 3))
            txtMX.Item(nucas).Text = RTF_module.valMOM(ATT_info(fich).eff(nubar, nucas, 4))
            txtMY.Item(nucas).Text = RTF_module.valMOM(ATT_info(fich).eff(nubar, nucas, 5))
            txtMZ.Item(nucas).Text = RTF_module.valMOM(ATT_info(fich).eff(nubar, nucas, 6))
        Next
	End Sub

    ''' <summary>
    ''' Entering a type combo makes its row the current case, as the name and title boxes do.
    ''' </summary>
    Private Sub cmbNATURE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNATURE.Enter
		Dim Index As Short = cmbNATURE.GetIndex(eventSender)
		nucas = Index
	End Sub

    ''' <summary>
    ''' ValEff must run while nuatt still points to the shown attach; otherwise affcmd would
    ''' overwrite the typed values before they are stored.
    ''' </summary>
    Private Sub cmdatt_prem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_PREM.Click
		ValEff()
		nuatt = 1
		affcmd()
	End Sub

    Private Sub cmdatt_dern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_DERN.Click
		ValEff()
        nuatt = nbAtt
		affcmd()
	End Sub
	
    ''' <summary>
    ''' Nothing is stored or redrawn when already on the last attach.
    ''' </summary>
    Private Sub cmdATT_suiv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_SUIV.Click
		Dim fich As Short
        fich = nuatt
        If fich < nbAtt Then
			ValEff()
			nuatt = fich + 1
			affcmd()
		End If
	End Sub

    Private Sub cmdATT_PREC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdATT_PREC.Click
		Dim fich As Short
		fich = nuatt
		If fich > 0 Then
			ValEff()
			nuatt = fich - 1
			affcmd()
		End If
	End Sub

    ''' <summary>
    ''' The bar buttons follow the same order as the attach buttons: store under the old bar, change
    ''' nubar, redisplay.
    ''' </summary>
    Private Sub cmdBAR_prem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_PREM.Click
		ValEff()
		nubar = 1
		affcmd()
	End Sub

    Private Sub cmdBAR_dern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_DERN.Click
		ValEff()
		nubar = nbbar
		affcmd()
	End Sub

    Private Sub cmdBAR_suiv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_SUIV.Click
		Dim fich As Short
		fich = nubar
		If fich < nbbar Then
			ValEff()
			nubar = fich + 1
			affcmd()
		End If
	End Sub

    ''' <summary>
    ''' Stops at bar 1; no save happens when the move is refused.
    ''' </summary>
    Private Sub cmdBAR_PREC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBAR_PREC.Click
		Dim fich As Short
		fich = nubar
		If fich > 1 Then
			ValEff()
			nubar = fich - 1
			affcmd()
		End If
	End Sub
	
    Private Sub BL_REA3D_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '------------------------------------------------------
        'echap
        '---------------------------------------------
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the dialog. KeyPreview is on, so this form sees the key before the
        ' focused control does.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
        ' The key code is written back as a character; a code of 0 would mark the key as handled.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Clamps the navigation state first. Example: nbAtt = 0 and nuatt = 5 become nbAtt = 1 and
    ''' nuatt = 1.
    ''' </summary>
    Private Sub BL_REA3D_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
        Dim hgt, Y As Single
		Dim L As Short
		Dim CRLF As String
		Dim SPC As String
		Dim TXT1 As String
		Dim strCountOfChars As String
		
        If nbAtt = 0 Then
            nbAtt = 1
        End If
        If nuatt < 1 Then
            nuatt = 1
        End If
        If nuatt > nbAtt Then
            nuatt = nbAtt
        End If
        nbbar = ATT_nbbar
        If nbbar = 0 Then
            nbbar = 1
        End If
        If nubar < 1 Then
            nubar = 1
        End If
        '----------------------------------------------------------------------
		barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALI, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgNOUVEAU, ICO.imgADD_LIN, True, "#-442#: #-801#=#-484# #-802#=#-587#")
        barOutilsAjout(imgTabCmb, ICO.imgBTN_comb, True, "#-710# #-599#''Table cmbperso")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		'----------------------------------------------------------------------
        LockML = BL_Lock_ValPTQ And (assUTI > "")
        imgNOUVEAU.Visible = Not LockML
        imgVALI.Visible = Not LockML
		'----------------------------------------------------------------------
        SetupFormRead(Me, "")
		' Blocks txtNOM_TextChanged until the rows are filled; reset to 0 further down.
		ini = - 1
        Me.Text = MsgNum("Descente de Charge en pied de poteau", False)

        ' Each extra row is loaded into every control array and placed one row height below the
        ' previous one. Example: row 1 at top 100 with height 20 puts row 2 at 120 and row 3 at
        ' 140, after the twips round trip.
        Y = VB6.PixelsToTwipsY(txtNOM.Item(1).Top)
        hgt = VB6.PixelsToTwipsY(txtNOM.Item(1).Height)
        For L = 2 To MaxCas
            Y = Y + hgt
            txtNOM.Load(L)
            txtNOM.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtNOM.Item(L).Visible = True
            txtTITRE.Load(L)
            txtTITRE.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtTITRE.Item(L).Visible = True
            cmbNATURE.Load(L)
            cmbNATURE.Item(L).Top = VB6.TwipsToPixelsY(Y)
            cmbNATURE.Item(L).Visible = True
            txtRX.Load(L)
            txtRX.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtRX.Item(L).Visible = True
            txtRY.Load(L)
            txtRY.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtRY.Item(L).Visible = True
            txtRZ.Load(L)
            txtRZ.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtRZ.Item(L).Visible = True
            txtMX.Load(L)
            txtMX.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtMX.Item(L).Visible = True
            txtMY.Load(L)
            txtMY.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtMY.Item(L).Visible = True
            txtMZ.Load(L)
            txtMZ.Item(L).Top = VB6.TwipsToPixelsY(Y)
            txtMZ.Item(L).Visible = True
        Next
        '--------------------------------------------------
        '  Remplissage des combos
        '--------------------------------------------------
        For L = 1 To MaxCas
            With cmbNATURE.Item(L).Items
                For i = LBound(cnat) To UBound(cnat)
                    .Add(cnat(i))
                    VB6.SetItemData(cmbNATURE.Item(L), .Count - 1, i)
                Next
            End With
        Next
		'----------------------------------------------
		'  Remplissage des champs
		'----------------------------------------------
		For L = 1 To nbcas
			' affCAS reads the shared name, title and type of the case into its row.
			affCAS(L)
		Next L
        ' Adding stays possible only when not locked and fewer than MaxCas cases exist; the unused
        ' rows are then hidden.
        imgNOUVEAU.Visible = Not LockML And nbcas < MaxCas
        For L = nbcas + 1 To MaxCas
            txtNOM.Item(L).Visible = False
            txtTITRE.Item(L).Visible = False
            cmbNATURE.Item(L).Visible = False
            txtRX.Item(L).Visible = False
            txtRY.Item(L).Visible = False
            txtRZ.Item(L).Visible = False
            txtMX.Item(L).Visible = False
            txtMY.Item(L).Visible = False
            txtMZ.Item(L).Visible = False
        Next

        ' The note lines are split by a carriage return, and the secondary lines are indented by
        ' four spaces.
        CRLF = ControlChars.Cr

        SPC = Space(4)
        strCountOfChars = "RX=réactions horizontales principales (transversales)" _
                & CRLF _
            & "RY=réactions verticales (compression>0, soulèvement<0)" _
                & CRLF & SPC & "Rz=réactions horizontales secondaires (longitudinales)" _
            & CRLF & "MZ=moments d'encastrement principaux" _
                & CRLF & SPC & "My=moments de torsions" _
                & CRLF & SPC & "Mx=moments d'encastrement secondaires"

        TXT1 = strCountOfChars
        affcmd()
        ini = 0
        ' With no case at all, the add command runs at once; which add runs depends on the mouse
        ' button last recorded in DerButtonMouse.
        If nbcas = 0 And Not LockML Then imgNOUVEAU_Click(imgNOUVEAU, New System.EventArgs())
        lbl_SensEfforts.Text = TXT1
        Positionne_nota()
	End Sub
	
    ''' <summary>
    ''' Fills one row from the shared case arrays and selects the combo entry whose item data equals
    ''' the case type.
    ''' </summary>
    Public Sub affCAS(ByRef nucas As Short)
        txtNOM.Item(nucas).Text = ncas(nucas)
        txtTITRE.Item(nucas).Text = tcas(nucas)
        Cmb_ListIndex_ItemData(cmbNATURE.Item(nucas), nat(nucas), -2)
    End Sub
	
    ''' <summary>
    ''' Setting nuatt and nubar to 0 here makes the next Load start on the first attach and bar.
    ''' </summary>
    Private Sub BL_REA3D_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'-----------------------------------------------------------------
		' au CH , on ne sauvegarde pas les valeurs saisies en CP
		'-----------------------------------------------------------------
        SetupFormSave(Me, "")
		'----------------------------------------------------------------------
		nuatt = 0
		nubar = 0
        BL_GRAPH.allum_nudiag = 0
        Me.Dispose()
	End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CHM("FRA_ATT/SAIEFF", "")
	End Sub

    ''' <summary>
    ''' The right button appends one blank case; the left button opens the dialog that adds several
    ''' cases.
    ''' </summary>
    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : xcmd("AJOUT.POND")
            Case e_MouseButton.LEFT : xcmd("AJOUT.XCAS")
		End Select
	End Sub

    Private Sub imgNOUVEAU_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOUVEAU.MouseDown
        ' MouseButtons values are multiples of &H100000: Left gives 1, Right 2 and Middle 4 after
        ' the integer division.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		Me.Close()
	End Sub
	
	'-----------------------------------------------------------------
	' GESTION DES COMMANDES
	'-----------------------------------------------------------------
	Sub xcmd(ByRef c As String)
		Dim DCAS As Short
		Dim ICAS As Short
		Dim nom As String
		Select Case c
			Case "AJOUT.POND"
				' A full list shows the limit and adds nothing.
				If nbcas = MaxCas Then
                    MsgBox(msgout(-348, "", "", "") & "=" & MaxCas)
                    Exit Sub
				End If
				' A new case starts with an empty name and title and the ELU type, and becomes the
				' current row.
				nbcas = nbcas + 1
				ncas(nbcas) = ""
				tcas(nbcas) = ""
				nat(nbcas) = e_CaseType.ELU
				nucas = nbcas
				aff_ligne(nucas)
				Positionne_nota()
			Case "AJOUT.XCAS"
                ' The dialog may raise nbcas; only the rows after the old count are filled and
                ' shown. Example: 3 cases before and 5 after shows rows 4 and 5.
                DCAS = nbcas
				XX_AJ_XCAS.ShowDialog()

                For nucas = DCAS + 1 To nbcas
                    aff_ligne(nucas)
                Next
                Positionne_nota()

            Case "SUPPRIMER"
                ' Nothing happens unless a row was entered first.
                If nucas = 0 Then Exit Sub
                nom = txtNOM.Item(nucas).Text & " " & txtTITRE.Item(nucas).Text
                If MsgBox("Confirmation Suppression ligne " & nucas & cr & nom, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' The on-screen rows move up, and delcas deletes the stored case as the case
                    ' table does: names, types, values of every attach and bar, combinations.
                    For ICAS = nucas + 1 To MaxCas
                        txtNOM.Item(ICAS - 1).Text = txtNOM.Item(ICAS).Text
                        txtTITRE.Item(ICAS - 1).Text = txtTITRE.Item(ICAS).Text
                        cmbNATURE.Item(ICAS - 1).SelectedIndex = cmbNATURE.Item(ICAS).SelectedIndex
                        txtRX.Item(ICAS - 1).Text = txtRX.Item(ICAS).Text
                        txtRY.Item(ICAS - 1).Text = txtRY.Item(ICAS).Text
                        txtRZ.Item(ICAS - 1).Text = txtRZ.Item(ICAS).Text
                        txtMX.Item(ICAS - 1).Text = txtMX.Item(ICAS).Text
                        txtMY.Item(ICAS - 1).Text = txtMY.Item(ICAS).Text
                        txtMZ.Item(ICAS - 1).Text = txtMZ.Item(ICAS).Text
                    Next
                    txtNOM.Item(MaxCas).Text = ""
                    txtTITRE.Item(MaxCas).Text = ""
                    cmbNATURE.Item(MaxCas).SelectedIndex = -1
                    txtRX.Item(MaxCas).Text = ""
                    txtRY.Item(MaxCas).Text = ""
                    txtRZ.Item(MaxCas).Text = ""
                    txtMX.Item(MaxCas).Text = ""
                    txtMY.Item(MaxCas).Text = ""
                    txtMZ.Item(MaxCas).Text = ""
                    ' nbcas still holds the count before delcas, so this hides the last filled
                    ' row, which is now empty after the shift. Example: 4 cases, row 2 deleted:
                    ' rows 3 and 4 move up to 2 and 3, and row 4 is hidden.
                    txtNOM.Item(nbcas).Visible = False
                    txtTITRE.Item(nbcas).Visible = False
                    cmbNATURE.Item(nbcas).Visible = False
                    txtRX.Item(nbcas).Visible = False
                    txtRY.Item(nbcas).Visible = False
                    txtRZ.Item(nbcas).Visible = False
                    txtMX.Item(nbcas).Visible = False
                    txtMY.Item(nbcas).Visible = False
                    txtMZ.Item(nbcas).Visible = False
                    BL_Tab_cas.delcas(nucas, -1)
                    ' The current row is dropped when it now lies beyond the case count.
                    If nucas > nbcas Then nucas = 0
                    Positionne_nota()
                End If
        End Select
    End Sub
	
	''' <summary>
	''' Shows one case row and makes all nine of its controls visible.
	''' </summary>
	Private Sub aff_ligne(ByVal nucas As Short)
		affCAS(nucas)

		txtNOM.Item(nucas).Visible = True
		txtTITRE.Item(nucas).Visible = True
		cmbNATURE.Item(nucas).Visible = True
		txtRX.Item(nucas).Visible = True
		txtRY.Item(nucas).Visible = True
		txtRZ.Item(nucas).Visible = True
		txtMX.Item(nucas).Visible = True
		txtMY.Item(nucas).Visible = True
		txtMZ.Item(nucas).Visible = True
	End Sub

    Private Sub imgTabCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTabCmb.Click
		ML_Tab_cmb.ShowDialog()
	End Sub
	
    Private Sub imgVALI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALI.Click
		valide()
	End Sub
	
	'-------------------------------------------------------------------------------
	' TEST SI PAS DE CAS POSANT ISOLE DANS UNE SERIE DE DEPORTES
	'-------------------------------------------------------------------------------
	Private Function testcouple(ByRef npr As Short, ByRef I As Short) As Short
		testcouple = - 1
		If npr Mod 2 = 1 Then
			' Row 80 is the last index of natx, so an odd occurrence there has no row left for its
			' partner.
			If I = 80 Then
				testcouple = 0
			ElseIf natx(I + 1) <> natx(I) Then 
				testcouple = 0
			End If
		Else
			If I > 1 Then
				If natx(I - 1) <> natx(I) Then testcouple = 0
			End If
		End If
	End Function
	''' <summary>
	''' Records the button so the header double-click below can tell a right-button action.
	''' </summary>
	Private Sub lblRX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblRX.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	''' <summary>
	''' A right-button double-click on the header empties the whole column, hidden rows included,
	''' since the loop runs to the array count.
	''' </summary>
	Private Sub lblRX_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRX.DoubleClick
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtRX.Count
				txtRX.Item(L).Text = ""
			Next 
		End If
	End Sub
	Private Sub lblRY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblRY.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	Private Sub lblRY_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRY.DoubleClick
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtRY.Count
				txtRY.Item(L).Text = ""
			Next 
		End If
	End Sub
	Private Sub lblRZ_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblRZ.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	Private Sub lblRZ_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRZ.DoubleClick
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtRZ.Count
				txtRZ.Item(L).Text = ""
			Next 
		End If
	End Sub
	Private Sub lblMX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMX.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	''' <summary>
	''' The moment columns are emptied on a single right-button click, not a double-click.
	''' </summary>
	Private Sub lblMX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMX.Click
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtMX.Count
				txtMX.Item(L).Text = ""
			Next 
		End If
	End Sub
	Private Sub lblMy_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMY.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	Private Sub lblMy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMY.Click
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtMY.Count
				txtMY.Item(L).Text = ""
			Next 
		End If
	End Sub
	Private Sub lblMz_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblMZ.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
	Private Sub lblMz_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMZ.Click
		Dim L As Short
		If DerButtonMouse = e_MouseButton.RIGHT Then
			For L = 1 To txtMZ.Count
				txtMZ.Item(L).Text = ""
			Next 
		End If
	End Sub
    '-------------------------------------------------------------------------------------
	' KEY PRESS
	Private Sub cmbNATURE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbNATURE.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = cmbNATURE.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtRX.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtRX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRX.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtRX.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtRY.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtRY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtRY.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtRZ.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtRZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRZ.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtRZ.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtMX.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtMX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMX.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtMX.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtMY.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtmY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtMY.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtMZ.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtMZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMZ.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtMZ.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			' On the last case row, Return leaves focus where it is.
			Case System.Windows.Forms.Keys.Return
				If I < nbcas Then
					txtNOM.Item(I + 1).Focus()
				End If
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    '-------------------------------------------------------------------------------
	' TEXT CHANGE
	Private Sub txtNOM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOM.TextChanged
        If IsInitializing Then Exit Sub
		Dim Index As Short = txtNOM.GetIndex(eventSender)
		Dim I As Short
		I = Index
		' Text written by code during Load is ignored here.
		If ini <> 0 Then Exit Sub
		Dim t As String
		t = txtNOM.Item(I).Text
        Dim natCas As e_CaseType
		Dim titre As String = ""
        natCas = e_CaseType.RDM
		
		Select Case t
			Case "CP" : natCas = e_CaseType.PERM : titre = "CHARGE PERMANENTE "
			Case "VGS" : natCas = e_CaseType.WIND : titre = "VENT GAUCHE SURP."
			Case "VGD" : natCas = e_CaseType.WIND : titre = "VENT GAUCHE DEPR."
			Case "VDS" : natCas = e_CaseType.WIND : titre = "VENT DROITE SURP."
			Case "VDD" : natCas = e_CaseType.WIND : titre = "VENT DROITE DEPR."
			Case "VPS" : natCas = e_CaseType.WIND : titre = "VENT PIGNON SURP."
			Case "VPD" : natCas = e_CaseType.WIND : titre = "VENT PIGNON DEPR."
			Case "NG" : natCas = e_CaseType.SNOW : titre = "NEIGE NORMALE"
			Case "NA", "NAC", "NACC" : natCas = e_CaseType.SNOW : titre = "NEIGE ACCIDENT" : natCas = e_CaseType.ACC
			Case "TMP", "TEMP" : natCas = e_CaseType.TEMP : titre = "Température"
			' These ranges compare strings, so "TMP3" falls between "TMP1" and "TMP9" and gives
			' the title "Température 3".
			Case "TMP1" To "TMP9", "TEMP1" To "TEMP9"
				natCas = e_CaseType.TEMP : titre = "Température " & StrRight(t, 1, False)
			' This exact list has to come before the EX..G range, because "EX2" also sorts between
			' "EX1G" and "EX9G" and would otherwise get the EX2 type. "EX1" sorts before "EX1G",
			' so it reaches the last EX range.
			Case "EX2", "EX3", "EX4", "EX5", "EX6", "EX7", "EX8", "EX9" : natCas = e_CaseType.EX1
			Case "EX1G" To "EX9G", "EX1D" To "EX9D"
				natCas = e_CaseType.EX2
			Case "EX1" To "EX9" : natCas = e_CaseType.EX1
			Case "PR1G" To "PR9G", "PR1D" To "PR9D"
				natCas = e_CaseType.PR
			Case "ELU" : natCas = e_CaseType.ELU
			Case "CM01" To "CM99", "ELU01" To "ELU99"
                natCas = e_CaseType.ELU
        End Select
        If natCas > 0 Then
            If txtTITRE.Item(I).Text = "" And cmbNATURE.Item(I).SelectedIndex = -1 Then
                txtTITRE.Item(I).Text = titre
                ' The entry is chosen by list position natCas - 1, not by item data, so a type
                ' value of 1 selects the first entry.
                cmbNATURE.Item(I).SelectedIndex = natCas - 1
            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' ENTER
    Private Sub txtNOM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOM.Enter
        Dim Index As Short = txtNOM.GetIndex(eventSender)
        Dim I As Short
        I = Index
        nucas = I
    End Sub

    '-------------------------------------------------------------------------------
	' KEY PRESS
	Private Sub txtNOM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNOM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtNOM.GetIndex(eventSender)
		Dim I As Short
		
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : txtTITRE.Item(I).Focus()
			Case Asc("a") To Asc("z") : KeyAscii = KeyAscii - 32
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    Private Sub txtTITRE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTITRE.Enter
        Dim Index As Short = txtTITRE.GetIndex(eventSender)
        Dim I As Short
        I = Index
        nucas = I
    End Sub

    Private Sub txtTITRE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTITRE.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtTITRE.GetIndex(eventSender)
		Dim I As Short
		I = Index
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : cmbNATURE.Item(I).Focus()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub

    ''' <summary>
    ''' Reads the text as a moment when lbl starts with "MZ", otherwise as a force.
    ''' </summary>
    Function GetEff(ByRef txt As String, ByRef lbl As String) As Single
        If StrLeft(lbl, "MZ", False) Then
            GetEff = RTF_module.Get_MOM(txt)
        Else
            GetEff = RTF_module.Get_EFP(txt)
        End If
    End Function

    '------------------------------------------------------------------------------------------
    ' enregistrement des valeur de la ligne affichee
    '------------------------------------------------------------------------------------------
    Private Sub ValEff()
        Dim i As Short

        For i = 1 To nbcas
            With ATT_info(nuatt)
                .eff(nubar, i, 1) = RTF_module.Get_EFP(txtRX.Item(i).Text)
                .eff(nubar, i, 2) = RTF_module.Get_EFP(txtRY.Item(i).Text)
                .eff(nubar, i, 3) = RTF_module.Get_EFP(txtRZ.Item(i).Text)
                .eff(nubar, i, 4) = RTF_module.Get_MOM(txtMX.Item(i).Text)
                .eff(nubar, i, 5) = RTF_module.Get_MOM(txtMY.Item(i).Text)
                .eff(nubar, i, 6) = RTF_module.Get_MOM(txtMZ.Item(i).Text)
            End With
        Next
    End Sub
	
	'-----------------------------------------------------------------
	' VALIDATION
	'-----------------------------------------------------------------
	Private Sub valide()
        Dim I As Short
        Dim dejaRDM As Boolean
        Dim natm As Short
        Dim k As Short
        Dim n As Short
        ' This local ncas hides the shared array of the same name, which is why storing uses
        ' COMMUN.ncas.
        Dim ncas(80) As String
        Dim nbt As Short
        Dim np As Short
        Dim indic As Short
        Dim car As String

        nbt = 0
        np = 0
        n = 0

        '---les cas de charge-----------
        For I = 1 To nbcas
            ncas(I) = UCase(txtNOM.Item(I).Text)
            ' An empty name skips the letter and uniqueness checks. A name must start with A to Z
            ' and must differ from every earlier name. Example: "CP" on rows 1 and 3 stops at row
            ' 3.
            If ncas(I) > "" Then
                car = Microsoft.VisualBasic.Left(ncas(I), 1)
                If car < "A" Or car > "Z" Then
                    affmsg(-77, "nom cas de charge", "", "", "")
                    txtNOM.Item(I).Focus()
                    Exit Sub
                End If

                For k = 1 To I - 1
                    If ncas(k) = ncas(I) Then
                        affmsg(-78, ncas(I), "", "", "")
                        txtNOM.Item(I).Focus()
                        Exit Sub
                    End If
                Next k
            End If

            natm = CMB_ItemData(cmbNATURE.Item(I))

            ' A row with no type passes only when it is blank: no name, no title, and all six
            ' values zero. indic holds -1 for True and 0 for False.
            If cmbNATURE.Item(I).SelectedIndex = -1 Then
                indic = (ncas(I) = "") And (txtTITRE.Item(I).Text = "")
                If indic Then indic = (valtxt(txtRX.Item(I).Text) = 0)
                If indic Then indic = (valtxt(txtRY.Item(I).Text) = 0)
                If indic Then indic = (valtxt(txtRZ.Item(I).Text) = 0)
                If indic Then indic = (valtxt(txtMX.Item(I).Text) = 0)
                If indic Then indic = (valtxt(txtMY.Item(I).Text) = 0)
                If indic Then indic = (valtxt(txtMZ.Item(I).Text) = 0)
                If Not indic Then
                    affmsg(-151, "", "", "", "") : cmbNATURE.Item(I).Focus() : Exit Sub
                End If

            Else
                If natm = e_CaseType.RDM Then
                    ' The RDM information message appears at most once per validation.
                    If Not dejaRDM Then
                        dejaRDM = True
                        MsgBox("Les chargements RDM ne sont utilisés que par les combinaisons perso", MsgBoxStyle.Information, Prog)
                    End If
                End If
            End If
            natx(I) = natm
        Next I
        '----tests sous chargements ptr------------------------
        For I = 1 To nbcas
            Select Case natx(I)
                Case e_CaseType.PR ' princ en tete
                    nbt = nbt + 1
                    indic = testcouple(nbt, I)
                Case e_CaseType.PR2 ' secon en tete
                    np = np + 1
                    indic = testcouple(np, I)
                Case Else
                    indic = - 1
            End Select
            If Not indic Then
                affmsg(-79, "", "", "", "") : cmbNATURE.Item(I).Focus() : Exit Sub
            End If
        Next I
        If np Mod 2 = 1 Or nbt Mod 2 = 1 Then
            affmsg(-79, "", "", "", "")
            Exit Sub
        End If

        '-------------------------------------------------
        '  stockage des cas et des actions
        '-------------------------------------------------
        For I = 1 To nbcas
            COMMUN.ncas(I) = ncas(I)
            tcas(I) = txtTITRE.Item(I).Text
            nat(I) = natx(I)
            If nat(I) = -1 Then nat(I) = e_CaseType.ELU
        Next I
        ' The grid of the current attach and bar is stored last, just before closing.
        ValEff()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Places the note 1.5 row heights below the top of the last case's name box, which is half a
    ''' row below that box. Example: top 200 and height 20 give 230. The note is hidden when it has
    ''' no text or there are no cases.
    ''' </summary>
    Sub Positionne_nota()
        With lbl_SensEfforts
            If .Text > "" And nbcas > 0 Then
                .Visible = True
                .Top = txtNOM.Item(nbcas).Top + (txtNOM.Item(1).Height * 1.5)
            Else
                .Visible = False
            End If
        End With
    End Sub
End Class
