' Lets the user pick, for each of several options, a default file from the standard directory by
' extension, and saves those choices. On load, each combo box is filled with the matching files,
' with the extension removed, and the option's current value is preselected. Validating writes
' every selection to the configuration under its key and also assigns it back to the module
' variable passed by reference. Quitting or pressing Escape closes the form without writing
' anything.
Option Strict Off
Option Explicit On
Friend Class BL_UTI_FICDEF
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The "&lt;&gt;" entry always sits at index 0 and means no file, so it is also the fallback
	''' selection. The length to strip counts the dot, so extension "BLF02" gives 6. The saved value
	''' is matched without regard to case, with or without its extension, and only the first match
	''' is selected.
	''' </summary>
	Public Sub Init_Cmb(ByRef cmb As System.Windows.Forms.ComboBox, ByRef ext As String, ByRef fic As String)
		Dim s As String
		Dim extlen As Short
		extlen = Len(ext) + 1
		
		Dim fic_first As String = Dir(COMMUN.dSTANDARD & "*." & ext)
		cmb.Items.Add("<>")
		Do While fic_first <> ""
			s = COMMUN.StrDelRight(fic_first, extlen)
			
			With cmb
				.Items.Add((s))
				If .SelectedIndex = -1 Then
					If UCase(fic) = UCase(fic_first) Or UCase(fic) = UCase(s) Then
						.SelectedIndex = .Items.Count - 1
					End If
				End If
			End With
			
			' Calling Dir with no arguments continues the pattern from the first call, and the
			' loop ends when it returns an empty string.
			fic_first = Dir() ' Get next file name.
		Loop 
		If cmb.SelectedIndex = -1 Then
			cmb.SelectedIndex = 0
		End If
	End Sub
	
	Private Sub xcmd(ByRef c As String)
		Select Case c
			Case "QUITTER"
				Me.Close()
				
			Case "VALIDER"
				' The values are read before Close, so validating saves them while quitting does
				' not.
				Call LireValeurs()
				Me.Close()
		End Select
	End Sub
	
	Public Sub LireValeurs2(ByRef [key] As String, ByRef cmb As System.Windows.Forms.ComboBox, ByRef FileName As String)
		FileName = cmb_list(cmb)
		' The "<>" placeholder is stored as an empty string, and this empty value is also what the
		' module variable receives.
		If FileName = "<>" Then FileName = ""
		WCfgStr(Prog, [key], FileName, False)
		
	End Sub
	
	Public Sub LireValeurs()
		LireValeurs2("UTI2_A03_DEFAULT.FILE", cmbUTI2_A03_DEFAULTFILE, BL03_module_ArtPou_corn.UTI2_A03_DefaultFile)
		LireValeurs2("UTI2_A07_FIC.FAITAGES", cmbUTI2_A07_Fic_Faitages, BL07_Module_EncPouPou.UTI2_A07_Fic_Faitages)
		LireValeurs2("UTI2_A07_FIC.AUTRES", cmbUTI2_A07_Fic_Autres, BL07_Module_EncPouPou.UTI2_A07_Fic_Autres)
		LireValeurs2("UTI2_A02_FIC.ART", cmbUTI2_A02_Fic_PiedsART, BL02_module_PIEDS.UTI2_A02_Fic_PiedsART)
		LireValeurs2("UTI2_A02_FIC.ENC", cmbUTI2_A02_Fic_PiedsENC, BL02_module_PIEDS.UTI2_A02_Fic_PiedsENC)
		LireValeurs2("UTI2_A09FIC.BRD_R", cmbUTI2_A09_Fic_BrdR, BL09_Module_AttTUBE_Brides.UTI2_A09_Fic_BrdR)
		LireValeurs2("UTI2_A09FIC.BRD_C", cmbUTI2_A09_Fic_BrdC, BL09_Module_AttTUBE_Brides.UTI2_A09_Fic_BrdC)
	End Sub
	
	Private Sub BL_UTI_FICDEF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' KeyPreview lets the form see Escape while a combo has focus.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then Call xcmd("QUITTER")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub BL_UTI_FICDEF_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetupFormRead(Me, "")
		With ICO
			Call barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
			Call barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
		End With
		iniLoadForm = True
		' Options that share an extension list the same files but keep separate selections.
		Init_Cmb(cmbUTI2_A02_Fic_PiedsART, "BLF02", BL02_module_PIEDS.UTI2_A02_Fic_PiedsART)
		Init_Cmb(cmbUTI2_A02_Fic_PiedsENC, "BLF02", BL02_module_PIEDS.UTI2_A02_Fic_PiedsENC)

		Init_Cmb(cmbUTI2_A03_DEFAULTFILE, "BLF03", BL03_module_ArtPou_corn.UTI2_A03_DefaultFile)
		Init_Cmb(cmbUTI2_A07_Fic_Faitages, "BLF07", BL07_Module_EncPouPou.UTI2_A07_Fic_Faitages)
		Init_Cmb(cmbUTI2_A07_Fic_Autres, "BLF07", BL07_Module_EncPouPou.UTI2_A07_Fic_Autres)

		Init_Cmb(cmbUTI2_A09_Fic_BrdR, "BLF09", BL09_Module_AttTUBE_Brides.UTI2_A09_Fic_BrdR)
		Init_Cmb(cmbUTI2_A09_Fic_BrdC, "BLF09", BL09_Module_AttTUBE_Brides.UTI2_A09_Fic_BrdC)
	End Sub
	
	Private Sub BL_UTI_FICDEF_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' The layout is saved before Dispose, while the form still exists.
		SetupFormSave(Me, "")
		
		Me.Dispose()
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		Call xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		Call xcmd("VALIDER")
	End Sub
End Class
