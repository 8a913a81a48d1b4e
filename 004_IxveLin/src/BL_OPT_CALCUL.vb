' Options dialog for calculation settings, kept in program-wide variables. Load fills the controls
' from those variables through affi_valdef_encas, and Validate copies the controls back through
' recup_valdef_encas, writes them to configuration entries with WCfgStr, then closes. When sys(20)
' is not 0, several controls are disabled and the CTICM97 entry is not written. The iniSS flag
' makes the saved tab be restored only on the first activation after each opening.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class Bl_OPT_CALCUL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on first activation and cleared on close, so the tab is not restored again each time the
    ''' form regains focus.
    ''' </summary>
    Dim iniSS As Boolean

    Private Sub cmd(ByRef c As String)

        Select Case c
            Case "QUITTER"
                Me.Close()
            Case "VALIDER"
                ' Values are stored before closing; Quit closes without saving them.
                recup_valdef_encas()
                Me.Close()


        End Select
    End Sub
	Sub recup_valdef_encas()

		ENCAS_BouOrdi_Verif = (chkENCAS_BouOrdi_Verif.CheckState = System.Windows.Forms.CheckState.Checked)
		' CShort of True is -1, so the entry holds "-1" or "0"; affi_valdef_encas turns -1 back
		' into Checked with Math.Abs.
		WCfgStr(Prog, "ENCAS_BOU_ORDI", CStr(CShort(ENCAS_BouOrdi_Verif)), False)

		' The list index is the mode itself: 0 for the first item, 1 for the second.
		ENCAS_ModeCalcul_EffCis_AmePot = CShort(cmbModeCalcul_EffCisaill_AmePot.SelectedIndex)
		WCfgStr(Prog, "ENCAS_MODE_EFFCIS_AMEPOT", CStr(ENCAS_ModeCalcul_EffCis_AmePot), False)

        If sys(20) = 0 Then
            CTICM97 = CShort(chkCTICM97.CheckState = System.Windows.Forms.CheckState.Checked)
            ' Val reads the chosen item text, so "1.0" gives 1 and "1.1" gives 1.1.
            gammaM0_cis_poteau = CSng(Val(cmbGAMMAM0.Text))
            EncHaut_1erBOU = CShort(chk_EncHaut_1erBOU.CheckState = System.Windows.Forms.CheckState.Checked)
            WCfgStr(Prog, "CTICM97", CStr(CTICM97) & " " & CStr(gammaM0_cis_poteau) & " " & CStr(EncHaut_1erBOU), False)
        End If

        ' Index 0 gives class 1; with no selection the index -1 gives class 0.
        BOLERO1.Classe = CShort(cmbClasseAttHR.SelectedIndex + 1)
		If cmbFICBOU.SelectedIndex > -1 Then
			ficbou = cmbFICBOU.Text
		Else
			' An empty name is stored when no file is selected.
			ficbou = ""
		End If

		atmosX = CShort(chkATMOS.CheckState = System.Windows.Forms.CheckState.Checked)
		NoArt91N = CShort(chkNOART91.CheckState = System.Windows.Forms.CheckState.Checked)

		ecretage = (chkECRETAGE.CheckState = System.Windows.Forms.CheckState.Checked)
		A01_NoCisAmePot_2Pou = (chk_NoCisAmePot_2Pou.CheckState = System.Windows.Forms.CheckState.Checked)
		' The first value goes through CShort as -1 or 0, and the second is joined as a Boolean.
		WCfgStr(Prog, "OPT.CALCUL", CStr(CShort(ecretage)) & " " & A01_NoCisAmePot_2Pou, False)

        WCfgStr(Prog, "DEF.NORME", CStr(BOLERO1.Classe) & " " & CStr(atmosX) & " " & CStr(NoArt91N), False)

	End Sub

    Private Sub cmdOptionsCalcul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOptionsCalcul.Click
        VAL_DEFAUT.ShowDialog()
    End Sub

    Private Sub Bl_OPT_CALCUL_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
            iniSS = True
        End If
    End Sub

    Private Sub Bl_OPT_CALCUL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the form without saving, the same as the Quit button.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Call cmd("QUITTER")
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub Bl_OPT_CALCUL_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetupFormRead(Me, "")
        barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		affi_valdef_encas()

    End Sub
	Sub affi_valdef_encas()
		Dim k As Boolean

		' These controls and the CTICM97 entry written in recup_valdef_encas depend on the same
		' condition.
		k = sys(20) = 0

		lblGAMMAm0.Enabled = k
		chkCTICM97.Enabled = k
		chkENCAS_BouOrdi_Verif.Enabled = k
		chk_EncHaut_1erBOU.Enabled = k
		' Math.Abs maps a stored -1 to 1, which is CheckState.Checked.
		chkCTICM97.CheckState = System.Math.Abs(CTICM97)
		chk_EncHaut_1erBOU.CheckState = System.Math.Abs(EncHaut_1erBOU)
		chkENCAS_BouOrdi_Verif.CheckState = System.Math.Abs(CShort(ENCAS_BouOrdi_Verif))


        With cmbGAMMAM0
            .Items.Add(("1.0"))
            .Items.Add(("1.1"))
            ' Only a value of exactly 1 selects "1.0"; any other value selects "1.1".
            .SelectedIndex = IIf(gammaM0_cis_poteau = 1, 0, 1)
            .Enabled = k
        End With


        lblModeCalcul_EffCisaill_AmePot1.Enabled = k
        lblModeCalcul_EffCisaill_AmePot2.Enabled = k

        With cmbModeCalcul_EffCisaill_AmePot
            .Items.Add(("MomentCalcul"))
            .Items.Add(("MomentCalcul+k.EffortNormal"))
            ' The stored mode is used directly as the list index.
            .SelectedIndex = ENCAS_ModeCalcul_EffCis_AmePot
            .Enabled = k
        End With

		Cmb_AddLstItem(cmbClasseAttHR, CStr(-883), CStr(-884), "", "", "")

		' 1 and 2 map to the first and second items; any other value gives index -1, so nothing is selected.
		If Classe < 0 Or Classe > 2 Then Classe = 0
		cmbClasseAttHR.SelectedIndex = Classe - 1

		iniCmbFICBOU(cmbFICBOU, "")

		chkATMOS.CheckState = System.Math.Abs(atmosX)
		chkNOART91.CheckState = System.Math.Abs(NoArt91N)

        With chkECRETAGE
            .CheckState = System.Math.Abs(CShort(ecretage))
            .Enabled = k
        End With
        With chk_NoCisAmePot_2Pou
            .CheckState = System.Math.Abs(CShort(A01_NoCisAmePot_2Pou))
            .Enabled = k
        End With
	End Sub

    Private Sub Bl_OPT_CALCUL_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, "")
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        ' Disposing on close means the next opening builds new controls, so the lists are filled
        ' again from empty.
        Me.Dispose()
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
        cmd("VALIDER")
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        ' Opens the help page for this dialog.
        CHM("/HTM/OPT_CALCUL.htm", "FRA_MEL_ATT_ATT01")
    End Sub
End Class
