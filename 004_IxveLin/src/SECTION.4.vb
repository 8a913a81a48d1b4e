' Backs a section-editing dialog: it prints an EC3 report, fills the section-form list, enables
' inputs for the chosen section type, redraws a preview as values change, and toggles a profile
' filter. Every dimension text box calls apercuSEC on change and on leave, and moves focus to the
' next box on Enter. IsInitializing stops redraws while controls are being filled. The drawing
' helpers share module state: GPIC_xc/GPIC_yc/GPIC_rot set where and at what angle shapes are
' drawn, and GPIC_derX/GPIC_derY/GPIC_derCOL hold the pen position that TraceJusqu continues from.
' The MouseDown handlers store the pressed button in DerButtonMouse, and the matching Click
' handlers read it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class SECTION
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' When FormatNote is 1, printing is handed to xcmd("PRINT_RTF"). Otherwise a plain-text report
	''' is written to NomFicPrinter on channel Nued and then shown with the modal EDITION dialog.
	''' </summary>
	Private Sub imgImprEC3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgImprEC3.Click
		Dim Ok As Boolean
		
		If FormatNote = 1 Then
			xcmd("PRINT_RTF")
		Else
			' Any file still open on Nued is closed before the variable is given a fresh FreeFile
			' number.
			CloseF(Nued)
			NomFicEdit = NomFicPrinter
			Nued = FreeFile
			FileOpen(Nued, NomFicEdit, OpenMode.Output)
			
			' uRTF is saved and forced False while the text report is written and shown, then set
			' back once EDITION closes.
			Ok = uRTF
			uRTF = False
			
			Call ptitre("Caractèristiques section suivant EC3")
			' The profile line is printed only when nuprf is nonzero, because Option Strict Off
			' lets the number act as a Boolean.
			If section_tmp.nuprf Then
				PrintLine(Nued, "Profilé : " & LibelléSection(section_tmp, , , , False))
				PrintLine(Nued)
			End If
			
			
			PrintLine(Nued, "Dimensions")
			Select Case section_tmp.pro.typ
				Case e_SectionForm.I
					PrintLine(Nued, "  forme : I")
					If section_tmp.pro.r > 0 Then
						PrintLine(Nued, "  hauteur totale=" & Format_DIM(section_tmp.pro.h))
					Else
						PrintLine(Nued, "  hauteur ame   =" & Format_DIM(section_tmp.pro.h - 2 * section_tmp.pro.tf))
					End If
					PrintLine(Nued, "  épaisseur ame =" & Format_DIM(section_tmp.pro.tw))
					PrintLine(Nued, "  largeur aile  =" & Format_DIM(section_tmp.pro.b))
					PrintLine(Nued, "  épaisseur aile=" & Format_DIM(section_tmp.pro.tf))
					
					Select Case section_tmp.pro.r
						Case Is > 0
							PrintLine(Nued, "  rayon congés  =" & Format_DIM(section_tmp.pro.r))
						Case Is < 0
							PrintLine(Nued, "  largeur soudures=" & Format_DIM(-section_tmp.pro.r))
						Case Else
					End Select
			End Select
			
			PrintLine(Nued)
			
			' The lines held in ED_txt are added after the dimensions.
			EdTxt_Print_ListBox(ED_txt)
			
			' Closing the channel flushes the written lines to NomFicEdit before EDITION opens.
			CloseF(Nued)
			
			EDITION.ShowDialog()
			
			uRTF = Ok
			
		End If
	End Sub
	
	Private Sub imgImprEC3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgImprEC3.MouseDown
		' Dividing the MouseButtons value by &H100000 gives 1 for Left (&H100000), 2 for Right and
		' 4 for Middle.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
		
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	''' <summary>
	''' Lists section forms 0 to 9 filtered by ML_val(1): 999 keeps all of them, 998 keeps each t
	''' whose ML_val(10 + t) is -1, and any other value keeps only the matching t. Forms with an
	''' empty title are skipped. ItemData keeps the form number, so indexes still map to forms when
	''' some are skipped. If SectionForm is not listed, the first item is selected.
	''' </summary>
	Private Sub iniCmbTypProf()
		Dim Nv_base As Short
		Dim ok As Boolean
		Dim t As Short
		With cmb_SectionForm
			.Items.Clear()
			Nv_base = 0
			For t = 0 To 9
				Select Case ML_val(1)
					Case 999
						'toutes valeurs
						ok = True
					Case 998
						ok = ML_val(10 + t) = -1
					Case t
						ok = True
					Case Else
						ok = False
				End Select
				If titretypsec(t) = "" Then ok = False
				If ok Then
					.Items.Add(titretypsec(t))
					VB6.SetItemData(cmb_SectionForm, .Items.Count - 1, t)
					If SectionForm = t Then Nv_base = .Items.Count - 1
				End If
			Next 
			.SelectedIndex = Nv_base
		End With
		' Only type index 0 with form ItemData 1 asks for web height. It shows txtHA and hides
		' txtHT; every other case does the reverse.
		If (cmb_SectionType.SelectedIndex = 0) And (CMB_ItemData(cmb_SectionForm) = 1) Then
			lblV1.Text = "Hauteur AME (hw)"
			ok = True
		Else
			lblV1.Text = "Hauteur TOTALE (h)"
			ok = False
		End If
		txtHA.Enabled = ok
		txtHA.Visible = ok
		txtHT.Visible = Not ok
		
	End Sub
	
	''' <summary>
	''' Each edge is shortened by ray at both ends, and a corner arc centred ray inside each corner
	''' closes the gap. Endpoints go through GPIC_chgREP and are scaled by GPIC_qx/GPIC_qy before
	''' DrawLineEx.
	''' </summary>
	Private Sub RectangleRond(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByRef col As Integer, ByRef ray As Single)
		
		Dim xx1, yy1, xx2, yy2 As Single
		
		GPIC_chgREP((x1 + ray), y1, xx1, yy1)
		GPIC_chgREP((x2 - ray), y1, xx2, yy2)
		Call DrawLineEx(imgSEC.Image, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy, col, , 0)
		GPIC_chgREP((x1 + ray), y2, xx1, yy1)
		GPIC_chgREP((x2 - ray), y2, xx2, yy2)
		Call DrawLineEx(imgSEC.Image, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy, col, , 0)
		GPIC_chgREP(x1, (y1 + ray), xx1, yy1)
		GPIC_chgREP(x1, (y2 - ray), xx2, yy2)
		Call DrawLineEx(imgSEC.Image, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy, col, , 0)
		GPIC_chgREP(x2, (y1 + ray), xx1, yy1)
		GPIC_chgREP(x2, (y2 - ray), xx2, yy2)
		Call DrawLineEx(imgSEC.Image, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy, col, , 0)
		
		
		ArcCercle((x1 + ray), (y1 + ray), ray, 180, 30, 3, col)
		ArcCercle((x1 + ray), (y2 - ray), ray, 90, 30, 3, col)
		ArcCercle((x2 - ray), (y2 - ray), ray, 0, 30, 3, col)
		ArcCercle((x2 - ray), (y1 + ray), ray, -90, 30, 3, col)
		
	End Sub

	''' <summary>
	''' Draws from the stored pen position to (x2, y2) in GPIC_derColour and then moves the pen
	''' there, so repeated calls form a connected polyline.
	''' </summary>
	Private Sub TraceJusqu(ByRef x2 As Single, ByRef y2 As Single)
		
		Dim xx1, yy1, xx2, yy2 As Single
		
		GPIC_chgREP(GPIC_derX, GPIC_derY, xx1, yy1)
		GPIC_chgREP(x2, y2, xx2, yy2)
		Call DrawLineEx(imgSEC.Image, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy, GPIC_derCOL, , 0)
		
		GPIC_derX = x2
		GPIC_derY = y2
	End Sub
	
	Private Sub txtDxSEC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDxSEC.TextChanged
		' The IsInitializing guard skips redrawing while the form sets up its text boxes.
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	Private Sub txtEA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEA.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	''' <summary>
	''' Enter moves to txtHS when it is enabled, otherwise back to txtHT.
	''' </summary>
	Private Sub txtEA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEA.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			If txtHS.Enabled Then
				txtHS.Focus()
			Else
				txtHT.Focus()
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEA_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEA.Leave
		apercuSEC()
	End Sub
	
	''' <summary>
	''' nv is how many dimension boxes are active, in the order HT, EA, HS, ES. For example, nv = 2
	''' enables txtHT and txtEA only. A PS section disables all four and enables the range and
	''' reference combos instead. A form whose ItemData is 0, compared by absolute value, disables
	''' the Dx input.
	''' </summary>
	Private Sub txtENABLED(ByRef nv As Short)
		Dim t As Short
		Dim ok2 As Boolean
		Dim typ As Short
		
		typ = Math.Abs(CMB_ItemData(cmb_SectionForm))
		
		Select Case qtypsec()
			Case e_SectionType.IC
				frmSec.Enabled = True
				ok2 = False
			Case e_SectionType.PS
				frmSec.Enabled = False
				ok2 = True
		End Select
		
		Me.lblV1.Enabled = Not ok2
		Me.lblV2.Enabled = Not ok2
		Me.lblV3.Enabled = Not ok2
		Me.lblV4.Enabled = Not ok2
		
		Me.lblEntetGam.Enabled = ok2
		Me.lblEnteteRef.Enabled = ok2
		Me.cmbGAM.Enabled = ok2
		Me.cmbREF.Enabled = ok2
		
		Me.txtHT.Enabled = (nv > 0) And Not ok2
		Me.txtEA.Enabled = (nv > 1) And Not ok2
		Me.txtHS.Enabled = (nv > 2) And Not ok2
		Me.txtES.Enabled = (nv > 3) And Not ok2
		
		Me.txtDxSEC.Enabled = (typ <> 0)
		Me.lblDxSEC.Enabled = (typ <> 0)
		
	End Sub
	
	Private Sub txtES_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtES.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	Private Sub txtES_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtES.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then txtHT.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtES_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtES.Leave
		apercuSEC()
		If cmb_SectionType.SelectedIndex = 0 Then
			txtES.Text = "" & txtES.Text
		End If
	End Sub
	
	Private Sub txtHA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHA.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	Private Sub txtHA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHA.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then txtEA.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtHS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHS.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
		
	End Sub
	
	Private Sub txtHS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHS.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Comparison binds tighter than And, so Enter moves to txtES only when txtES is enabled;
		' otherwise focus stays here.
		If KeyAscii = System.Windows.Forms.Keys.Return And txtES.Enabled Then txtES.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtHS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHS.Leave
		apercuSEC()
		If cmb_SectionType.SelectedIndex = 0 Then
			txtHS.Text = "" & txtHS.Text
		End If
		
	End Sub
	
	Private Sub txtHT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHT.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	Private Sub txtHT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHT.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then txtEA.Focus()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtHT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHT.Leave
		apercuSEC()
		If cmb_SectionType.SelectedIndex = 0 Then
			txtHT.Text = "" & txtHT.Text
		End If
	End Sub
	
	''' <summary>
	''' The type comes from the last two characters of the selected item text. "PS" gives PS;
	''' anything else, including no selection (empty text), gives IC.
	''' </summary>
	Function qtypsec() As e_SectionType
		Dim t As String
		t = ""
		If cmb_SectionType.SelectedIndex > -1 Then t = cmb_SectionType.Items.Item(cmb_SectionType.SelectedIndex).ToString
		t = Microsoft.VisualBasic.Right(t, 2)
		Select Case t
			Case "PS"
				qtypsec = e_SectionType.PS
			Case Else
				qtypsec = e_SectionType.IC
		End Select
	End Function
	
	''' <summary>
	''' Draws the primary element as two horizontal lines at ±ep_prim/2. Two vertical lines at
	''' ±ep_sec/2 run from the top down to ep_prim/2 + jeu_ames_sec_prim. The view size leaves room
	''' for the longer leg plus 0.02 on each side, e.g. Aempr=0.1 gives width 0.006 + 2*0.12 =
	''' 0.246.
	''' </summary>
	Private Sub Apercu_Connec_par_L(ByRef prf As Tprof)
		
		Dim dimix, dimextx, dimexty As Single
		Dim i As Short
		Dim cge_x, cge_y As Single
		Dim p As Tprof
		Dim Am, Aempr As Single
		Dim ep_prim, ep_sec As Single
		
		
		Call clearGraphics_PictureBox(imgSEC)
		
		ep_prim = 0.008
		ep_sec = 0.006
		
		p = prf
		Aempr = maxi(prf.b, prf.h)
		Am = mini(prf.b, prf.h)
		dimexty = ep_prim + 2 * (Aempr + 0.02)
		dimextx = ep_sec + 2 * (Aempr + 0.02)
		
		dimix = dimextx / 2
		GPIC_xc = 0
		GPIC_yc = 0
		GPIC_rot = 0
		GPic_Scale(imgSEC, dimextx, dimexty, True)
		
		For i = -1 To 1 Step 2
			cge_y = ep_prim / 2 * i
			GPIC_Line(imgSEC, -dimix, cge_y, dimix, cge_y, colSEC)
		Next 
		
		cge_y = ep_prim / 2 + jeu_ames_sec_prim
		For i = -1 To 1 Step 2
			cge_x = ep_sec / 2 * i
			GPIC_Line(imgSEC, cge_x, dimexty / 2, cge_x, cge_y, colSEC)
		Next 
		' After the loop cge_x holds +ep_sec/2, so -cge_x aims at the foot of the left line.
		Call TraceJusqu(-cge_x, cge_y)
		
		
		p.b = Am
		p.h = Aempr
		
		' p.b takes the longer leg and p.h the shorter one; these values are kept.
		p.b = Aempr
		p.h = Am
		
		' The angle is drawn with its corner on the top face of the primary element, against the
		' side face of the secondary web.
		If Me.Pos_Elt_connec = e_pos_elt_connec.DROITE Or Me.Pos_Elt_connec = e_pos_elt_connec.ensemble Then
			GPIC_xc = ep_sec / 2
			GPIC_yc = ep_prim / 2
			GPIC_rot = 0
			Apercu_L_Connec(p)
		End If
		
		If Me.Pos_Elt_connec = e_pos_elt_connec.GAUCHE Or Me.Pos_Elt_connec = e_pos_elt_connec.ensemble Then
			GPIC_xc = -ep_sec / 2
			GPIC_yc = ep_prim / 2
			GPIC_rot = Math.PI / 2
			' The left angle is rotated by π/2 with its legs swapped. The swap happens after any
			' right-hand drawing, so that drawing is not affected.
			Call swap(p.b, p.h)
			Apercu_L_Connec(p)
		End If
		
	End Sub
	
	''' <summary>
	''' Outlines an angle at the local origin: (0,0) to (b,0) to (b,tw) to (tw+r,tw), then an
	''' optional root-radius arc, then up to (tw,h), to (0,h) and back to (0,0).
	''' </summary>
	Private Sub Apercu_L_Connec(ByRef p As Tprof)
		Call GPIC_Line(imgSEC, 0, 0, p.b, 0, BOLERO1.AttLin_Draw.DrawColor)
		Call TraceJusqu(p.b, p.tw)
		Call TraceJusqu(p.tw + p.r, p.tw)
		If p.r > 0 Then Call ArcCercle((p.tw + p.r), (p.tw + p.r), p.r, -90, -22.5, 4, BOLERO1.AttLin_Draw.DrawColor)
		Call TraceJusqu(p.tw, p.h)
		Call TraceJusqu(0, p.h)
		Call TraceJusqu(0, 0)
	End Sub
	
	''' <summary>
	''' Uses the same primary and secondary lines as the angle preview, but sizes the view from the
	''' stiffener's height h and thickness tw. It then draws a tw-by-h rectangle on the top face at
	''' each selected side.
	''' </summary>
	Private Sub Apercu_Connec_par_raid(ByRef prf As Tprof)
		Dim dimix, dimextx, dimexty, hauteur, epaisseur As Single
		Dim i As Short
		Dim cge_x, cge_y As Single
		Dim ep_prim, ep_sec As Single
		
		Call clearGraphics_PictureBox(imgSEC)
		
		ep_prim = 0.008
		ep_sec = 0.006
		
		hauteur = prf.h
		epaisseur = prf.tw
		
		dimexty = ep_prim + 2 * (hauteur + 0.02)
		dimextx = ep_sec + 2 * (epaisseur + 0.02)
		dimix = dimextx / 2
		
		GPIC_xc = 0
		GPIC_yc = 0
		GPIC_rot = 0
		GPic_Scale(imgSEC, dimextx, dimexty, True)
		
		For i = -1 To 1 Step 2
			cge_y = ep_prim / 2 * i
			GPIC_Line(imgSEC, -dimix, cge_y, dimix, cge_y, colSEC)
		Next 
		
		cge_y = ep_prim / 2 + jeu_ames_sec_prim
		For i = -1 To 1 Step 2
			cge_x = ep_sec / 2 * i
			GPIC_Line(imgSEC, cge_x, dimexty / 2, cge_x, cge_y, colSEC)
		Next 
		Call TraceJusqu(-cge_x, cge_y)
		
		cge_y = ep_prim / 2
		If Pos_Elt_connec = e_pos_elt_connec.DROITE Or Pos_Elt_connec = e_pos_elt_connec.ensemble Then
			cge_x = ep_sec / 2
			Call GPIC_Rectangle(imgSEC, cge_x, cge_y, (cge_x + epaisseur), (cge_y + hauteur), colSEC, False)
			
		End If
		If Pos_Elt_connec = e_pos_elt_connec.GAUCHE Or Pos_Elt_connec = e_pos_elt_connec.ensemble Then
			cge_x = -ep_sec / 2
			Call GPIC_Rectangle(imgSEC, cge_x, cge_y, (cge_x - epaisseur), (cge_y + hauteur), colSEC, False)
			
			
		End If
		
	End Sub
	
	Private Sub txtR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtR.TextChanged
		If IsInitializing Then Exit Sub
		apercuSEC()
	End Sub
	
	''' <summary>
	''' A left click opens PRF_filter and continues only when ML_retour is nonzero. A right click
	''' flips PRFftr_on and saves it with PRFftr_on_wcfg. Any other button does nothing. After a
	''' change the icon is refreshed and the range list is rebuilt through OnChange_cmbGam.
	''' </summary>
	Private Sub imgFILTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFILTER.Click
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				PRF_filter.ShowDialog()
				If ML_retour = 0 Then Exit Sub
			Case e_MouseButton.RIGHT
				PRFftr_on = Not PRFftr_on
				PRFftr_on_wcfg()
			Case Else
				Exit Sub
		End Select
		PRFFTR_ini_icon()
		OnChange_cmbGam()
	End Sub
	
	Private Sub imgFILTER_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFILTER.MouseDown
		Dim Button As Short = e.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	''' <summary>
	''' The icon and tooltip follow the current PRFftr_on value, and the tooltip's state text comes
	''' from b2s of the inverse value.
	''' </summary>
	Sub PRFFTR_ini_icon()
		Dim t As String
		CopieImg(imgFILTER, IIf(PRFftr_on, ICO.imgFTR_on, ICO.imgFTR_off))
		t = b2s(Not PRFftr_on, "")
		ToolTip1.SetToolTip(imgFILTER, MsgNum("#-697# #-801#=#-517# #-802#=" & t, 0))
	End Sub
End Class
