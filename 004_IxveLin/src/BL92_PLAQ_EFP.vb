' Computes the admissible point load on a plate for one of five edge-support cases, from the plate
' dimensions, the plate thickness, an optional flange thickness, a material and a plastic
' adaptation coefficient. Each input-change handler calls calcul, which copies every control into
' the form fields, checks them, looks up the ratio P/m with the chart functions and multiplies it
' by the limit moment per unit length. Through xcmd, the same pass can also write an RTF report,
' then open or print it. Load restores the saved inputs while iniLoadForm is set, so calcul skips
' until all controls are filled. FormClosed saves the fields, so the values stored are the ones
' the last calcul read.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Friend Class BL92_PLAQ_EFP
	Inherits System.Windows.Forms.Form

	Dim qx As Single
	Dim qy As Single
	Dim derY As Integer
	Dim derX As Integer
	Dim dercol As Integer

	Dim nuabaq As Short
    ''' <summary>
    ''' Results and inputs of the last calcul; a is the value typed in txt2A, and calcul halves it
    ''' when forming the a/c ratio.
    ''' </summary>
    Dim M, ac, c, a, b, PM, bc, pmax, tp, tf As Single
    Dim matP As String
    Dim sigAdmP As Single
    Dim CoefAdapt As Single
	''' <summary>
	''' Config section under which every saved setting of this form is read and written.
	''' </summary>
	Const nprg As String = "ML_ATT92"
	''' <summary>
	''' While this is true, each change handler returns without recalculating.
	''' </summary>
	Private IsInitializing As Boolean

	''' <summary>
	''' Redraws the support sketch for the chosen case, enables the flange thickness only where it
	''' applies, then recalculates.
	''' </summary>
	Private Sub cmbABAQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbABAQ.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		Dim d, h As Short
        Dim tfstatic As Boolean
		' Width 1 is a free or simply supported edge; a case widens Line2 (d) and/or Line1 and
		' Line3 (h).
		d = 1 : h = 1
		
		Select Case cmbABAQ.SelectedIndex + 1
			Case 1
				'tout par defaut
			Case 2
				d = 3
			Case 3
				h = 3
			Case 4
				d = 3 : h = 3
			Case 5
				h = 3	'traitement speciale 3 puis 2
				h = 2
                ' Only case 5 enables the tf inputs; every other case leaves tfstatic False and
                ' disables them.
                tfstatic = True
		End Select
		
		Line1.BorderWidth = h
		Line3.BorderWidth = h
		Line2.BorderWidth = d
		
		URTF_DIM(4).Enabled = tfstatic
		lblTF.Enabled = tfstatic
		txtTF.Enabled = tfstatic
		
		calcul()
	End Sub

	Private Sub cmbCoefAdapt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCoefAdapt.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		calcul()
	End Sub

	Private Sub cmbMAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		calcul()
	End Sub

	Private Sub BL92_PLAQ_EFP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetupFormRead(Me, "")
		
		barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
		
		barOutilsAjout(imgNOTE, ICO.imgNOTE, True, "")
		
		iniLoadForm = True
		
		With cmbABAQ.Items
           .Add("trois bords appuyés sans encastrements")
           .Add("bord encastré parallèle au bord libre")
           .Add("encastrements bords perpendiculaires au bord libre")
           .Add("trois bords encastrés")
           .Add("bords perpendiculaires au bord libre semi-encastrés")
        End With
		
		' The saved value is the 1-based case number, so 1 is subtracted to get the list index;
		' the default of 1 selects the first case.
		cmbABAQ.SelectedIndex = GCfgInt(nprg, "PLAQUE_NU.ABAQ", 1) - 1
		
		txt2A.Text = valDIM(GcfgSng(nprg, "PLAQUE_VAL.2A", 0), False, False)
		txtB.Text = valDIM(GcfgSng(nprg, "PLAQUE_VAL.B", 0), False, False)
		txtC.Text = valDIM(GcfgSng(nprg, "PLAQUE_VAL.C", 0), False, False)
		txtTP.Text = valDIM(GcfgSng(nprg, "PLAQUE_VAL.TP", 0), False, False)
		txtTF.Text = valDIM(GcfgSng(nprg, "PLAQUE_VAL.TF", 0), False, False)
		
		' materiau
		
		CmbMat_Init(cmbMAT, "", False)
		
		Cmb_ListIndex_ItemData(cmbMAT, NuMaterio(GCfgStr(nprg, "PLAQUE_NOMMAT.P", "", False), False, -2147484), -2)
		
		With cmbCoefAdapt.Items
           .Add("1")
           .Add(ChgComma(CStr(1.185), "", "", "", "", "", ""))
        End With
        ' Index 1 is the 1.185 entry; any saved value other than exactly 1.185 selects "1".
        cmbCoefAdapt.SelectedIndex = IIf(GcfgSng(nprg, "PLAQUE_VAL.COEF_ADAPT", 1.185) = 1.185F, 1, 0)
		
		' Setting SelectedIndex and Text above fires the change handlers, but calcul returns early
		' while iniLoadForm is set; one call after clearing it computes with all restored values.
		iniLoadForm = False
		calcul()
	End Sub

	Private Sub BL92_PLAQ_EFP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		Select Case KeyAscii
			' Escape closes the form the same way as the quit button.
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		' Right button prints the report, left opens it for editing, and middle does nothing.
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT : xcmd("IMPRIMER")
			Case e_MouseButton.MIDDLE
			Case e_MouseButton.LEFT : xcmd("EDITER")
		End Select
	End Sub
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		' MouseButtons Left, Right and Middle are &H100000, &H200000 and &H400000, so this
		' division gives 1, 2 and 4. The value is kept because the Click handler receives no
		' button.
		Dim Button As Integer = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub

	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub

	''' <summary>
	''' IMPRIMER and EDITER rebuild the report through calcul with periph 2 or 1; QUITTER and
	''' VALIDER close the form, which saves the settings.
	''' </summary>
	Sub xcmd(ByRef c As String)
		Select Case c
			Case "IMPRIMER" ' impression
				Call calcul(2)
			Case "EDITER" ' edition

				Call calcul(1)
			Case "QUITTER", "VALIDER"
				Me.Close()
				
		End Select
	End Sub
	Private Sub imgVALIDER_Click()
		xcmd("VALIDER")
	End Sub
	
	Private Sub BL92_PLAQ_EFP_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "")
		
		' Saves the form fields, not the controls, so the values stored are those the last calcul
		' read.
		wcfgInt(nprg, "PLAQUE_NU.ABAQ", nuabaq)
        WcfgSng(nprg, "PLAQUE_VAL.2A", a)
        WcfgSng(nprg, "PLAQUE_VAL.B", b)
        WcfgSng(nprg, "PLAQUE_VAL.C", c)
        WcfgSng(nprg, "PLAQUE_VAL.TP", tp)
        WcfgSng(nprg, "PLAQUE_VAL.TF", tf)
        WCfgStr(nprg, "PLAQUE_NOMMAT.P", matP, False)
        WcfgSng(nprg, "PLAQUE_VAL.COEF_ADAPT", CoefAdapt)
		
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' periph 0 only refreshes the screen; 1 also writes the report and opens it, and 2 writes it
	''' and prints it.
	''' </summary>
	Sub calcul(Optional ByRef periph As Short = 0)
		
		Dim NuMat As Short
		Dim d, e As Single
		
        Dim s, t As String

		If iniLoadForm Then Exit Sub
		
		nuabaq = cmbABAQ.SelectedIndex + 1
		a = Get_DIM(txt2A.Text, False, False)
		
		b = Get_DIM(txtB.Text, False, False)
		
		c = Get_DIM(txtC.Text, False, False)
		
		tp = Get_DIM(txtTP.Text, False, False)
		
		' tf is re-read only in case 5, so in other cases it keeps its last value, and that value
		' is still saved on close. The label shows chart 4 alone when the flange is at least as
		' thick as the plate, otherwise a blend of charts 2 and 4.
		If nuabaq = 5 Then
			tf = Get_DIM(txtTF.Text, False, False)
			If tf >= tp Then
				txtABQNUM.Text = "4"
			Else
				txtABQNUM.Text = "2+4"
			End If
		Else
			txtABQNUM.Text = CStr(nuabaq)
		End If
		
		NuMat = CMB_ItemData(cmbMAT)
        matP = NomMateriau(NuMat)
		
		' The admissible stress is the material's fy.
		sigAdmP = Materiau(NuMat).fy
		
		txtSIGADM.Text = valPRS(sigAdmP)
		
        CoefAdapt = DBLval(Me.cmbCoefAdapt.Text)
		
		msg.Text = ""
		
		' Any dimension at zero or below clears the results without a message.
		If a <= 0 Or b <= 0 Or c <= 0 Then
			txtPM.Text = ""
			txtM.Text = ""
			txtPMAX.Text = ""
			
		ElseIf b < c Then 
			txtPM.Text = ""
			txtM.Text = ""
			txtPMAX.Text = ""
			msg.Text = "d doit être > ou = à c"
		Else
			
			'calcul
			'---------
			
			ac = a / 2 / c
			' Example: 2A = 400, c = 100, b = 300 gives ac = 2 and bc = 3, the chart inputs.
			bc = b / c
			Select Case nuabaq
				Case 1
					PM = AbaqPlaq1_valeur(ac, bc)
				Case 2
					PM = AbaqPlaq2_valeur(ac, bc)
				Case 3
					PM = AbaqPlaq3_valeur(ac, bc)
				Case 4
					PM = AbaqPlaq4_valeur(ac, bc)
				Case 5
					' Case 5 reads charts 2 and 4 and interpolates by the square of tf/tp.
					' Example: d = 5, e = 8, tf = 10, tp = 20 gives 5 + 0.25 × 3 = 5.75. It falls
					' back to 1000, the value treated as out of range below, when either chart
					' gives 1000 or more or tp is not positive.
					d = AbaqPlaq2_valeur(ac, bc)
					e = AbaqPlaq4_valeur(ac, bc)
					If tf >= tp And tp > 0 Then
						PM = e
					ElseIf d < 1000 And e < 1000 And tp > 0 And tf < tp Then 
						PM = d + (tf / tp) ^ 2 * (e - d)
					Else
						PM = 1000
					End If
			End Select
			
			' A P/m of exactly 1000 marks the out-of-range case, and all results are blanked.
			If PM = 1000 Then
				txtPM.Text = ""
				txtM.Text = ""
				txtPMAX.Text = ""
				msg.Text = "hors limite"
			Else
				txtPM.Text = CStr(Round(PM, 2))
				' m = ψ·σadm·tp²/6. Example: ψ = 1.185, σ = 235, tp = 10 gives 1.185 × 235 × 100 /
				' 6 ≈ 4641.25, and the admissible load is P/m times that.
				M = CoefAdapt * sigAdmP * tp ^ 2 / 6
				txtM.Text = valEFP(M, False)
				pmax = PM * M
				txtPMAX.Text = valEFP(pmax, False)
			End If
		End If
		
		'Impression
        Dim es As String = ""
		'---------
        Dim g As RTFENGINECOMLib.GrRtfDocumentEngine = New RTFENGINECOMLib.GrRtfDocumentEngine
        ' The report is built only when called through xcmd. It reuses the values computed above,
        ' including d and e in case 5.
        If periph > 0 Then
            uRTF = True
            Nued = 0

            Call Init_EdRTF(g, "", "")
			
            s = "de la revue Construction Métallique n°2 de 1976 du CTICM"
            Call rtfPtitre(g, "Plaque sousmise à un effort ponctuel \par avec " & cmbABAQ.Text, "", False, False, False, False, False, False)

            If nuabaq = 5 Then
                If tf < tp Then
                    rtfPRINT(g, "Abaque n°2 page 67 -" & cmbABAQ.Items.Item(1).ToString, True, False, False)
                End If
                rtfPRINT(g, "Abaque n°4 page 69 -" & cmbABAQ.Items.Item(3).ToString, True, False, False)
                rtfPRINT(g, s, True, False, False)
            Else
                ' Chart n is on page 65 + n, so case 1 cites page 66 and case 4 page 69. Case 5
                ' instead cites charts 2 and 4 by their list text, and chart 2 only when the blend
                ' applies.
                rtfPRINT(g, "Abaque n°" & CStr(nuabaq) & " page " & CStr(65 + nuabaq) & " " & s, True, False, False)
            End If
			
            rtfSTL(g, 1)
            RTFTab_LineStart(g, "Données", True, False, 7, 2, "-320", 7)
            RTFTab_LineDIM(g, "Longueur plaque (a)", a, IIf(a <= 0, "valeur incorrecte", ""), 0)
            RTFTab_LineDIM(g, "Largueur plaque (b)", b, IIf(b <= 0, "valeur incorrecte", ""), 0)
            RTFTab_LineDIM(g, "Distance de P   (c)", c, IIf(b < c, "b doit être > à c", ""), 0)
            RTFTab_LineDIM(g, "Epaisseur plaque (tp)", tp, "", 0)
            If nuabaq = 5 Then
                RTFTab_LineDIM(g, "Epaisseur aile profilé (tf)", tf, "", 0)
            End If
            RTFTab_Line(g, "matériau plaque", matP, "", "\symbol s\sub adm \nosupersub =" & valPRS(sigAdmP) & Unit_PRS(), 0, "")
            RTFTab_Line(g, "Coefficient d'adaptation plastique (\symbol y)", CStr(CoefAdapt), "", "", 0, "")
			
            RTFtab_end(g, True)

            ' The same checks as the screen: with bad dimensions the report stops after the data
            ' table.
            If a <= 0 Or b <= 0 Or c <= 0 Or c > b Then
                GoTo FermerFichier
			End If
			
            If PM = 1000 Then
                rtfPRINT(g, "hors limites prévues", True, False, False)
            Else
                RTFTab_LineStart(g, "Résultats", True, False, 7, 2, "-320", 7)
			
                RTFTab_Line(g, "a/c", CStr(Round(ac, 3)), "", "", 0, "")
                RTFTab_Line(g, "b/c", CStr(Round(bc, 3)), "", "", 0, "")
                If nuabaq = 5 Then
                    If tf < tp Then
                        ' Subscripts "app" and "enc" label the chart 2 and chart 4 values used in
                        ' the printed blend formula.
                        t = "P/m" & RTFindice("enc")
                        es = "P/m" & RTFindice("app")
                        RTFTab_Line(g, es, CStr(Round(d, 3)), "", "=abaque2(a/c,b/c)", 0, "")
                        RTFTab_Line(g, t, CStr(Round(e, 3)), "", "=abaque4(a/c,b/c)", 0, "")
                        RTFTab_Line(g, "P/m", CStr(Round(PM, 3)), "", "=" & es & "+(tf/tp)^2* (" & t & "-" & es & ")", 0, "")
                    Else
                        RTFTab_Line(g, "P/m", CStr(Round(PM, 3)), "", "=abaque4(a/c,b/c)", 0, "")
                    End If
                Else
                    RTFTab_Line(g, "P/m", CStr(Round(PM, 3)), "", "=abaque" & CStr(nuabaq) & "(a/c,b/c)", 0, "")
                End If
                RTFTab_LineEFP(g, "moment limite par unité de longueur (m)", M, "=" & IIf(CoefAdapt <> 1, "\symbol y*", "") & "\symbol s\sub adm \nosupersub " & "*tp²/6", 0)
                RTFTab_LineEFP(g, "Effort admissible", pmax, "=m * P/m", 0)

                RTFtab_end(g, True)
            End If
			
FermerFichier:
            ' The document is closed before it is opened or printed from RTFoutputFILE.
            g.CloseDocument(False)
			
            Select Case periph
                Case 1
                    MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                    Call SetCurrentCursor(Cursors.Default)
                    OpenNoteRTF(RTFoutputFILE)
                Case 2
                    Call SetCurrentCursor(Cursors.WaitCursor)
                    MainMESSAGE("Début de l'impression de " & RTFoutputFILE, False)
                    g.PrintDocument(RTFoutputFILE)
                    MainMESSAGE("Impression finie de " & RTFoutputFILE, False)
                    Call SetCurrentCursor(Cursors.Default)
			End Select
			
			' The generated file is also recorded through saveder when RTF_SavDerMnu is set.
			If RTF_SavDerMnu Then
                Call saveder(RTFoutputFILE)
            End If
        End If
	End Sub
	
	Private Sub imgAIDE_Click()
		Call AppelAide("", "")
	End Sub
	
	Private Sub txt2A_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt2A.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txt2A_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt2A.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter moves focus through the inputs in order a, b, c, tp; the key itself is passed on
		' unchanged.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			txtB.Focus()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtB.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			txtC.Focus()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtC.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			txtTP.Focus()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTP.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			' After tp, Enter goes to tf only for case 5 (index 4), the only case where it is
			' enabled; otherwise it goes back to the first dimension.
			If cmbABAQ.SelectedIndex = 4 Then
				txtTF.Focus()
			Else
				txt2A.Focus()
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTF.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			' tf is the last input, so Enter goes back to the first dimension.
			txt2A.Focus()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtB.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	Private Sub txtC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtC.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	Private Sub txtTF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTF.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	Private Sub txtTP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTP.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
End Class
