' Lets the user choose which result sections to print: three checkboxes are filled from the shared
' ED09 flags on load, and the flags are written back only when the user validates. Every toolbar
' icon and the Escape key go through cmd, which dispatches on a command string. The form key nprg
' is used to read the form setup on load, save it on close, and name the stored selection.
Option Strict Off
Option Explicit On

Friend Class BL09_Impr
	Inherits System.Windows.Forms.Form
	
	'---------------------------------------------------------------------------------------
	' Module    : BL09_Impr
	' Date      : 07/09/2004
	' Objet     : FORMULAIRE selection des éléments à imprimer pour tube et brides
	'             5:FLUENT
	'             6:RESULTATS
	'             7:GRAPHIQUES
	'             0:INFORMATIONS
	'               :TUBES
	'               :BRIDES
	'----------------------------------------------------------------------------------------
	
	Const attTYP As Short = 9
	''' <summary>
	''' Key shared by SetupFormRead, SetupFormSave and WCfgLstBln, so all three refer to the same
	''' stored entry for this form.
	''' </summary>
	Const nprg As String = "ML_ATT09"
	
	'---------------------------------------------------------------------------
	Private Sub cmd(ByRef c As String)
		'---------------------------------------------------------------------------
		' identification de l'ordre:
		'---------------------------------------------------------------------------
		Select Case c
			'-----------------------------------------------------------------------
			Case "MAXI" ' maximiser la selection de tous les RESULTATS
				'-----------------------------------------------------------------------
				Call Check_All(Me, 1)
				'-----------------------------------------------------------------------
			Case "MINI" ' minimiser la selection de tous les RESULTATS
				'-----------------------------------------------------------------------
				Call Check_All(Me, 0)
				'-----------------------------------------------------------------------
			Case "VALIDER" ' Valider les nouveaux parametres et fermer
				'-----------------------------------------------------------------------
				ED09_détails = chg_Détails.CheckState = System.Windows.Forms.CheckState.Checked
				ED09_Soudure = chg_Soudure.CheckState = System.Windows.Forms.CheckState.Checked
				ED09_ValInterm = chg_ValInterm.CheckState = System.Windows.Forms.CheckState.Checked
				' Stores the three flags, in checkbox order, under section "ED_RES", followed by
				' fixed False values for the remaining arguments.
				Call WCfgLstBln(nprg, "ED_RES", ED09_détails, ED09_Soudure, ED09_ValInterm, False, False, False, False, False, False, False, False)
				Me.Close()
				'-----------------------------------------------------------------------
			Case "QUITTER" ' FERMER LE FORMULAIRE
				'-----------------------------------------------------------------------
				Me.Close()
				'-----------------------------------------------------------------------
		End Select
	End Sub
	
	Private Sub BL09_Impr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Escape arrives as character 27, which equals Keys.Escape, so the comparison matches.
			Case System.Windows.Forms.Keys.Escape ' <ECHAP> = QUITTER
				cmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub BL09_Impr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With ICO
			Call barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)
			Call barOutilsAjout(Me.imgVALIDE, .imgVALIDER, True, "")
			Call barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
			Call barOutilsAjout(Me.imgMINI, .imgMINI, False, "") ' Visibilité Mars 2014
			Call barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")
		End With
		
		' Checkboxes start from the current shared flags rather than from designer defaults.
		Call iniCHK(chg_Détails, ED09_détails)
		Call iniCHK(chg_Soudure, ED09_Soudure)
		Call iniCHK(chg_ValInterm, ED09_ValInterm)
		Call SetupFormRead(Me, nprg)
	End Sub
	
	Private Sub BL09_Impr_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Runs on every close path, VALIDER or QUITTER, so the form setup is saved either way
		' before disposal.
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
	
	Private Sub lbl_Resultats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Resultats.Click
		' Toggles all three together: Checked is 1 and Unchecked is 0, so if all are checked the
		' product is 1 and state is 0 (all cleared); if any is unchecked the product is 0 and
		' state is 1 (all checked).
		Dim state As Short = 1 - (chg_Détails.CheckState * chg_Soudure.CheckState * chg_ValInterm.CheckState) ' 1 = chkd
		chg_Détails.CheckState = state
		chg_Soudure.CheckState = state
		chg_ValInterm.CheckState = state
	End Sub
End Class
