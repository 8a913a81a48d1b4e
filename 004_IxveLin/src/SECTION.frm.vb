' Lets the user define a metal section for the calling code, either by typing the dimensions of a
' constant section ("IC") or by picking a rolled profile from a range and a reference ("PS"), and
' draws a preview. Load reads the saved options and fills the combos while iniLoadForm is True, so
' the change handlers neither store nor save anything. It then clears the flag and replays the
' section-form change. Activated runs a scripted-input loop that dispatches to the control
' handlers and to xcmd. There "VALIDER" fills section_tmp and returns -1 in ML_retour, while
' "QUITTER" returns 0.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class SECTION
	Inherits System.Windows.Forms.Form

	'--------------------------------------------------------------------------------
	'SECTION.frm: Lecture/Edition des Caracteristiques des Sections METALLIQUES
	'--------------------------------------------------------------------------------

	Private Sub ApercuSecU(ByRef ySUP As Single, ByRef prf As Tprof)
		'- APERCU d'une section U.E
		Dim v, bs, tnw, tsu, x0, y0, yinf, yfil0 As Single
		Dim psu As Short

		v = prf.h / 2 : bs = prf.b
		yfil0 = ySUP - bs
		tsu = prf.tw : tnw = prf.tf
		For psu = -1 To 1 Step 2
			Call Dessin_PictureBox.GPIC_Line(imgSEC, v * psu, ySUP - bs, v * psu, ySUP, colSEC)
			y0 = yfil0 + tsu : yinf = y0 + prf.r
			x0 = psu * (v - tnw)
			Call TraceJusqu(x0, ySUP)
			Call TraceJusqu(x0, yinf)
			x0 = psu * (v - tnw - prf.r)
			' The fillet is centred at x = ±(h/2 - tf - r). Four chords sweep a quarter turn: for
			' psu=-1 it starts at 180° and steps +22.5° to 270°, and for psu=+1 it starts at 0°
			' and steps -22.5° to -90°. With r = 0 no fillet is drawn.
			If prf.r > 0 Then Call ArcCercle(x0, yinf, prf.r, 90 - 90 * psu, -22.5 * psu, 4, colSEC)
		Next
		' After the loop, x0 and y0 still hold the psu=+1 values, so the inner web line runs
		' symmetrically from x0 to -x0 at the web's inner face.
		yinf = y0
		Call Dessin_PictureBox.GPIC_Line(imgSEC, x0, yinf, -x0, yinf, colSEC)
		Call Dessin_PictureBox.GPIC_Line(imgSEC, -v, yfil0, v, yfil0, colSEC)
	End Sub
	''' <summary>
	''' Approximates an arc by NbAngle straight chords. It starts at the point at angle0 and
	''' advances by "angle" degrees per chord, so the total sweep is angle × NbAngle, and a negative
	''' step runs clockwise. With NbAngle = 0 nothing is drawn.
	''' </summary>
	Private Sub ArcCercle(ByRef x0 As Single, ByRef y0 As Single, ByRef RAYON As Single, ByRef angle0 As Single, ByRef angle As Single, ByRef NbAngle As Short, ByRef col As Integer)
		'Trace avec la couleur "col" d'un arc de Cercle
		' (x0,y0): coordonnées du centre,
		' angle0,angle en degré (trigonometrique),
		' NbAngle: nombre d'Angle,
		Dim ai0, ai, Xp, Yp, x, y As Single
		Dim i As Short

		ai0 = angle0 / 180 * 3.14159265358979 : ai = angle / 180 * 3.14159265358979
		x = x0 + System.Math.Cos(ai0) * RAYON : y = y0 + System.Math.Sin(ai0) * RAYON
		For i = 1 To NbAngle
			ai0 = ai0 + ai
			Xp = x0 + System.Math.Cos(ai0) * RAYON : Yp = y0 + System.Math.Sin(ai0) * RAYON
			Call Dessin_PictureBox.GPIC_Line(imgSEC, x, y, Xp, Yp, col)
			x = Xp : y = Yp
		Next
	End Sub
	''' <summary>
	''' Each option checkbox follows the same pattern: it is ignored during designer setup and while
	''' Load is filling the controls. Otherwise it stores the flag, calls WCfgSECTION and redraws
	''' the preview.
	''' </summary>
	Private Sub chkEd_Mz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEd_Mz.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Ed_Mz = chkEd_Mz.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkEd_Nx_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEd_Nx.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Ed_Nx = chkEd_Nx.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkEd_My_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEd_My.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Ed_My = chkEd_My.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkEd_Parois_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEd_Parois.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Ed_Parois = chkEd_Parois.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkEd_Stab_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkEd_Vz_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEd_Vz.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Ed_Vz = chkEd_Vz.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	Private Sub chkG_axe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkG_axe.CheckStateChanged
		If IsInitializing Then Return
		If iniLoadForm Then Exit Sub
		Me.G_axe = chkG_axe.CheckState = System.Windows.Forms.CheckState.Checked
		Call WCfgSECTION()
		Call apercuSEC()
	End Sub
	''' <summary>
	''' A steel grade change only refreshes the preview; the grade is not written with the other
	''' options.
	''' </summary>
	Private Sub cmbACIER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIER.SelectedIndexChanged
		If IsInitializing Then Return
		Call apercuSEC()
	End Sub
	''' <summary>
	''' Index 0 is TXT and 1 is RTF. The matching editor's visibility is updated even during Load,
	''' because those two lines sit outside the iniLoadForm test.
	''' </summary>
	Private Sub cmbFORMATnoteEC3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFORMATnoteEC3.SelectedIndexChanged
		If IsInitializing Then Return
		If Not iniLoadForm Then
			FormatNote = cmbFORMATnoteEC3.SelectedIndex
			Call WCfgSECTION()
			Call apercuSEC()
		End If
		ED_txt.Visible = FormatNote = 0
		ED_rtf.Visible = FormatNote = 1
	End Sub
	''' <summary>
	''' Refills cmbREF for the chosen range, then recovers the range name as the first word of the
	''' combo item. An empty name, or QnuGam returning 0, ends the update and leaves the material
	''' label, thickness and tooltip unchanged.
	''' </summary>
	Sub OnChange_cmbGam()
		Dim n As Short
		Dim nomGam, S As String
		Dim nomGam_Nu As Short
		Call iniCmbProfref(cmbGAM, cmbREF, 0.0#, True, False, False)
		nomGam = Str1ierMot(VB6.GetItemString(cmbGAM, cmbGAM.SelectedIndex), " ")
		If nomGam = "" Then Exit Sub
		nomGam_Nu = QnuGam(nomGam)
		If nomGam_Nu = 0 Then Exit Sub
		With gam(nomGam_Nu)
			n = .numat
		End With

		' The material label is shown only for a material index in 1..NBMATER; any other value
		' hides it.
		If 0 < n And n <= NBMATER Then
			With lblMAT : .Text = NomMateriau(n) : .Visible = True

				ToolTip1.SetToolTip(lblMAT, "densité=" & Format_DEN(Materiau(n).d))
			End With
		Else
			lblMAT.Text = "" : lblMAT.Visible = False
		End If

		txtDxSEC.Text = gam(nomGam_Nu).epg
		S = cvDosWin(titreGam(nomGam))
		Call MainMESSAGE(S)
		ToolTip1.SetToolTip(cmbGAM, S)
	End Sub
	Private Sub cmbGAM_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGAM.SelectedIndexChanged
		If IsInitializing Then Return
		Call OnChange_cmbGam()
	End Sub
	Private Sub cmbREF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbREF.SelectedIndexChanged
		If IsInitializing Then Return
		Call apercuSEC()
	End Sub
	''' <summary>
	''' Rebuilds cmbGAM, then sets the five dimension captions for the chosen form. cmbGAM is
	''' cleared before the -1 test, so an unselected form leaves the range list empty.
	''' </summary>
	Private Sub cmb_SectionForm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_SectionForm.SelectedIndexChanged
		If IsInitializing Then Return

		Dim nu, Typ_SectionType As Short

		Dim typsec As e_SectionForm
		Dim t, nomgam_nu As String
		Dim groupe_typsec, iSel As Short
		groupe_typsec = qtypsec()
		iSel = CShort(cmbGAM.SelectedIndex)
		cmbGAM.Items.Clear()
		typsec = CMB_ItemData(cmb_SectionForm)
		If typsec = -1 Then Exit Sub

		Select Case groupe_typsec
			Case 2
				'--- profile
				For nu = 1 To ngam
					' Only unmasked ranges of the selected form are listed, in range order. Load
					' depends on this order to find a range's position.
					If gam(nu).typ = typsec And gam(nu).Mask = False Then
						t = Trim(gam(nu).nom)
						nomgam_nu = cvDosWin(titreNuGam(nu))
						' Each item is the range name padded to eight characters and followed by
						' its title, so "HEA" becomes "HEA" plus five spaces, then the title.
						' Str1ierMot later recovers the name from the text before the first space.
						If nomgam_nu > "" Then t = t & Space(8 - Len(t)) & nomgam_nu
						cmbGAM.Items.Add(t)
					End If
				Next
				' The previous position is kept only if the new list still has that many items.
				If iSel < cmbGAM.Items.Count Then cmbGAM.SelectedIndex = iSel
		End Select
		Select Case typsec
			Case e_SectionForm.Q
				lblV1.Text = ""
				lblV2.Text = ""
				lblV3.Text = ""
				lblV4.Text = ""
				lblV5.Text = ""
			Case e_SectionForm.C, e_SectionForm.H, e_SectionForm.I, e_SectionForm.K, e_SectionForm.T, 30
				lblV1.Text = "Hauteur totale (h)"
				lblV2.Text = "Epaisseur Ame (tw)"
				lblV3.Text = "Largeur aile (b)"
				lblV4.Text = "Epaisseur aile (tf)"
				lblV5.Text = "Rayon>0 (r) ou Soudure<0"
			Case e_SectionForm.L
				lblV1.Text = "Larg.gde aile"
				lblV2.Text = "Epaisseur"
				lblV3.Text = "Larg.pte aile"
				lblV4.Text = ""
				lblV5.Text = "Rayon"
			Case e_SectionForm.R
				lblV1.Text = "Hauteur"
				lblV2.Text = "Largeur"
				lblV3.Text = ""
				lblV4.Text = ""
				lblV5.Text = ""
			Case e_SectionForm.O
				lblV1.Text = "Diamètre"
				lblV2.Text = "Epaisseur"
				lblV3.Text = ""
				lblV4.Text = ""
				lblV5.Text = ""
		End Select
		' Ndim gives how many dimension fields the form uses, and txtENABLED receives that count.
		Typ_SectionType = Ndim(typsec)
		Call txtENABLED(Typ_SectionType)
		Call apercuSEC()
	End Sub
	Private Sub cmb_SectionType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_SectionType.SelectedIndexChanged
		If IsInitializing Then Return

		' All four dimension fields are enabled before the range combos are rebuilt. SectionForm
		' is refreshed only outside Load, because Load sets it from section_tmp itself.
		txtENABLED(4)
		If Not iniLoadForm Then
			SectionForm = CMB_ItemData(cmb_SectionForm)
		End If
		Call iniCmbTypProf()
	End Sub
	''' <summary>
	''' Runs one command. ExitSub is reset first so the Activated loop stops only when this call
	''' closed the form.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		ExitSub = False
		Dim FC, Typ_SectionType As Short
		Dim tfc, nomgam As String
		Dim valRef As Single
		Dim Prf As New RTFENGINECOMLib.GrRtfDocumentEngine
		Dim epais_a As Single
		Select Case c
			Case "EDIT_RTF" : Call OpenNoteRTF(RTFoutputFILE)
			Case "PRINT_RTF" : Call Prf.PrintDocument(RTFoutputFILE)
			Case "QUITTER" : ML_retour = 0 : Me.Close() : ExitSub = True
			Case "VALIDER" 'OK
				'fc =typ de dim,
				'tfc=caract. des dimensions (les deux derniers caractéres)
				tfc = VB.Right(VB6.GetItemString(cmb_SectionType, cmb_SectionType.SelectedIndex), 2)
				'selon les dimensions
				Select Case tfc
					Case "IC"
						section_tmp.pro.typ = CMB_ItemData(cmb_SectionForm)
						section_tmp.pro.r = 0.0#
						' Typed dimensions are multiplied by 0.001. Each later field is read only
						' when FC exceeds its rank, and unused values are set to zero.
						epais_a = 0.001
						FC = Ndim(section_tmp.pro.typ)
						If FC > 0 Then
							If section_tmp.pro.typ = e_SectionForm.I Then
								section_tmp.pro.h = (caltxt(txtHA.Text, True) + caltxt(txtES.Text, True) * 2) * epais_a
							Else
								section_tmp.pro.h = caltxt(txtHT.Text, True) * epais_a
							End If
							section_tmp.pro.r = caltxt(txtR.Text, True) * epais_a
						End If
						If FC > 1 Then
							section_tmp.pro.tw = caltxt(txtEA.Text, True) * epais_a
						Else
							section_tmp.pro.tw = 0.0#
						End If
						If FC > 2 Then
							section_tmp.pro.b = caltxt(txtHS.Text, True) * epais_a
						Else
							section_tmp.pro.b = 0.0#
						End If
						If FC > 3 Then
							section_tmp.pro.tf = caltxt(txtES.Text, True) * epais_a
						Else
							section_tmp.pro.tf = 0.0#
						End If
						' An L section uses its single thickness for both tw and tf.
						If section_tmp.pro.typ = e_SectionForm.L Then section_tmp.pro.tf = section_tmp.pro.tw
						CarGeo(section_tmp.pro.typ, section_tmp.pro.h, section_tmp.pro.tw, section_tmp.pro.b, section_tmp.pro.tf, section_tmp.car)
						' nuprf = 0 marks a typed section; Load tests nuprf for a nonzero value to
						' decide between IC and PS.
						section_tmp.nuprf = 0
					Case "PS"
						nomgam = Str1ierMot(VB6.GetItemString(cmbGAM, cmbGAM.SelectedIndex), " ")
						' The reference value is the first word of the cmbREF item converted with
						' Val, and profcar_metre fills nuprf, car and pro from the range name and
						' that value.
						valRef = Val(Str1ierMot(VB6.GetItemString(cmbREF, cmbREF.SelectedIndex), " "))
						Call profcar_metre(nomgam, valRef, section_tmp.nuprf, section_tmp.car, section_tmp.pro, Typ_SectionType)
				End Select
				ML_retour = -1
				ExitSub = True
				Me.Close()
		End Select

	End Sub
	Private Sub ED_rtf_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ED_rtf.DoubleClick
		xcmd("EDIT_RTF")
	End Sub
	''' <summary>
	''' On the first activation the last used tab is restored; iniSS stops this from repeating until
	''' the form closes. The loop then handles scripted steps while NbNivmac &gt; 0. xac(1) selects
	''' the kind of control, and a "CMD" step leaves as soon as xcmd has closed the form.
	''' </summary>
	Private Sub SECTION_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Not iniSS Then
			Call SSTab_LastTab(Me, SSTab1, False)
			iniSS = True
		End If
		xaX = 1000
		Call inisaisie()
		Do While (NbNivmac > 0)
			Call saisieDon()
			If xi > 0 Then
				Select Case xac(1)
					Case "CHK" : Call chk_activate(Me)
					Case "TXT" : Call txt_activate(Me)
					Case "CMB" : Call cmb_activate(Me)
					Case "CMD" : Call xcmd(xac(2)) : If ExitSub Then Exit Sub
				End Select
			End If
		Loop
	End Sub
	Private Sub SECTION_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Escape behaves like the quit command, so ML_retour is 0.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then Call xcmd("QUITTER")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub SECTION_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i, gnu_lst, nunorme, ProfrefNu As Short
		Dim typsec_SectionType As e_SectionType
		Call SetupFormRead(Me)
		'defini l'icone de chaque commutateur
		With My.Forms.ICO
			Call barOutilsInit(imgQUITTER, .ImgQUITTER)
			Call barOutilsAjout(imgVALIDER, .imgVALIDER)
			Call barOutilsAjout(imgFILTER, .imgFTR_on)
			Call barOutilsAjout(imgAIDE, .imgAIDE)
		End With
		Call PRFFTR_ini_icon()
		imgImprEC3.Image = My.Forms.ICO.imgIMPR.Image

		Me.Text = IIf(ML_str(1) = "", titre_prog & " \ Sections", MsgNum(ML_str(1)))
		'mode apercu/non apercu
		Call DecompCfgStr("SECTION.CFG", "-1 " & Math.Abs(CInt(uRTF)), False)
		Apercu = xai(1) <> 0
		FormatNote = xai(2)
		' In the defaults, "-1" sets a flag and "0" clears it: walls, Nx and My are on, Vz and Mz
		' off, and the axis drawing is off.
		Call GCfgLstBln(Prog, "SECTION.ED", "-1 -1 -1 0 0 -1", Ed_Parois, Ed_Nx, Ed_My, Ed_Vz, Ed_Mz)
		Call GCfgLstBln(Prog, "SECTION.DES", "0", G_axe)
		'valeurs par défaut des données
		iniLoadForm = True
		Call iniCHK(chkEd_Parois, Ed_Parois)
		Call iniCHK(chkEd_Nx, Ed_Nx)
		Call iniCHK(chkEd_My, Ed_My)
		Call iniCHK(chkEd_Vz, Ed_Vz)
		Call iniCHK(chkEd_Mz, Ed_Mz)
		Call iniCHK(chkG_axe, G_axe)

		' A nonzero ML_val(3) turns on the connection-element preview, whose parameters come from
		' ML_val(4) to ML_val(6).
		Apercu_Elt_Connec = ML_val(3) <> 0.0#
		If Apercu_Elt_Connec Then
			jeu_ames_sec_prim = ML_val(4)
			Typ_Elt_Connec = ML_val(5)
			Pos_Elt_connec = ML_val(6)
		End If
		cmbFORMATnoteEC3.Items.Add("TXT")
		cmbFORMATnoteEC3.Items.Add("RTF")
		cmbFORMATnoteEC3.SelectedIndex = FormatNote
		cmb_SectionType.Items.Clear()
		' ML_val(2) = 999 offers both section types, 1 offers only IC and 2 offers only PS.
		If ML_val(2) = 999 Or ML_val(2) = 1 Then Call CMB_AddItemData(cmb_SectionType, Cmb_Item_SubItem("section Constante", "IC"), 0)
		If ML_val(2) = 999 Or ML_val(2) = 2 Then Call CMB_AddItemData(cmb_SectionType, Cmb_Item_SubItem("Profilés Simples", "PS"), 2)
		Call iniCmbTypProf()
		If section_tmp.nuprf Then
			typsec_SectionType = e_SectionType.PS
			' For a profile, |nuprf| packs the range number ×101 plus the reference position: 1014
			' gives range 10 and reference 4.
			ProfrefNu = CShort(Math.Abs(section_tmp.nuprf) \ 101)
			gnu_lst = CShort(Math.Abs(section_tmp.nuprf) Mod 101)
		Else
			typsec_SectionType = e_SectionType.IC
		End If

		' The factor 1000 is the inverse of the 0.001 applied when validating typed dimensions.
		Call AffDim(section_tmp.pro, 1000)
		SectionForm = section_tmp.pro.typ
		Call CmbMat_InitTyp(cmbACIER, 0, e_MaterialType.steel, CStr(False), 0, "", 0)
		If numat = 0 Then numat = nuMatAcier
		Call Cmb_ListIndex_ItemData(cmbACIER, numat)
		If ML_val(2) = 999 Then Call Cmb_ListIndex_ItemData(cmb_SectionType, typsec_SectionType) Else cmb_SectionType.SelectedIndex = 0

		' Counts the unmasked ranges of this form up to the stored range number, which gives that
		' range's 1-based position in cmbGAM. A count of 0, as for a typed section, sets index -1.
		i = 0
		For nunorme = 1 To ProfrefNu
			If gam(nunorme).typ = SectionForm And gam(nunorme).Mask = False Then i = i + 1
		Next
		If i <= cmbGAM.Items.Count Then cmbGAM.SelectedIndex = i - 1
		With cmbREF
			' gnu_lst is clamped to the item count and then converted to a 0-based index; for a
			' typed section it stays 0, giving -1.
			If gnu_lst >= .Items.Count Then gnu_lst = CShort(.Items.Count)
			.SelectedIndex = gnu_lst - 1
		End With
		Call chgApercu(Apercu)
		iniLoadForm = False
		' With iniLoadForm cleared, the replayed form change rebuilds cmbGAM and the captions as a
		' user change would.
		Call cmb_SectionForm_SelectedIndexChanged(cmb_SectionForm, New System.EventArgs())
		Call iniCmbTypProf()
		Call apercuSEC()
	End Sub
	Private Sub SECTION_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Call SetupFormSave(Me)
		Call SSTab_SaveDer(Me, SSTab1)
		' Clearing iniSS makes the next opening restore the saved tab again.
		iniSS = False
		Me.Dispose()
	End Sub
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click

	End Sub

	Private Sub imgAPERCU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPERCU.Click
		Call chgApercu(Not Apercu)
	End Sub
End Class
