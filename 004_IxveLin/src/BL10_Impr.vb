' A dialog for choosing three print options as checkboxes. On load the boxes are set from shared
' flags. The shared flags and a configuration entry are updated only when the user validates.
' Toolbar image clicks and the Escape key all go through cmd, which can pass 1 or 0 to Check_All,
' save, or close. Every close saves the form layout under the nprg key and disposes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class BL10_Impr
	Inherits System.Windows.Forms.Form

	Const attTYP As Short = 10
	Const nprg As String = "ML_ATT10"
	
	Private Sub cmd(ByRef c As String)
		Select Case c
			Case "MAXI"
                Check_All(Me, 1)
			Case "MINI"
                Check_All(Me, 0)
			Case "VALIDER"
                ' Each flag is True only when its box is fully Checked, so an Indeterminate box
                ' counts as False.
                ED10_Res_Calcul = (chg_Détails.CheckState = System.Windows.Forms.CheckState.Checked)
                ED10_Points = (chg_POINTS.CheckState = System.Windows.Forms.CheckState.Checked)
                ED10_PWLD = (chg_PWLD.CheckState = System.Windows.Forms.CheckState.Checked)

                ' Booleans concatenate as "True" or "False", so the stored value looks like "0
                ' True 0 False True", with fixed zeros in the first and third positions.
                WCfgStr(nprg, "ED10_RES", "0 " & ED10_Res_Calcul & " 0 " & ED10_Points & " " & ED10_PWLD, False)
                Close()
			Case "QUITTER"
				Close()
		End Select
	End Sub
	
    Private Sub BL10_Impr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The Escape key's Keys value equals the ESC character code, so comparing it with the
        ' typed character's code works.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            cmd("QUITTER")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
    Private Sub BL10_Impr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(imgMINI, .imgMINI, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        'Affectation des variables 
        chg_Détails.CheckState = System.Math.Abs(CInt(ED10_Res_Calcul))
        ' CInt(True) is -1 in VB, so Abs turns True into 1 (Checked) and False into 0 (Unchecked);
        ' the lines before and after rely on the same mapping.
        chg_POINTS.CheckState = System.Math.Abs(CInt(ED10_Points))
        chg_PWLD.CheckState = System.Math.Abs(CInt(ED10_PWLD))

        'affichage dans la forme
        SetupFormRead(Me, nprg)

    End Sub


    Private Sub BL10_Impr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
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
        ' The product is 1 only when all three boxes are checked, giving 0 to clear them all; for
        ' example, states 1, 0, 1 give 0, so c becomes 1 and all three are checked.
        Dim c As Short = 1 - chg_Détails.CheckState * chg_POINTS.CheckState * chg_PWLD.CheckState
        chg_Détails.CheckState = c
        chg_POINTS.CheckState = c
        chg_PWLD.CheckState = c
    End Sub
End Class
