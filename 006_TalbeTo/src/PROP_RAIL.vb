' Edits one rail record from the shared tab_rail table, or a new one when the caller passes index
' 0 in ML_val(1), and draws its cross-section. Load copies the entry into the working record r and
' shows it. Toolbar clicks, Escape/Enter and the input loop in Activated all route their commands
' through xcmd. Navigation and validation call Lire_gosub, which reads the text boxes back into r,
' stores r in the table and rewrites the rail file only when a field changed. The preview flag
' persists in RL_RAIL.CFG, and apercuSEC resizes the form and redraws the outline from the current
' field values.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class PROP_RAIL
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set by QUITTER and VALIDER once the form has closed, so the Activated loop stops dispatching
	''' to a disposed form.
	''' </summary>
	Dim ExitSub As Boolean
	
	''' <summary>
	''' Index of the edited entry in tab_rail, 1 to NbRail; 0 means a new rail that Lire_gosub
	''' appends.
	''' </summary>
	Dim nurail As Short
	''' <summary>
	''' Working copy of the record; edits reach tab_rail only through Lire_gosub.
	''' </summary>
	Dim r As METAL.t_rail
	
	Dim Apercu As Boolean
	''' <summary>
	''' Scale factors set by Echelle and applied to contour coordinates in apercuSEC.
	''' </summary>
	Dim qx, qy As Single
    Private IsInitializing As Boolean
	
	Private Sub xcmd(ByRef c As String)
		Dim sav As Boolean
		
		
		hisActivControl(Me)
		his("CMD " & c, False, False)
		ExitSub = False
		Select Case c
			Case "COULEUR"
				With dlgCOLORColor
					.Color = lblCol.BackColor
					.ShowDialog()
					lblCol.BackColor = .Color
				End With
			Case "SUIVANT"
				' Saving before the index moves keeps edits to the current rail; the bounds test
				' comes after, so at the last rail the command still saves but does not move.
				Lire_gosub(sav)
				If nurail >= NbRail Then Exit Sub
				nurail = nurail + 1
				r = tab_rail(nurail)
				AffRail()
				apercuSEC()
                MX_Tab_Rails.Aff_TabRail()
			Case "PRECEDENT"
				Lire_gosub(sav)
				If nurail <= 1 Then Exit Sub
				nurail = nurail - 1
				r = tab_rail(nurail)
				AffRail()
				apercuSEC()
                MX_Tab_Rails.Aff_TabRail()
			Case "QUITTER"
				' ML_retour tells the caller the outcome: 0 for quit, -1 after VALIDER has stored
				' the record.
				ML_retour = 0
				ExitSub = True
				Me.Close()
			Case "VALIDER"
				Lire_gosub(sav)
				ML_retour = -1
				ExitSub = True
				Me.Close()
			Case Else
				' Unknown command names are reported with message -37, the command and the form
				' tag.
				affmsg(-37, "CMD " & c, CStr(Me.Tag), "", "")
		End Select
	End Sub
	Private Sub Lire_gosub(ByRef sav As Boolean)
		
		Dim nn As Short
		
		
		' Fields are read first so r holds the screen state before the comparison.
		LecRail()
		If nurail > 0 Then
			sav = False
			With r
				nn = nurail
				' Inside this With, dotted names refer to the stored entry and r. names to the
				' edited copy; any difference, the name compared without surrounding spaces, sets
				' sav.
				With tab_rail(nn)
					If .diam_galet <> r.diam_galet Then sav = True
					If .haut_ame <> r.haut_ame Then sav = True
					If .larg_bou <> r.larg_bou Then sav = True
					If .eff_adm <> r.eff_adm Then sav = True
					If .poids <> r.poids Then sav = True
					If .ep_ame <> r.ep_ame Then sav = True
					If .ep_sem <> r.ep_sem Then sav = True
					If .larg_sem <> r.larg_sem Then sav = True
					If .haut_bou <> r.haut_bou Then sav = True
					If .PRIX <> r.PRIX Then sav = True
					If .COULEUR <> r.COULEUR Then sav = True
					If Trim(.nom) <> Trim(r.nom) Then sav = True
				End With
				' The entry is overwritten even when nothing changed; sav only decides whether the
				' file is rewritten.
				tab_rail(nurail) = r
			End With
		Else
			' A new rail takes slot NbRail+1 while nurail stays 0.
			NbRail = NbRail + 1
			tab_rail(NbRail) = r
			sav = True
		End If
		If sav Then SavFicRail(False)
	End Sub
	
	Private Sub PROP_RAIL_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
        xaX = 1000
        inisaisie()
        ' Loops while NbNivmac is positive, taking actions from saisieDon and dispatching them by
        ' type in xac(1), with the command name in xac(2).
        While (NbNivmac > 0)
            saisieDon(False)

            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK"
                        chk_activate(Me)
                    Case "TXT"
                        txt_activate(Me)
                    Case "CMB"
                        cmb_activate(Me)
                    Case "CMD"
                        xcmd(xac(2))
                        ' Stop once the form has closed itself.
                        If ExitSub Then Exit Sub
                End Select
            End If
        End While
    End Sub
	
	Private Sub PROP_RAIL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Keys.Escape and Keys.Return equal the character codes 27 and 13, so the typed code can
		' be compared directly.
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
			Case System.Windows.Forms.Keys.Return
				xcmd("VALIDER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub PROP_RAIL_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim t As String
		
		SetupFormRead(Me, "")
        ' -1 is the fallback value, so the preview starts on when the config gives nothing else.
        t = GCfgStr("MELODY", "RL_RAIL.CFG", "-1", False)
		DecompLineInput(t, " ")
		Apercu = (xai(1) <> 0)
		' Apercu already equals the flag here, so chgApercu does not rewrite the config; it sets
		' the icon and form width.
		chgApercu(Apercu)
		nurail = ML_val(1)
		
		' With nurail 0 the new rail starts from whatever tab_rail(0) holds.
		r = tab_rail(nurail)
		
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
			
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			
			' Previous/next buttons exist only when editing an existing entry.
			If nurail > 0 Then
				barOutilsAjout(imgOK_PREVIOUS, .imgOK_PREVIOUS, True, "")
				barOutilsAjout(imgOK_NEXT, .imgOK_NEXT, True, "")
			End If
		End With
		
		' iniLoadForm suppresses the TextChanged redraws while AffRail fills each box; one
		' apercuSEC draws afterward.
		iniLoadForm = True
		AffRail()
		apercuSEC()
		iniLoadForm = False
	End Sub
    ''' <summary>
    ''' Parses each text box into r with SNGval and stores the label colour as an OLE colour value,
    ''' the reverse of AffRail.
    ''' </summary>
    Sub LecRail()
		With r
			.diam_galet = SNGval(txtRAIL_diam_galet.Text)
			.haut_ame = SNGval(txtRAIL_haut_ame.Text)
			.larg_bou = SNGval(txtRAIL_larg_bou.Text)
			.eff_adm = SNGval(txtRail_eff_adm.Text)
			.poids = SNGval(txtRail_poids.Text)
			.ep_ame = SNGval(txtRail_ep_ame.Text)
			.ep_sem = SNGval(txtRail_ep_sem.Text)
			.larg_sem = SNGval(txtRail_Larg_sem.Text)
			.haut_bou = SNGval(txtRail_Haut_bou.Text)
			.PRIX = SNGval(txtPRIX.Text)
			.COULEUR = System.Drawing.ColorTranslator.ToOle(lblCol.BackColor)
			.nom = txtNom.Text
		End With
	End Sub
	Sub AffRail()
		
		
		' Example: with NbRail 5 a new rail is titled Ajout/Rail/6, the slot Lire_gosub will fill.
		Me.Text = IIf(nurail = 0, "Ajout/Rail/" & NbRail + 1, "Modifier/Rail/" & nurail)
		With r
			txtRAIL_diam_galet.Text = CStr(.diam_galet)
			txtRAIL_haut_ame.Text = CStr(.haut_ame)
			txtRAIL_larg_bou.Text = CStr(.larg_bou)
			txtRail_eff_adm.Text = CStr(.eff_adm)
			txtRail_poids.Text = CStr(.poids)
			txtRail_ep_ame.Text = CStr(.ep_ame)
			txtRail_ep_sem.Text = CStr(.ep_sem)
			txtRail_Larg_sem.Text = CStr(.larg_sem)
			txtRail_Haut_bou.Text = CStr(.haut_bou)
			txtPRIX.Text = CStr(.PRIX)
			lblCol.BackColor = System.Drawing.ColorTranslator.FromOle(.COULEUR)
			txtNom.Text = Trim(.nom)
		End With
		' Hides previous at the first rail and next at the last.
		If nurail > 0 Then
			imgOK_PREVIOUS.Visible = nurail > 1
			imgOK_NEXT.Visible = nurail < NbRail
		End If
	End Sub
	
	Private Sub PROP_RAIL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
		MainMESSAGE("", False)
	End Sub
	
	Private Sub PROP_RAIL_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "")
		Me.Dispose()
	End Sub
	
	Private Sub imgOK_NEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_NEXT.Click
		xcmd("SUIVANT")
	End Sub
	
	Private Sub imgOK_PREVIOUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_PREVIOUS.Click
		xcmd("PRECEDENT")
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub lblCol_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCol.Click
		xcmd("COULEUR")
	End Sub
	
	Private Sub txtNom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNom.Leave
		hisTXT(txtNom)
	End Sub
	
	Private Sub txtPrix_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRIX.Leave
		hisTXT(txtPRIX)
	End Sub
	
	Private Sub chgApercu(ByRef flag As Boolean)
		Const ss As String = "RL_RAIL.CFG"
		
		' CShort(True) is -1 and CShort(False) is 0, which reads back through xai(1) <> 0 on the
		' next load.
		If flag <> Apercu Then WCfgStr(Prog, ss, CStr(CShort(flag)), False)
		Apercu = flag
		With imgAPERCU
			WindowState = System.Windows.Forms.FormWindowState.Normal
			' The icon shows what a click would do: zoom-off while the preview is on.
			If flag Then
				.Image = ICO.imgZOOM_OFF.Image
				ToolTip1.SetToolTip(Me.imgAPERCU, "Désactiver aperçu")
			Else
				.Image = ICO.imgZOOM_ON.Image
				ToolTip1.SetToolTip(Me.imgAPERCU, "Activer aperçu")
			End If
			apercuSEC()
		End With
	End Sub
	
	Sub apercuSEC()
		
		Dim ctr As New t_contour(0)
		Dim ix, ip, iv As Short
		Dim ccol As Integer
		Dim xmin, xmax, ymin, ymax As Single
		
		If Apercu Then
            ' Widens the form to the right edge of imgSEC plus a margin equal to frmRAIL's left
            ' offset.
            Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(imgSEC.Left) + VB6.PixelsToTwipsX(imgSEC.Width) + VB6.PixelsToTwipsX(frmRAIL.Left))
			' Reads the boxes so the outline follows unsaved edits.
			LecRail()
            ctr = GRAPH.ContourRail(r)
            contour_maxmin(ctr, xmin, xmax, ymin, ymax, True)
            Echelle(xmax - xmin, ymax - ymin)
            
            clearGraphics_PictureBox(imgSEC)
            ' Each polygon is drawn closed: DrawPoint places the pen on vertex 1, lines run to
            ' each following vertex, and a last line returns to vertex 1. y is shifted by ymin so
            ' the lowest point sits at 0; x is not shifted.
            For ip = 1 To ctr.Npolygones
                ix = ip
                iv = 1
                DrawPoint(imgSEC, ctr.Polygones(ix).x(iv) * qx, (ctr.Polygones(ix).y(iv) - ymin) * qy, ccol)
                For iv = 2 To ctr.Polygones(ix).Npoints
                    DrawLineEx(imgSEC.Image, imgSEC.Image.Tag.CurrentX, imgSEC.Image.Tag.CurrentY, ctr.Polygones(ix).x(iv) * qx, (ctr.Polygones(ix).y(iv) - ymin) * qy, ccol, -1, 0)
                Next iv
                iv = 1
                DrawLineEx(imgSEC.Image, imgSEC.Image.Tag.CurrentX, imgSEC.Image.Tag.CurrentY, ctr.Polygones(ix).x(iv) * qx, (ctr.Polygones(ix).y(iv) - ymin) * qy, ccol, -1, 0)
            Next ip
        Else
            ' Without preview the form shrinks to frmRAIL with equal margins on both sides.
            Me.Width = VB6.TwipsToPixelsX(2 * VB6.PixelsToTwipsX(frmRAIL.Left) + VB6.PixelsToTwipsX(frmRAIL.Width))
        End If
	End Sub
	
	Private Sub Echelle(ByRef dx As Single, ByRef dy As Single)
		
		Dim wcol, hcol, xmin, ymin As Single
		Dim ccol As Integer 
		
		' qx and qy start at 1, and a zero extent leaves them so and skips the scale setting.
		qx = 1 : qy = 1
		wcol = VB6.PixelsToTwipsX(imgSEC.ClientRectangle.Width) : hcol = VB6.PixelsToTwipsY(imgSEC.ClientRectangle.Height)
		If dx = 0 Or dy = 0 Then Exit Sub 
		' Only one factor changes, chosen by which extent-to-box ratio is smaller. Example: dx
		' 100, dy 200 in a 3000 by 3000 twip box gives 100/3000 < 200/3000, so qx = 0.5 and qy
		' stays 1.
		If dx / wcol < dy / hcol Then qx = dx / dy * wcol / hcol Else qy = dy / dx * hcol / wcol
		If qx > 1000000000# Or qy > 1000000000# Then Exit Sub 
		' Here xmin and ymin are the half-width and height of the window, not minima; continuing
		' the example, xmin = 100*0.5/1.5, about 33.3, and ymin = 200.
		xmin = dx * qx / 1.5 : ymin = dy * qy
		' 32767 is the Short maximum; larger windows skip the scale setting.
		If xmin > 32767 Or ymin > 32767 Then Exit Sub 
		
		' Window runs x from -xmin to xmin and y from ymin/0.5 down to -ymin/2.5; for the example,
		' 400 down to -80.
		SetImageScale(imgSEC.Image, -xmin, ymin / 0.5, xmin, -ymin / 2.5)
		' Axes through the origin: horizontal over half the scaled width, vertical from -dy*qy/4
		' up to dy*qy/1.8.
		DrawLineEx(imgSEC.Image, -dx * qx / 4, 0, dx * qx / 4, 0, ccol, -1, 0)
		DrawLineEx(imgSEC.Image, 0, -dy * qy / 4, 0, dy * qy / 1.8, ccol, -1, 0)
	End Sub
	
	Private Sub imgAPERCU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPERCU.Click
		chgApercu(Not Apercu)
	End Sub
	
	Private Sub txtRail_ep_ame_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRail_ep_ame.TextChanged
		' Each of these geometry boxes redraws the preview as it changes, except while the form is
		' initializing or loading.
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
	End Sub
	
	Private Sub txtRail_ep_sem_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRail_ep_sem.TextChanged
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
	End Sub
	
	Private Sub txtRAIL_haut_ame_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAIL_haut_ame.TextChanged
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
	End Sub
	
	Private Sub txtRail_Haut_bou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRail_Haut_bou.TextChanged
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
	End Sub
	
	Private Sub txtRAIL_larg_bou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAIL_larg_bou.TextChanged
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
    End Sub
	
	Private Sub txtRail_Larg_sem_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRail_Larg_sem.TextChanged
		If IsInitializing Then Exit Sub
        If Not iniLoadForm Then apercuSEC()
    End Sub
End Class
