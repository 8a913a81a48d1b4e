''' <summary>
''' Note options of the splice (the ED06_* choices BL06_Ed follows): the bolt tables and their
''' columns, and the details of the largest stress in each plate. VALIDER keeps the ticks, the
''' other ways out leave the options as they were.
''' </summary>
Partial Friend Class BL06_Impr
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' nprg is the name SetupFormRead and SetupFormSave use, so this dialog's layout is read from
	''' and saved under it.
	''' </summary>
	Const nprg As String = "ML_ATT06"
	Dim IsInitializing As Boolean

	''' <summary>
	''' Every button and the Escape key end up here. Only VALIDER writes the boxes back to the ED06
	''' options.
	''' </summary>
	Private Sub cmd(ByRef c As String)
		Select Case c
			' MAXI and MINI pass 1 or 0 to Check_All and change only the boxes on screen. The
			' options stay as they were unless VALIDER follows.
			Case "MAXI" : Call Check_All(Me, 1)
			Case "MINI" : Call Check_All(Me, 0)
			Case "VALIDER"
				' Each option becomes True only for a Checked box; Unchecked and Indeterminate
				' both give False.
				ED06_tabbou_AME = (chg_TabBouAME.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_AIL = (chg_TabBouAIL.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_xy = (chk_TabBou_xy.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_pb = (chk_TabBou_pb.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_grp = (chk_TabBou_grp.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_dCDG = (chk_TabBou_dCDG.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_Tmax = (chk_TabBou_Tmax.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_tabbou_NuMax = (chk_TabBou_NuMax.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_VxNx = (chk_TabBou_VxNx.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_VxMz = (chk_TabBou_VxMz.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_Vx = (chk_TabBou_Vx.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_VyTy = (chk_TabBou_VyTy.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_VyMz = (chk_TabBou_VyMz.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_Vy = (chk_TabBou_Vy.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_TabBou_TxTrv = (chk_TabBou_TxTrv.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_DétailSigMax_PLA = (chg_DétailSigMax_PLA.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_DétailSigMax_PLe = (chg_DétailSigMax_PLe.CheckState = System.Windows.Forms.CheckState.Checked)
				ED06_DétailSigMax_PLi = (chg_DétailSigMax_PLi.CheckState = System.Windows.Forms.CheckState.Checked)
				' Close comes after all the options are copied. FormClosed then saves the layout
				' as on any other way out.
				Me.Close()
			' QUITTER closes without copying, so every tick made since opening is dropped.
			Case "QUITTER" : Me.Close()
		End Select
	End Sub

	Private Sub BL06_Impr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With ICO
			' barOutilsInit starts the toolbar at imgQUIT and each barOutilsAjout adds the next
			' icon.
			Call barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)
			Call barOutilsAjout(Me.imgVALIDE, .imgVALIDER, True, "")
			Call barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
			Call barOutilsAjout(Me.imgMINI, .imgMINI, False, "")
			Call barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")
		End With
		' Each box starts from its current ED06 option, so the dialog opens on the choices in
		' force and VALIDER with no change keeps them.
		Call iniCHK(chg_TabBouAME, ED06_tabbou_AME)
		Call iniCHK(chg_TabBouAIL, ED06_tabbou_AIL)
		Call iniCHK(chk_TabBou_xy, ED06_tabbou_xy)
		Call iniCHK(chk_TabBou_pb, ED06_tabbou_pb)
		Call iniCHK(chk_TabBou_grp, ED06_tabbou_grp)
		Call iniCHK(chk_TabBou_dCDG, ED06_tabbou_dCDG)
		Call iniCHK(chk_TabBou_Tmax, ED06_tabbou_Tmax)
		Call iniCHK(chk_TabBou_NuMax, ED06_tabbou_NuMax)
		Call iniCHK(chk_TabBou_VxNx, ED06_TabBou_VxNx)
		Call iniCHK(chk_TabBou_VxMz, ED06_TabBou_VxMz)
		Call iniCHK(chk_TabBou_Vx, ED06_TabBou_Vx)
		Call iniCHK(chk_TabBou_VyTy, ED06_TabBou_VyTy)
		Call iniCHK(chk_TabBou_VyMz, ED06_TabBou_VyMz)
		Call iniCHK(chk_TabBou_Vy, ED06_TabBou_Vy)
		Call iniCHK(chk_TabBou_TxTrv, ED06_TabBou_TxTrv)
		Call iniCHK(chg_DétailSigMax_PLA, ED06_DétailSigMax_PLA)
		Call iniCHK(chg_DétailSigMax_PLe, ED06_DétailSigMax_PLe)
		Call iniCHK(chg_DétailSigMax_PLi, ED06_DétailSigMax_PLi)
		' The saved layout is applied after the boxes are set.
		Call SetupFormRead(Me, nprg)
	End Sub

	Private Sub BL06_Impr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' KeyChar is compared by its character code: Escape is 27, the value of Keys.Escape, and
		' it acts as QUITTER.
		If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then cmd("QUITTER")
	End Sub

	Private Sub BL06_Impr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' The layout is saved before Dispose releases the form.
		Call SetupFormSave(Me, nprg)
		Me.Dispose()
	End Sub

	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		cmd("MAXI")
	End Sub
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		cmd("MINI")
	End Sub
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		cmd("QUITTER")
	End Sub
	Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
		cmd("VALIDER")
	End Sub

	''' <summary>
	''' All boxes ticked clears them, otherwise ticks them all.
	''' </summary>
	Private Sub lbl_Resultats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Resultats.Click
		' Checked is 1 and Unchecked is 0, so the product of all eighteen states is 1 only when
		' every box is ticked. It then gives state 0 and clears them. Any unticked box makes the
		' product 0, so state is 1 and all are ticked.
		Dim state As Short = 1 - (chg_TabBouAME.CheckState * chg_TabBouAIL.CheckState * chk_TabBou_xy.CheckState * chk_TabBou_pb.CheckState * chk_TabBou_grp.CheckState * chk_TabBou_dCDG.CheckState * chk_TabBou_Tmax.CheckState * chk_TabBou_NuMax.CheckState * chk_TabBou_VxNx.CheckState * chk_TabBou_VxMz.CheckState * chk_TabBou_Vx.CheckState * chk_TabBou_VyTy.CheckState * chk_TabBou_VyMz.CheckState * chk_TabBou_Vy.CheckState * chk_TabBou_TxTrv.CheckState * chg_DétailSigMax_PLA.CheckState * chg_DétailSigMax_PLe.CheckState * chg_DétailSigMax_PLi.CheckState)
		chg_TabBouAME.CheckState = state
		chg_TabBouAIL.CheckState = state
		chk_TabBou_xy.CheckState = state
		chk_TabBou_pb.CheckState = state
		chk_TabBou_grp.CheckState = state
		chk_TabBou_dCDG.CheckState = state
		chk_TabBou_Tmax.CheckState = state
		chk_TabBou_NuMax.CheckState = state
		chk_TabBou_VxNx.CheckState = state
		chk_TabBou_VxMz.CheckState = state
		chk_TabBou_Vx.CheckState = state
		chk_TabBou_VyTy.CheckState = state
		chk_TabBou_VyMz.CheckState = state
		chk_TabBou_Vy.CheckState = state
		chk_TabBou_TxTrv.CheckState = state
		chg_DétailSigMax_PLA.CheckState = state
		chg_DétailSigMax_PLe.CheckState = state
		chg_DétailSigMax_PLi.CheckState = state
	End Sub

	Private Sub lbl_TabBou_Col_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_TabBou_Col.Click
		' The same toggle, but over the thirteen column boxes only. The two table boxes and the
		' three plate detail boxes keep their state.
		Dim state As Short = 1 - (chk_TabBou_xy.CheckState * chk_TabBou_pb.CheckState * chk_TabBou_grp.CheckState * chk_TabBou_dCDG.CheckState * chk_TabBou_Tmax.CheckState * chk_TabBou_NuMax.CheckState * chk_TabBou_VxNx.CheckState * chk_TabBou_VxMz.CheckState * chk_TabBou_Vx.CheckState * chk_TabBou_VyTy.CheckState * chk_TabBou_VyMz.CheckState * chk_TabBou_Vy.CheckState * chk_TabBou_TxTrv.CheckState)
		chk_TabBou_xy.CheckState = state
		chk_TabBou_pb.CheckState = state
		chk_TabBou_grp.CheckState = state
		chk_TabBou_dCDG.CheckState = state
		chk_TabBou_Tmax.CheckState = state
		chk_TabBou_NuMax.CheckState = state
		chk_TabBou_VxNx.CheckState = state
		chk_TabBou_VxMz.CheckState = state
		chk_TabBou_Vx.CheckState = state
		chk_TabBou_VyTy.CheckState = state
		chk_TabBou_VyMz.CheckState = state
		chk_TabBou_Vy.CheckState = state
		chk_TabBou_TxTrv.CheckState = state
	End Sub
End Class
