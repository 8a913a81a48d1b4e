' Settings dialog for sequence drawing and note options, backed by five combo boxes. On load, each
' combo is filled and set to the index held in a module-level value. Toolbar image clicks and the
' Escape key pass a command string to cmd. Validating copies each selected index back into those
' values and writes it to the ML_ATT.UTI configuration before the form closes. Window setup is
' read at the end of load and saved when the form is closed.
Option Strict Off
Option Explicit On

Friend Class BL_UTI_SEQ
	Inherits System.Windows.Forms.Form
	
	'=========================================================================
	' BL_UTI_SEQ
	'
	' Edition des options
	'
	'=========================================================================
	
	'IsInitializing is needed to keep
	'value changed Events from being ran
	'when the form is first loading
	Dim IsInitializing As Boolean
	
	
	''' <summary>
	''' Sets the same index on the two drawing combos and the two note-mode combos; the recap combo
	''' keeps its selection.
	''' </summary>
	Private Sub chg(ByRef va As Short)
		cmbSEQDRAW_ATT_Portal.SelectedIndex = va
		cmbSEQDRAW_ATT_Joint.SelectedIndex = va
		cmbSEQNOTE_ATT_Portal.SelectedIndex = va
		cmbSEQNOTE_ATT_Joint.SelectedIndex = va
	End Sub
	
	''' <summary>
	''' Command strings that no case matches fall through and do nothing.
	''' </summary>
	Private Sub cmd(ByRef c As String)
		Select Case c
			Case "MAXI"
				chg(1)
			Case "MINI"
				chg(0)
			Case "ANNULER"
				Me.Close()
			Case "AIDE"
			Case "VALIDER"
				' The values must be read before Close, because FormClosed disposes the form and
				' its controls.
				valide()
				Me.Close()
		End Select
	End Sub
	
	Private Sub BL_UTI_SEQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Only Escape is acted on; every other key is written back unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			cmd("ANNULER")
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub BL_UTI_SEQ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With My.Forms.ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
			barOutilsAjout(imgMAXI, .imgMAXI, True, "")
			barOutilsAjout(imgMINI, .imgMINI, False, "")
		End With
		
		cmb_ini_NONOUI(cmbSEQDRAW_ATT_Portal, UTI_SeqATTdraw_Portal)
		cmb_ini_NONOUI(cmbSEQDRAW_ATT_Joint, UTI_SeqATTdraw_Joint)
		' Items are added before SelectedIndex is set, so the stored value must lie within the
		' item count or setting the index throws.
		Cmb_AddLstItem(cmbSEQNOTE_ATT_Portal, -673, -1024, -1025, "", "")
		cmbSEQNOTE_ATT_Portal.SelectedIndex = UTI_SeqATTnote_PortalMode
		Cmb_AddLstItem(cmbSEQNOTE_ATT_Joint, -673, -1024, -1025, "", "")
		cmbSEQNOTE_ATT_Joint.SelectedIndex = UTI_SeqATTnote_JointMode
		Cmb_AddLstItem(cmbSEQNOTE_Recap, -673, -781, -782, "", "")
		cmbSEQNOTE_Recap.SelectedIndex = UTI_SeqATTnote_Recap
		SetupFormRead(Me, "")
	End Sub
	
	Private Sub BL_UTI_SEQ_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Setup is saved before Dispose, while the form's controls still exist.
		SetupFormSave(Me, "")
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		cmd("AIDE")
	End Sub
	
	Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
		cmd("VALIDER")
	End Sub
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		cmd("MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		cmd("MINI")
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		cmd("ANNULER")
	End Sub
	
	Private Sub valide()
		' Each option updates its module-level value first, then writes that same value to the
		' configuration under its own key.
		UTI_SeqATTdraw_Portal = cmbSEQDRAW_ATT_Portal.SelectedIndex
		wcfgInt("ML_ATT.UTI", "OPT.SEQDRAW_ATT.PORTAL", UTI_SeqATTdraw_Portal)
		UTI_SeqATTdraw_Joint = cmbSEQDRAW_ATT_Joint.SelectedIndex
		wcfgInt("ML_ATT.UTI", "OPT.SEQDRAW_ATT.JOINT", UTI_SeqATTdraw_Joint)
		UTI_SeqATTnote_PortalMode = cmbSEQNOTE_ATT_Portal.SelectedIndex
		wcfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.PORTAL_MODE", UTI_SeqATTnote_PortalMode)
		UTI_SeqATTnote_JointMode = cmbSEQNOTE_ATT_Joint.SelectedIndex
		wcfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.JOINT_MODE", UTI_SeqATTnote_JointMode)
		UTI_SeqATTnote_Recap = cmbSEQNOTE_Recap.SelectedIndex
		wcfgInt("ML_ATT.UTI", "OPT.SEQNOTE_ATT.RECAP", UTI_SeqATTnote_Recap)
	End Sub
End Class
