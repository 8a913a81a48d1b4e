' Shows a small options dialog of check boxes that mirror the shared ED04_ flags. On load, each
' box is set from its flag. The toolbar and the results label route through cmd or toggle the
' boxes directly. Validating copies the boxes back into the flags, writes them to the
' configuration under this form's key and closes. Closing, by any route, saves the form setup and
' disposes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class BL04_Impr
	Inherits System.Windows.Forms.Form


    Const attTYP As Short = 4
	''' <summary>
	''' Key shared by WCfgStr, SetupFormRead and SetupFormSave, so saved values and form setup are
	''' stored under the same name.
	''' </summary>
	Const nprg As String = "ML_ATT04"

	''' <summary>
	''' Single dispatcher for toolbar actions; MAXI and MINI pass 1 or 0 to Check_All to tick or
	''' clear every box on this form.
	''' </summary>
	Private Sub cmd(ByRef c As String)
		
		Select Case c
			
			Case "MAXI"
				Check_All(Me, 1)
			Case "MINI"
				Check_All(Me, 0)
			Case "VALIDER"
				' Only Checked counts as True, so an indeterminate box is stored as False.
				ED04_BouDon = chg_BouDon.CheckState = System.Windows.Forms.CheckState.Checked
				WCfgStr(nprg, "DON", CStr(ED04_BouDon), False)
				
				ED04_Recap = chg_Recap.CheckState = System.Windows.Forms.CheckState.Checked
				ED04_Detail = chg_calcul.CheckState = System.Windows.Forms.CheckState.Checked
				ED04_Points = chg_POINTS.CheckState = System.Windows.Forms.CheckState.Checked
                ED04_Weld = chg_Weld.CheckState = System.Windows.Forms.CheckState.Checked
				' The four result flags are saved as one space-separated string, in the order
				' recap, detail, points, weld, for example "True False True True".
				WCfgStr(nprg, "RES", CStr(ED04_Recap) & " " & CStr(ED04_Detail) & " " & CStr(ED04_Points) & " " & CStr(ED04_Weld), False)
				' Closing raises FormClosed, which saves the form setup after the flags are
				' written.
				Me.Close()
			
			Case "QUITTER" 
				Me.Close()
		End Select
	End Sub
	
	Private Sub BL04_Impr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Escape acts like the quit button; the character is written back unchanged, and the key
		' is marked handled only when its code is zero.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			cmd("QUITTER")
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub BL04_Impr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With ICO
            'UPGRADE_WARNING: Couldn't resolve default property of object barOutilsInit(imgQUIT, .ImgQUITTER, ). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			'UPGRADE_WARNING: Couldn't resolve default property of object barOutilsAjout(imgVALIDE, .imgVALIDER, ). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
			'UPGRADE_WARNING: Couldn't resolve default property of object barOutilsAjout(imgMAXI, .imgMAXI, ). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            barOutilsAjout(imgMAXI, .imgMAXI, True, "")
			'UPGRADE_WARNING: Couldn't resolve default property of object barOutilsAjout(imgMINI, .imgMINI, ). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            barOutilsAjout(imgMINI, .imgMINI, False, "")
			'UPGRADE_WARNING: Couldn't resolve default property of object barOutilsAjout(imgAIDE, .imgAIDE, ). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With
		
		' CShort(True) is -1 in VB, so Math.Abs turns True into 1 (Checked) and False into 0
		' (Unchecked).
		chg_BouDon.CheckState = Math.Abs(CShort(ED04_BouDon))
		chg_Recap.CheckState = Math.Abs(ED04_Recap)
		chg_calcul.CheckState = Math.Abs(ED04_Detail)
		chg_POINTS.CheckState = Math.Abs(CShort(ED04_Points))
		chg_Weld.CheckState = Math.Abs(CShort(ED04_Weld))
		
		SetupFormRead(Me, nprg)
	End Sub
	
	Private Sub BL04_Impr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		SetupFormSave(Me, nprg)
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
	
	Private Sub lbl_Resultats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Resultats.Click
        ' With two-state boxes the product is 1 only when all four are checked, so X becomes 0 and
        ' clears them; if any is unchecked the product is 0 and X = 1 checks all four.
        Dim X As Short = 1 - chg_Recap.CheckState * chg_calcul.CheckState * chg_POINTS.CheckState * chg_Weld.CheckState
        chg_Recap.CheckState = X
        chg_calcul.CheckState = X
        chg_POINTS.CheckState = X
        chg_Weld.CheckState = X
    End Sub

	' Help on the print options of the gusset joints.
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CHMatt(e_JType.AngleGusset, "A04_IMPR")
	End Sub
End Class
