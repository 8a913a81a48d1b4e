Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class BL02_IMPR
	Inherits System.Windows.Forms.Form
	Const attTYP As Short = 2
	Const nprg As String = "ML_ATT02"
	
	Private Sub xcmd(ByRef c As String)
		'c est le nom du controle appellant
		Select Case c
			
			Case "MAXI"
				Check_All(Me, 1)
			Case "MINI"
				Check_All(Me, 0)
			Case "VALIDER"
				ED02_ResSoud = (chg_Res_Soud.CheckState = System.Windows.Forms.CheckState.Checked)
				ED02_TigeAdd80 = (chg_Tige_Add80.CheckState = System.Windows.Forms.CheckState.Checked)
				ED02_PotoArt_AmeTraction = (chg_PotoArt_AmeTraction.CheckState = System.Windows.Forms.CheckState.Checked)
				ED02_PotoArt_PlaTraction = (chg_PotoArt_PlaTraction.CheckState = System.Windows.Forms.CheckState.Checked)
				
				Call WCfgStr(nprg, "ED.RES", "0 " & ED02_ResSoud & " 0 " & ED02_TigeAdd80 & " " & ED02_PotoArt_AmeTraction & " " & ED02_PotoArt_PlaTraction, False)
				Me.Close()
			Case "QUITTER"
				Me.Close()
		End Select
	End Sub
	
	Private Sub BL02_IMPR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			xcmd("QUITTER")
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    Private Sub BL02_IMPR_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            Call barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)

            Call barOutilsAjout(Me.imgVALIDE, .imgVALIDER, True, "")

            Call barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
            Call barOutilsAjout(Me.imgMINI, .imgMINI, False, "")

            Call barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        chg_Res_Soud.CheckState = System.Math.Abs(ED02_ResSoud)
        chg_Tige_Add80.CheckState = System.Math.Abs(ED02_TigeAdd80)
        chg_PotoArt_AmeTraction.CheckState = System.Math.Abs(ED02_PotoArt_AmeTraction)
        chg_PotoArt_PlaTraction.CheckState = System.Math.Abs(ED02_PotoArt_PlaTraction)


		Call SetupFormRead(Me, nprg)
	End Sub
	
	Private Sub BL02_IMPR_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Call SetupFormSave(Me, nprg)
		Me.Dispose()
	End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("MAXI")
    End Sub
    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("MINI")
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
        xcmd("VALIDER")
    End Sub

    Private Sub lblDetailsCalcul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDetailsCalcul.Click
        Dim n As Short
        n = 1 - chg_Tige_Add80.CheckState * chg_PotoArt_AmeTraction.CheckState * chg_PotoArt_PlaTraction.CheckState
        n = Math.Abs(CShort(n <> 0))
        chg_Tige_Add80.CheckState = n
        chg_PotoArt_AmeTraction.CheckState = n
        chg_PotoArt_PlaTraction.CheckState = n
    End Sub

    Private Sub lblPied_res_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPied_res.Click
        Dim n As Short
        n = 1 - chg_Res_Soud.CheckState
        n = Math.Abs(CShort(n <> 0))
        chg_Res_Soud.CheckState = n
    End Sub

    ' Help on the print options of the column bases.
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.Base_Isection, "A02_IMPR")
    End Sub
End Class
