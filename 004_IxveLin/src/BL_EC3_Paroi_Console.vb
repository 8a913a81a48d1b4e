' Shows a Eurocode 3 check of a steel outstand plate (a cantilevered wall) and writes the result
' as an RTF report. The width, thickness, steel grade, EN 10025 option, stress state and
' compressed length all come from the form. Every change to these inputs runs calcul, which passes
' them to EC3_ParoiConsole and prints the class, coefficients and effective widths. The load
' handler fills the controls from saved settings while iniLoadForm is raised, which keeps calcul
' from running early. On close, the same values are written back in the order Load reads them.
Option Strict Off
Option Explicit On
Friend Class BL_EC3_Paroi_Console
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set after the last tab has been restored on first activation and cleared on close, so the
	''' restore happens once per opening.
	''' </summary>
	Private iniSS As Boolean
	
	''' <summary>
	''' Prefix of the two settings entries, key_DIM and key_SIGMA.
	''' </summary>
	Private Const key As String = "EC3TOOLS_ParoiConsole"
	Private ExitSub As Boolean
	''' <summary>
	''' Results of the last calcul: c and t are the checked width and thickness, and fy is the yield
	''' strength used, possibly reduced for thickness.
	''' </summary>
	Dim fy, c, t As Single
	Dim statut_ini As e_ParoiStatut
	''' <summary>
	''' A negative value is a fraction of the console length, so -0.5 prints as 0.5 x console
	''' length. A positive value is an absolute length.
	''' </summary>
	Dim LongComp As Single
	''' <summary>
	''' Stresses at the fixed edge and the free edge, as typed by the user. Their signs are inverted
	''' before they are passed to EC3_ParoiConsole.
	''' </summary>
	Dim sigENC As Single
	Dim sigLIB As Single
	Private IsInitializing As Boolean
	
	Private Sub chkEN10025_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEN10025.CheckStateChanged
		If IsInitializing Then Exit Sub
		calcul()
		
	End Sub
	
	Private Sub cmbACIER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIER.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		calcul()
		
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		AppelAide("EC3ParoiConsole", Langue_Interface.Value & "_MEL_ATT_EC3")
	End Sub
	
	''' <summary>
	''' Runs when the status combo loses focus. It fills default stresses of ±fy and enables only
	''' the inputs that the chosen diagram uses.
	''' </summary>
	Private Sub imgcmb_Statut_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgcmb_Statut.Leave
		Dim lastLS As Boolean
		
		Dim lastfy As Single
		
		' With no calculation yet, fy is 0 and 24000 is used instead. For DiagEL_Bord2_Comp this
		' gives -24000 at the fixed edge and +24000 at the free edge.
		lastfy = fy : If lastfy = 0 Then lastfy = 24000
		statut_ini = imgcmb_Statut.SelectedItem.Index
		ToolTip1.SetToolTip(imgcmb_Statut, EC3_ParoiConsole_LibelléStatut(statut_ini))
		Select Case statut_ini
			Case e_ParoiStatut.DiagPL_Bord2_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
				txtSigEnc.Text = valPRS(- lastfy)
				txtSigLIB.Text = valPRS(lastfy)
			Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord1_Comp
				txtSigEnc.Text = valPRS(lastfy)
				txtSigLIB.Text = valPRS(- lastfy)
			Case e_ParoiStatut.Comprimée
				txtSigEnc.Text = valPRS(lastfy)
				txtSigLIB.Text = valPRS(lastfy)
		End Select
		' Stress inputs are editable only for the elastic diagrams, which are also the only cases
		' in which calcul reads them back.
		Select Case statut_ini
			Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
				lastLS = True
			Case Else
				lastLS = False
		End Select
		Me.lblSIG.Enabled = lastLS
		Me.lblEnc.Enabled = lastLS
		Me.txtSigEnc.Enabled = lastLS
		Me.urtf_prs(0).Enabled = lastLS
		Me.lblLIB.Enabled = lastLS
		Me.txtSigLIB.Enabled = lastLS
		Me.urtf_prs(1).Enabled = lastLS
		Select Case statut_ini
			Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagPL_Bord2_Comp
				' For plastic diagrams a compressed length of zero becomes -1, meaning the whole
				' console length.
				If Get_DIM(txtLongComp.Text, True) = 0 Then txtLongComp.Text = "-1"
				lastLS = True
			Case Else
				lastLS = False
		End Select
		Me.txtLongComp.Enabled = lastLS
		Me.lblLongComp.Enabled = lastLS
		Me.urtf_dim(2).Enabled = lastLS
		' During Load this returns before calcul, and Load calls calcul itself afterwards.
		If iniLoadForm Then Exit Sub
		calcul()
		
	End Sub
	
	Private Sub BL_EC3_Paroi_Console_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Not iniSS Then
			SSTab_LastTab(Me, SSTab1, False, -1)
			iniSS = True
		End If
	End Sub
	
	
	Private Sub BL_EC3_Paroi_Console_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Index As Short
		Dim cmb As MSComctlLib.ComboItem
		
		SetupFormRead(Me)
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER)
			Me.imgIMPR.Image = .imgIMPR.Image
			barOutilsAjout(imgAIDE, .imgAIDE)
		End With
		iniLoadForm = True
		
		' Width and thickness must be copied out of xas now, because the key_SIGMA call below
		' fills xas again.
		DecompCfgStr(key & "_DIM", "0.24 0.016")
		Me.txtC.Text = valDIM(xas(1))
		Me.txtT.Text = valDIM(xas(2))
		' The default "1 0 0 -0.5" holds, in the order FormClosed writes them: status 1, zero
		' stresses, and a compressed length of half the console.
		DecompCfgStr(key & "_SIGMA", CStr(1) & " 0 0 -0.5")
		With Me.imgcmb_Statut
			.ImageList = ImageList1.GetOcx
			For Index = 1 To 5
				cmb = .ComboItems.Add(Index, "STATUT_" & Index, "", "STATUT_" & Index)
			Next Index
			.SelectedItem = .ComboItems.Item("STATUT_" & xai(1))
		End With
		Me.txtSigEnc.Text = valPRS(xas(2))
		Me.txtSigLIB.Text = valPRS(xas(3))
		Me.txtLongComp.Text = valDIM(xas(4), True)
		CmbMat_InitTyp(Me.cmbACIER, EC3outils_numat, e_MaterialType.steel, "", 0, "", 0)

		iniCHK(Me.chkEN10025, EC3outils_EN10025)
		' Applies the restored status to the controls. Its calcul is skipped because iniLoadForm
		' is still set.
		imgcmb_Statut_ClickEvent(Me.imgcmb_Statut, New System.EventArgs())
		iniLoadForm = False
		calcul()
		
	End Sub
	
	
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		Dim RTFprint As New RTFENGINECOMLib.GrRtfDocumentEngine
		RTFprint.PrintDocument((RTFoutputFILE))
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	
	''' <summary>
	''' Handles the named commands. "SEC" takes the outstand width and thickness from a section
	''' picked in the SECTION dialog, and "QUITTER" closes the form.
	''' </summary>
	Public Sub xcmd(ByRef c As String)
		
		Select Case c
			Case "SEC"
				ML_str(1) = "Paroi console"
				ML_val(1) = 1
				ML_val(2) = 2
				ML_val(3) = 0
				SECTION.ShowDialog()
				If ML_retour = -1 Then
					' The outstand is half of the flange width less the web and the two root
					' radii. For example, B=0.2, tw=0.01 and r=0.02 give (0.2-0.01-0.04)/2=0.075.
					Me.txtC.Text = valDIM((section_tmp.pro.B - section_tmp.pro.tw - section_tmp.pro.r * 2) / 2)
					Me.txtT.Text = valDIM(section_tmp.pro.tf)
				End If
			Case "QUITTER"
				Me.Close()
				ExitSub = True
		End Select
		
	End Sub
	
	Private Sub BL_EC3_Paroi_Console_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Keys.Escape is 27, the ASCII code of Escape, so the key char can be compared with it
		' directly.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape 
				xcmd("QUITTER")
		End Select
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub BL_EC3_Paroi_Console_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me)
		SSTab_SaveDer(Me, SSTab1)
		iniSS = False
		
		WCfgStr(Prog, key & "_DIM", CStr(c) & " " & CStr(t))
		' The order status, sigENC, sigLIB, LongComp must match the xai(1) and xas(2..4) reads in
		' Load.
		WCfgStr(Prog, key & "_SIGMA", statut_ini & " " & sigENC & " " & sigLIB & " " & LongComp)
		EC3outils_Wcfg()
		Me.Dispose()
	End Sub
	
	
	
	Sub calcul()
		'BL_EC3_Paroi_Console
		
		Dim bc, bt, Y, k, lp, r As Single
		Dim alpha, psi, bcTot, btTot As Single
		Dim uRTF_Sav As Boolean
		Dim RTF_Flag As Single
		Dim classe As Short
		Dim Statut_ As e_ParoiStatut
		Dim bidRTF As New RTFENGINECOMLib.GrRtfDocumentEngine
		Dim RTF As RTFENGINECOMLib.GrRtfDocumentEngine
		Dim txt As String
		Dim txtRes As String = ""
		Dim txt2 As String = ""
		Dim txt3 As String = ""
		Dim txt4 As String = ""
		Dim txt4bis As String = ""
		
		' Changes made while Load is filling the controls must not produce a report.
		If iniLoadForm Then Exit Sub
		' uRTF is forced on and automatic file numbering is turned off while the report is opened,
		' so that it goes to the fixed file name. Both settings are restored at L1.
		uRTF_Sav = uRTF
		uRTF = True
		RTF_Flag = RTF_AutoNumFile
		RTF_AutoNumFile = False
		' Only a failure of Init_EdRTF goes to L2. Errors raised after On Error GoTo 0 are not
		' handled here.
		On Error GoTo L2
		RTF = bidRTF
		Init_EdRTF(bidRTF, disc & "EC3TOOLS_ParoiConsole.RTF")
		On Error GoTo 0
		RTF_AutoNumFile = RTF_Flag
		EC3outils_EN10025 = Me.chkEN10025.CheckState = System.Windows.Forms.CheckState.Checked
		EC3outils_numat = CMB_ItemData(Me.cmbACIER)
		If EC3outils_numat = 0 Then EC3outils_numat = nuMatAcier
		
		c = Get_DIM(Me.txtC.Text)
		' Empty or non-positive input falls back to the defaults 0.24 and 0.016.
		If c <= 0 Then c = 0.24
		t = Get_DIM(Me.txtT.Text)
		If t <= 0 Then t = 0.016
		With Materiau(EC3outils_numat)
			
			fy = .fy
			
			' BUG CORRIGE V751
			Y = fy
			' Y still holds the grade's base fy. When EN 10025 is checked, fy is replaced by a
			' thickness-dependent value, and both are shown when they differ.
			If EC3outils_EN10025 Then
				fy = EC3_FyT(EC3outils_numat, t)
			End If
		End With
		
		statut_ini = Me.imgcmb_Statut.SelectedItem.Index
		LongComp = Get_DIM(Me.txtLongComp.Text, True)
		' For other statuses sigENC and sigLIB keep their previous values, and those values are
		' still saved on close.
		Select Case statut_ini
			Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
				sigENC = Get_PRS(txtSigEnc.Text)
				sigLIB = Get_PRS(txtSigLIB.Text)
		End Select
		
		rtfPtitre(bidRTF, "paroi en console\par Caractéristiques Eurocode 3")
		rtfPRINT(bidRTF, "dimensions=" & Format_DIM(c, True) & "x" & Format_DIM(t))
		
		' BUG CORRIGE V751
		Dim eta As Single = EC3_Epsilon(fy)
		If Y <> fy And EC3outils_EN10025 Then
			txt = " fy" & RTFindice("ini") & "=" & Format_PRS(Y) & " fy" & RTFindice("EN10025") & "="
		Else
			txt = " fy="
		End If
		rtfPRINT(bidRTF, "acier=" & NomMateriau(EC3outils_numat) & txt & Format_PRS(fy) & "   \symbol e=" & eta)

		If Y <> fy And EC3outils_EN10025 Then
			txt = "fy_ini=" & Format_PRS(Y) & "  fy_EN10025="
			lblFYen10025.Visible = True
		Else
			txt = "fy="
			lblFYen10025.Visible = False
		End If
		txt = txt & Format_PRS((fy))
		Me.lblFYen10025.Text = txt
		Me.ToolTip1.SetToolTip(Me.cmbACIER, txt)
		
		' Statut_ is the state returned by the routine and can differ from statut_ini. Everything
		' printed below follows Statut_ and classe.
		Call EC3_ParoiConsole(c, t, fy, statut_ini, Me.LongComp, -sigENC, -sigLIB, classe, Statut_, bc, bt, alpha, psi, k, lp, r, bcTot, btTot, txtRes, txt2, txt3, txt4, txt4bis)
		
		rtfSTL(bidRTF, 1)
		rtfPRINT(bidRTF, "Etat de compression:" & EC3_ParoiConsole_LibelléStatut(Statut_))
		Select Case Statut_
			Case e_ParoiStatut.DiagEL_Bord2_Comp, e_ParoiStatut.DiagEL_Bord1_Comp
				rtfPRINT(bidRTF, "\symbol s" & RTFindice("enc") & ("= ") & Format_PRS(sigENC))
				rtfPRINT(bidRTF, "\symbol s" & RTFindice("ext") & ("= ") & Format_PRS(sigLIB))
			Case e_ParoiStatut.DiagPL_Bord2_Comp, e_ParoiStatut.DiagPL_Bord1_Comp
				
				If Me.LongComp = 0 Then Me.LongComp = -1
				Select Case Me.LongComp
					Case Is < 0
						rtfPRINT(bidRTF, "Longueur comprimée= " & CStr(Math.Round(-Me.LongComp, 3)) & " x longueur console")
					Case Is >= 0
						rtfPRINT(bidRTF, "Longueur comprimée= " & Format_DIM((Me.LongComp)))
				End Select
			' A tensioned plate jumps straight to closing the report, with no class output.
			Case e_ParoiStatut.Tendue
				GoTo L0
		End Select
		
		If Statut_ <> e_ParoiStatut.Comprimée Then
			rtfPRINT(bidRTF, "largeurs  comprimée (bc)=" & Format_DIM((bcTot)) & ", tendue (bt)=" & Format_DIM((btTot)))
		End If
		If classe > 2 Then
			If psi = 1 Then
				rtfPRINT(bidRTF, "\symbol Y= " & CStr(Math.Round(psi, 2)))
			Else
				rtfPRINT(bidRTF, "\symbol Y=" & txt2 & "= " & CStr(Math.Round(psi, 2)))
			End If
		End If
		
		rtfSTL(bidRTF, 1)
		rtfPRINT(bidRTF, txtRes & " ---> ", False)
		
		bidRTF.SetBold((True))
		
		' Class code 34 means "class 3 or 4", which is printed together with the warning that
		' plastic design is not allowed.
		Select Case classe
			Case 34
				rtfPRINT(bidRTF, "classe= 3 ou 4")
				bidRTF.SetBold((False))
				rtfPRINT(bidRTF, "cette paroi ne peut pas travailler en plasticité")
			Case Else
				rtfPRINT(bidRTF, "classe=" & CStr(classe))
		End Select
		bidRTF.SetBold((False))
		
		If Statut_ <> e_ParoiStatut.Comprimée Then
			rtfPRINT(bidRTF, "\symbol a=" & Math.Round(alpha, 3))
		End If
		
		Select Case classe
			Case 3, 4
				rtfPRINT(bidRTF, "k\sub \symbol s\nosupersub =" & txt3 & "=" & Math.Round(k, 2))
		End Select
		
		Select Case classe
			Case 4
				rtfPRINT(bidRTF, "\symbol l" & RTFindice("p") & "=" & txt4 & "=" & Math.Round(lp, 2))
				rtfPRINT(bidRTF, "\symbol r=" & txt4bis & "=" & Math.Round(r, 2))
				
				bidRTF.SetBold((True))
				rtfPRINT(bidRTF, "largeur efficace à l'encastrement=" & Format_DIM((bc)))
				bidRTF.SetBold((False))
				If bt > 0 Then
					bidRTF.SetBold((True))
					rtfPRINT(bidRTF, "largeur efficace à l'extrémité=" & Format_DIM((bt)), False)
					bidRTF.SetBold((False))
					rtfPRINT(bidRTF, "   (extrémité tendue)")
				End If
				' For example, c=0.24, bc=0.15 and bt=0 leave 0.09 ineffective.
				rtfPRINT(bidRTF, "largeur inefficace=" & Format_DIM((c - bc - bt)))
				If statut_ini = e_ParoiStatut.Comprimée Then
					rtfSTL(bidRTF, 1)
					' This tests the requested status, not Statut_. The forces are the effective
					' and lost widths multiplied by t and fy.
					rtfPRINT(bidRTF, "Effort efficace=" & Format_EFP(((bc * t * fy))) & "   Effort perdu=" & Format_EFP(((c - bc - bt) * t * fy)))
				End If
		End Select
		
' The report is closed and RTFoutputFILE is reloaded into the editor, so the display always shows
' the latest run.
L0: 
		bidRTF.CloseDocument(False)
		ED_rtf.LoadFile((RTFoutputFILE))
		If RTF_SavDerMnu Then saveder(RTFoutputFILE)
L1: 
		uRTF = uRTF_Sav
		RTF_AutoNumFile = RTF_Flag
		SetCurrentCursor(System.Windows.Forms.Cursors.Default)
		On Error GoTo 0
		Exit Sub
		
' Shows why the RTF report could not be opened and then resumes at L1, so the saved flags and the
' cursor are still restored.
L2: 
		MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Note au format RTF impossible", MsgBoxStyle.OkOnly, "Edition au format RTF")
		Resume L1
		
	End Sub
	
	''' <summary>
	''' Each text change recalculates at once, so partly typed values are also reported, and zero or
	''' negative sizes fall back to the defaults.
	''' </summary>
	Private Sub txtC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtC.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtLongComp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLongComp.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtSigEnc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSigEnc.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtSigLIB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSigLIB.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub
	
	Private Sub txtT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtT.TextChanged
		If IsInitializing Then Exit Sub
		calcul()
	End Sub

    Private Sub cmd_SEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SEC.Click
        xcmd("SEC")
    End Sub
End Class
