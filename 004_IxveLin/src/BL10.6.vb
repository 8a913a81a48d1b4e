' Keeps three parallel columns of form inputs (control arrays indexed 0, 1 and 2) in step and
' rechecks the form after each edit. A change in column 0 is copied into column 1 and/or column 2
' when the matching chk_CopieDiag1 box is checked; CopyCMB, CopyTXT and CopyCHK do the copying.
' Those helpers share the flag COMMUN.iniLoadForm, which they set while copying and clear
' afterwards; any copy is skipped while it is already set. Each handler returns at once while
' IsInitializing is true, and otherwise ends by calling VerifAuto, except the checkbox handler at
' the end, which redraws the graph instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL10
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Copies the selected position of combo c0 into C1 and c2, each only when its own copy
	''' checkbox (item 1 or 2 of chk_CopieDiag1) is Checked (CheckState value 1). The copy goes by
	''' index, not by text, so the combos are expected to hold the same item lists in the same
	''' order.
	''' </summary>
	Public Sub CopyCMB(ByRef c0 As System.Windows.Forms.ComboBox, ByRef C1 As System.Windows.Forms.ComboBox, ByRef c2 As System.Windows.Forms.ComboBox)
		
		' When the flag is already true, either another copy is running or code elsewhere has set
		' it, and nothing is copied.
		If COMMUN.iniLoadForm = False Then
			
			COMMUN.iniLoadForm = True
			
			If chk_CopieDiag1(1).CheckState = 1 Then
				' Assigning SelectedIndex here can raise the target's own SelectedIndexChanged
				' event. That handler sees index 1 or 2, so it does not copy again. Example: with
				' both boxes checked, choosing item 3 in column 0 also selects item 3 in columns 1
				' and 2. A value of -1 in c0 (no selection) clears the targets too.
				C1.SelectedIndex = c0.SelectedIndex
			End If
			If chk_CopieDiag1(2).CheckState = 1 Then
				c2.SelectedIndex = c0.SelectedIndex
			End If
			
			' Clearing the flag here is required; if it stayed true, every later copy on the form
			' would be skipped by the guard above.
			COMMUN.iniLoadForm = False
		End If
	End Sub
	''' <summary>
	''' Same guarded copy as CopyCMB, applied to the Text of the text boxes. Setting t1 or t2 raises
	''' their TextChanged events, which validate without copying.
	''' </summary>
	Public Sub CopyTXT(ByRef t0 As System.Windows.Forms.TextBox, ByRef t1 As System.Windows.Forms.TextBox, ByRef t2 As System.Windows.Forms.TextBox)
		
		If COMMUN.iniLoadForm = False Then
			
			COMMUN.iniLoadForm = True
			
			If chk_CopieDiag1(1).CheckState = 1 Then
				t1.Text = t0.Text
			End If
			If chk_CopieDiag1(2).CheckState = 1 Then
				t2.Text = t0.Text
			End If
			
			COMMUN.iniLoadForm = False
		End If
	End Sub
	''' <summary>
	''' Same guarded copy for checkboxes. Copying CheckState rather than Checked also carries the
	''' Indeterminate state across.
	''' </summary>
	Public Sub CopyCHK(ByRef c0 As System.Windows.Forms.CheckBox, ByRef C1 As System.Windows.Forms.CheckBox, ByRef c2 As System.Windows.Forms.CheckBox)
		
		If COMMUN.iniLoadForm = False Then
			
			COMMUN.iniLoadForm = True
			
			If chk_CopieDiag1(1).CheckState = 1 Then
				C1.CheckState = c0.CheckState
			End If
			If chk_CopieDiag1(2).CheckState = 1 Then
				c2.CheckState = c0.CheckState
			End If
			
			COMMUN.iniLoadForm = False
		End If
	End Sub
	
	Private Sub cmbGOU_NB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGOU_NB.SelectedIndexChanged
		If IsInitializing Then
			Exit Sub
		End If
		' GetIndex gives the sender's position in the control array, which is its column. Only
		' column 0 drives copying.
		Dim Index As Short = cmbGOU_NB.GetIndex(eventSender)
		Dim val As Boolean
		If Index = 0 Then
			
			CopyCMB(Me.cmbGOU_NB(0), Me.cmbGOU_NB(1), Me.cmbGOU_NB(2))
			
		End If
		
		' The position combo in the same column is enabled only when COMMUN.cmb_val returns 1 for
		' this count combo. Because copied selections raise this handler for columns 1 and 2 as
		' well, each of those columns updates its own position combo.
		val = COMMUN.cmb_val(Me.cmbGOU_NB(Index)) = 1
		cmbGOU_POS(Index).Enabled = val
		' Runs once for each column whose selection changed, so a single copied edit can
		' revalidate up to three times.
		VerifAuto()
	End Sub
	
	Private Sub cmbGOU_POS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGOU_POS.SelectedIndexChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = cmbGOU_POS.GetIndex(eventSender)
		If Index = 0 Then
			CopyCMB(Me.cmbGOU_POS(0), Me.cmbGOU_POS(1), Me.cmbGOU_POS(2))
		End If
		VerifAuto()
	End Sub
	
	Private Sub cmbQsoud_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbQsoud.SelectedIndexChanged
		If IsInitializing Then
			Exit Sub
		End If
		' This combo is a single control and is not part of the column copying, so a change here
		' only revalidates.
		VerifAuto()
	End Sub
	
	Private Sub txtBOU_DX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DX.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtBOU_DX.GetIndex(eventSender)
		' Text typed directly into column 1 or 2 stays in that column; only column 0 is
		' propagated. The text handlers below follow this same pattern.
		If Index = 0 Then
			CopyTXT(Me.txtBOU_DX(0), Me.txtBOU_DX(1), Me.txtBOU_DX(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtBOU_DY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DY.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtBOU_DY.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtBOU_DY(0), Me.txtBOU_DY(1), Me.txtBOU_DY(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtBOU_P1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_P1.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtBOU_P1.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtBOU_P1(0), Me.txtBOU_P1(1), Me.txtBOU_P1(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtBOU_P2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_P2.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtBOU_P2.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtBOU_P2(0), Me.txtBOU_P2(1), Me.txtBOU_P2(2))
		End If
		VerifAuto()
	End Sub
	
	
	Private Sub txtCHP_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCHP_B.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtCHP_B.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtCHP_B(0), Me.txtCHP_B(1), Me.txtCHP_B(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtCHP_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCHP_H.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtCHP_H.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtCHP_H(0), Me.txtCHP_H(1), Me.txtCHP_H(2))
		End If
		VerifAuto()
		
	End Sub
	
	
	Private Sub txtGOU_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOU_B.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtGOU_B.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtGOU_B(0), Me.txtGOU_B(1), Me.txtGOU_B(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtGOU_COIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOU_COIN.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtGOU_COIN.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtGOU_COIN(0), Me.txtGOU_COIN(1), Me.txtGOU_COIN(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtGOU_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOU_H.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtGOU_H.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtGOU_H(0), Me.txtGOU_H(1), Me.txtGOU_H(2))
		End If
		VerifAuto()
	End Sub
	
	Private Sub txtJEU_CHP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJEU_CHP.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtJEU_CHP.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtJEU_CHP(0), Me.txtJEU_CHP(1), Me.txtJEU_CHP(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtJEU_POT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJEU_POT.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtJEU_POT.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtJEU_POT(0), Me.txtJEU_POT(1), Me.txtJEU_POT(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtSoud_Chp_Tub_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSoud_Chp_Tub.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtSoud_Chp_Tub.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtSoud_Chp_Tub(0), Me.txtSoud_Chp_Tub(1), Me.txtSoud_Chp_Tub(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub txtSoud_Gou_Chp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSoud_Gou_Chp.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = txtSoud_Gou_Chp.GetIndex(eventSender)
		If Index = 0 Then
			CopyTXT(Me.txtSoud_Gou_Chp(0), Me.txtSoud_Gou_Chp(1), Me.txtSoud_Gou_Chp(2))
		End If
		VerifAuto()
		
	End Sub
	
	Private Sub LNG_PEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LNG_PEN.TextChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = LNG_PEN.GetIndex(eventSender)
		' Same column-0 copy for this text array, followed by validation.
		If Index = 0 Then
			CopyTXT(Me.LNG_PEN(0), Me.LNG_PEN(1), Me.LNG_PEN(2))
		End If
		VerifAuto()
		
	End Sub
	
	
	Private Sub chk_PGOU_ini_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PGOU_ini.CheckedChanged
		If IsInitializing Then
			Exit Sub
		End If
		' Changing this checkbox redraws the drawing through BL_GRAPH.redess rather than calling
		' VerifAuto, and it copies nothing to other columns.
		BL_GRAPH.redess()
	End Sub
End Class
