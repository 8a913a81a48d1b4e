' Lets the user view and edit default values for embedding settings and for tube plate and gusset
' attachments, which are held in shared modules. On load, affi_valdef_encas and affi_valdef_tube
' copy the module values into the form's controls. Validating first checks that the tube text
' boxes are numeric. It then runs recup_valdef_encas and recup_valdef_tube, which write the
' controls back into the modules and persist them with WCfgStr. Closing the form, whether by
' Escape, the quit button or after validating, saves the form layout and last tabs, then disposes
' the form. The iniSS flag makes tab restoration run once per opening.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class VAL_DEFAUT
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Dispatches the toolbar and keyboard commands; any string other than the two handled cases
	''' does nothing.
	''' </summary>
	Private Sub cmd(ByRef c As String)

		Select Case c

			Case "QUITTER"
				Me.Close()

				'-VALIDER---------------------------------------------------

			Case "VALIDER"

				' A non-numeric tube box would make CSng throw in recup_valdef_tube. Nothing is
				' written in that case, and the form stays open.
				If Not tube_numerique() Then Exit Select
				' Embedding defaults are written and saved before the tube defaults, so both sets
				' are updated by the time the form closes.
				recup_valdef_encas()
				recup_valdef_tube()
				Me.Close()

		End Select

	End Sub

	Sub affi_valdef_tube()

		'RG-Initialisation générale pour tube --------
		txtO5_jeu_ecrou_soud.Text = CStr(BL05_module.O5_jeu_ecrou_soud)
		txtO5_EDef_Plat_Pot.Text = CStr(BL05_module.O5_EDef_Plat_Pot)
		txtO5_BDef_Plat_Pot.Text = CStr(BL05_module.O5_BDef_Plat_Pot)
		txtO5_EDef_Plat_Fai.Text = CStr(BL05_module.O5_EDef_Plat_Fai)
		txtO5_BDef_Plat_Fai.Text = CStr(BL05_module.O5_BDef_Plat_Fai)

		txtO5_EGDef_Plat_Pot.Text = CStr(BL05_module.O5_EGDef_Plat_Pot)
		txtO5_EGDef_Plat_Fai.Text = CStr(BL05_module.O5_EGDef_Plat_Fai)
		txtO5_BGDef_Plat_Pot.Text = CStr(BL05_module.O5_BGDef_Plat_Pot)
		txtO5_BGDef_Plat_Fai.Text = CStr(BL05_module.O5_BGDef_Plat_Fai)

		txtO5_GCoinInfDef_Plat_Pot.Text = CStr(BL05_module.O5_GCoinInfDef_Plat_Pot)
		txtO5_GCoinSupDef_Plat_Pot.Text = CStr(BL05_module.O5_GCoinSupDef_Plat_Pot)
		txtO5_GCoinInfDef_Plat_Fai.Text = CStr(BL05_module.O5_GCoinInfDef_Plat_Fai)
		txtO5_GCoinSupDef_Plat_Fai.Text = CStr(BL05_module.O5_GCoinSupDef_Plat_Fai)

		' Fills the plate material combo with steel entries and selects the stored material
		' number.
		COMMUN.CmbMat_InitTyp(cmbO5_MatDef_Platrect, BL05_module.O5_nuMatDef_PlatRect, COMMUN.e_MaterialType.steel, "=Mat Tube", 0, "", 0)

		METAL.IniCmbBouQual(cmbO5Plat_Bou_Cls, -2)
		COMMUN.iniIndexCmbVal(cmbO5Plat_Bou_Cls, BL05_module.O5Plat_Bou_Cls, -1)

		Calcul_Attaches_Planchers.inicmbDiaBou(cmbO5PlatPot_Bou_Dia, False, "")
		COMMUN.iniIndexCmbVal(cmbO5PlatPot_Bou_Dia, BL05_module.O5PlatPot_Bou_Dia, -1)
		Calcul_Attaches_Planchers.inicmbDiaBou(cmbO5PlatFai_Bou_Dia, False, "")
		COMMUN.iniIndexCmbVal(cmbO5PlatFai_Bou_Dia, BL05_module.O5PlatFai_Bou_Dia, -1)

		'Init def gousset
		'----------------
		txtO5_Gchp_EChp_mini.Text = CStr(BL10_Module_AttTUBE_Gousset.O5_GChp_EChp_mini)
		txtO5_Gchp_EGou_Def.Text = CStr(BL10_Module_AttTUBE_Gousset.O5_GChp_EGou_Def)
		txtO5_Gchp_Lng_Pen.Text = CStr(BL10_Module_AttTUBE_Gousset.O5_Gchp_Lng_PEN)

		Calcul_Attaches_Planchers.inicmbDiaBou(cmbO5_GChp_DiaBou, False, "")
		COMMUN.iniIndexCmbVal(cmbO5_GChp_DiaBou, BL10_Module_AttTUBE_Gousset.O5_Gchp_Bou_Dia, -1)

		With cmbTypGou
			.Items.Add(("sur chape"))
			.Items.Add(("Pénétrant"))
			' The stored flag is 0 for "sur chape" or -1 for "Pénétrant", because
			' recup_valdef_tube saves it with CShort of a Boolean; Math.Abs turns -1 into index 1.
			.SelectedIndex = Math.Abs(BL10_Module_AttTUBE_Gousset.O5_Gchp_GOU_PEN)
		End With

		' The bolt-count combo offers the range 1 to 2, preselecting the stored count.
		COMMUN.iniCmbPlageNum(cmbO5_GChp_NbBou, 1, 2, BL10_Module_AttTUBE_Gousset.O5_GChp_NbBouX, "", False)

	End Sub


	Private Function tube_numerique() As Boolean
		' Must list every text box that recup_valdef_tube converts with CSng; a new numeric box
		' left out here could throw on validation. An empty box fails IsNumeric, so it also blocks
		' saving.
		For Each t As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {txtO5_jeu_ecrou_soud, txtO5_EDef_Plat_Fai, txtO5_BDef_Plat_Fai, txtO5_EDef_Plat_Pot, txtO5_BDef_Plat_Pot, txtO5_EGDef_Plat_Pot, txtO5_EGDef_Plat_Fai, txtO5_BGDef_Plat_Pot, txtO5_BGDef_Plat_Fai, txtO5_GCoinInfDef_Plat_Pot, txtO5_GCoinSupDef_Plat_Pot, txtO5_GCoinInfDef_Plat_Fai, txtO5_GCoinSupDef_Plat_Fai, txtO5_Gchp_EChp_mini, txtO5_Gchp_EGou_Def, txtO5_Gchp_Lng_Pen}
			If Not IsNumeric(t.Text) Then Return False
		Next
		Return True
	End Function

	Sub recup_valdef_tube()

		Dim iordre As Short

		'-Init geom------------------------------------
		BL05_module.O5_jeu_ecrou_soud = CSng(txtO5_jeu_ecrou_soud.Text)
		BL05_module.O5_EDef_Plat_Fai = CSng(txtO5_EDef_Plat_Fai.Text)
		BL05_module.O5_BDef_Plat_Fai = CSng(txtO5_BDef_Plat_Fai.Text)
		BL05_module.O5_EDef_Plat_Pot = CSng(txtO5_EDef_Plat_Pot.Text)
		BL05_module.O5_BDef_Plat_Pot = CSng(txtO5_BDef_Plat_Pot.Text)
		BL05_module.O5_EGDef_Plat_Pot = CSng(txtO5_EGDef_Plat_Pot.Text)
		BL05_module.O5_EGDef_Plat_Fai = CSng(txtO5_EGDef_Plat_Fai.Text)
		BL05_module.O5_BGDef_Plat_Pot = CSng(txtO5_BGDef_Plat_Pot.Text)
		BL05_module.O5_BGDef_Plat_Fai = CSng(txtO5_BGDef_Plat_Fai.Text)
		BL05_module.O5_GCoinInfDef_Plat_Pot = CSng(txtO5_GCoinInfDef_Plat_Pot.Text)
		BL05_module.O5_GCoinSupDef_Plat_Pot = CSng(txtO5_GCoinSupDef_Plat_Pot.Text)
		BL05_module.O5_GCoinInfDef_Plat_Fai = CSng(txtO5_GCoinInfDef_Plat_Fai.Text)
		BL05_module.O5_GCoinSupDef_Plat_Fai = CSng(txtO5_GCoinSupDef_Plat_Fai.Text)

		iordre = cmb_val(cmbO5_MatDef_Platrect)
		BL05_module.O5_nuMatDef_PlatRect = iordre

		BL05_module.O5Plat_Bou_Cls = cmb_val(cmbO5Plat_Bou_Cls)

		iordre = cmb_val(cmbO5PlatPot_Bou_Dia)
		BL05_module.O5PlatPot_Bou_Dia = iordre

		iordre = cmb_val(cmbO5PlatFai_Bou_Dia)
		BL05_module.O5PlatFai_Bou_Dia = iordre

		'Sauvegarde
		WCfgStr("ML_ATT05", "DEFAUT", "0 " & CStr(BL05_module.O5_jeu_ecrou_soud), False)
		WCfgStr("ML_ATT05", "DEFAUT_PLAT", CStr(BL05_module.O5_nuMatDef_PlatRect), False)
		WCfgStr("ML_ATT05", "DEFAUT_PLAT_POT", CStr(BL05_module.O5_EDef_Plat_Pot) & " " & CStr(BL05_module.O5_BDef_Plat_Pot), False)
		WCfgStr("ML_ATT05", "DEFAUT_PLAT_FAI", CStr(BL05_module.O5_EDef_Plat_Fai) & " " & CStr(BL05_module.O5_BDef_Plat_Fai), False)
		' Fields are written as thickness, width, upper corner, then lower corner, which is not
		' the order they are assigned above.
		WCfgStr("ML_ATT05", "DEFAUT_PLAT_POT_GOUS", CStr(BL05_module.O5_EGDef_Plat_Pot) & " " & CStr(BL05_module.O5_BGDef_Plat_Pot) & " " & CStr(BL05_module.O5_GCoinSupDef_Plat_Pot) & " " & CStr(BL05_module.O5_GCoinInfDef_Plat_Pot), False)
		WCfgStr("ML_ATT05", "DEFAUT_PLAT_FAI_GOUS", CStr(BL05_module.O5_EGDef_Plat_Fai) & " " & CStr(BL05_module.O5_BGDef_Plat_Fai) & " " & CStr(BL05_module.O5_GCoinSupDef_Plat_Fai) & " " & CStr(BL05_module.O5_GCoinInfDef_Plat_Fai), False)
		WCfgStr("ML_ATT05", "DEFAUT_BOU_PLAT", CStr(BL05_module.O5Plat_Bou_Cls), False)
		WCfgStr("ML_ATT05", "DEFAUT_BOU_PLAT_POT", CStr(BL05_module.O5PlatPot_Bou_Dia), False)
		WCfgStr("ML_ATT05", "DEFAUT_BOU_PLAT_FAI", CStr(BL05_module.O5PlatFai_Bou_Dia), False)

		BL10_Module_AttTUBE_Gousset.O5_GChp_EChp_mini = CSng(txtO5_Gchp_EChp_mini.Text)
		BL10_Module_AttTUBE_Gousset.O5_GChp_EGou_Def = CSng(txtO5_Gchp_EGou_Def.Text)
		' True converts to -1, so "Pénétrant" is stored as -1 and "sur chape" as 0;
		' affi_valdef_tube reverses this with Math.Abs.
		BL10_Module_AttTUBE_Gousset.O5_Gchp_GOU_PEN = CShort(cmbTypGou.SelectedIndex = 1)
		BL10_Module_AttTUBE_Gousset.O5_Gchp_Lng_PEN = CSng(txtO5_Gchp_Lng_Pen.Text)

		iordre = cmb_val(cmbO5_GChp_DiaBou)
		BL10_Module_AttTUBE_Gousset.O5_Gchp_Bou_Dia = iordre

		iordre = cmb_val(cmbO5_GChp_NbBou)
		BL10_Module_AttTUBE_Gousset.O5_GChp_NbBouX = iordre

		' Six space-separated fields, in this order: min thickness, gusset thickness, type flag,
		' penetration length, bolt diameter, bolt count.
		WCfgStr("ML_ATT05", "DEFAUT_GCHP", CStr(BL10_Module_AttTUBE_Gousset.O5_GChp_EChp_mini) & " " & CStr(BL10_Module_AttTUBE_Gousset.O5_GChp_EGou_Def) & " " & CStr(BL10_Module_AttTUBE_Gousset.O5_Gchp_GOU_PEN) & " " & CStr(BL10_Module_AttTUBE_Gousset.O5_Gchp_Lng_PEN) & " " & CStr(BL10_Module_AttTUBE_Gousset.O5_Gchp_Bou_Dia) & " " & CStr(BL10_Module_AttTUBE_Gousset.O5_GChp_NbBouX), False)

	End Sub

	Sub recup_valdef_encas()

		'-----------------------
		'ML20/5-Defauts encastrement
		recuDefaut(BOLERO1.DefautEncas_FAITAGE, 0, "FAITAGE")
		recuDefaut(BOLERO1.DefautEncas_ARBA_POT, 1, "ARBA_POT")
		recuDefaut(BOLERO1.DefautEncas_POU_POT, 2, "POU_POT")
		recuDefaut(BOLERO1.DefautEncas_POU_POU, 3, "POU_POU")
		recuDefaut(BOLERO1.DefautEncas_POT_POU, 4, "POT_POU")

		'Fichier de boulons
		If cmbFICBOU.SelectedIndex > -1 Then
			ficbou = cmbFICBOU.Text
		Else
			ficbou = ""
		End If
		BL01_module.BL1_ClsBou_Defaut = cmb_val(cmbCLSBOU)
		WCfgStr(Prog, "FIC.BOU", ficbou & " " & CStr(BL01_module.BL1_ClsBou_Defaut), False)

		' The module default file name is updated only after the config line is written.
		BL01_module.BL1_FicBou_Defaut = ficbou

	End Sub

	Private Sub cmbFICBOU_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFICBOU.SelectedIndexChanged

		' Returns early while IsInitializing is set, so filling controls during setup does not
		' reload the bolt file.
		If IsInitializing Then Exit Sub
		Dim Tbou() As METAL.Tbou
		Dim obou As Single
		Dim tclas() As METAL.Tclas
		Dim nec As String
		Dim n As Short
		Dim iniClsBou As Single
		Dim nuclas, Nblas As Short
		Dim key As String = ""

		' Bounds of 12 and 20 give arrays of 13 and 21 elements; the loop below reads tclas
		' starting at index 1.
		tclas = New METAL.Tclas(12) {}
		Tbou = New METAL.Tbou(20) {}

		nec = dprg & cmbFICBOU.Text & ".BLB"
		' Dir returns an empty string for a missing file, in which case the class combo is left
		' untouched.
		If Dir(nec) > "" Then
			LoadFicBou(nec, iniClsBou, key, key, Nblas, tclas, nuclas, Tbou, iniClsBou)

			With cmbCLSBOU
				' Keeps the previous class across a reload, falling back to the module default
				' when nothing is selected. If that value equals tclas(3).ClasBou, SelectedIndex
				' becomes 2; if nothing matches, the combo ends with no selection.
				If .SelectedIndex = -1 Then
					obou = BL1_ClsBou_Defaut
				Else
					obou = cmb_val(cmbCLSBOU)
				End If
				.Items.Clear()
				For n = 1 To Nblas
					.Items.Add((CStr(tclas(n).ClasBou)))
					If obou = tclas(n).ClasBou Then .SelectedIndex = n - 1
				Next n
			End With

		End If

	End Sub

	Private Sub cmbTypGou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTypGou.SelectedIndexChanged

		If IsInitializing Then Exit Sub
		' Index 1 ("Pénétrant") labels the section "Bouchons"; any other index gives "Chapes".
		Me.lblChape_Bouchon.Text = IIf(cmbTypGou.SelectedIndex = 1, "Bouchons", "Chapes")

	End Sub
	Private Sub cmdOptCal_Enc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOptCal_Enc.Click
		' OuvreOnglet is shared: it is set here before the options dialog is shown modally, and it
		' also picks the SSTab1 tab when this form first activates.
		OuvreOnglet = 1
		Bl_OPT_CALCUL.ShowDialog()
	End Sub

	Private Sub cmdOptCal_L_Click()
		OuvreOnglet = 3
		Bl_OPT_CALCUL.ShowDialog()
	End Sub

	Private Sub VAL_DEFAUT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Activated fires each time the form regains focus, so iniSS limits tab restoration to the
		' first activation until FormClosed resets it.
		If iniSS = False Then
			SSTab_LastTab(Me, SSTab2, False, -1)
			SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
			iniSS = True
		End If
	End Sub

	Private Sub VAL_DEFAUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' The Escape character (27) equals the value of Keys.Escape, so this comparison catches
		' the Escape key and closes without validating.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Escape closes without saving.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			cmd("QUITTER") '--28/12/04
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub VAL_DEFAUT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Restores the saved form layout before the controls are filled; SetupFormSave in
		' FormClosed is its counterpart.
		SetupFormRead(Me, "") '--28/12/04
		barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
		barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")
		affi_valdef_encas()
		affi_valdef_tube()
	End Sub

	Sub affi_valdef_encas()

		'-----------------------
		'defauts encastrement
		AffiDefaut(BOLERO1.DefautEncas_FAITAGE, 0)
		AffiDefaut(BOLERO1.DefautEncas_ARBA_POT, 1)
		AffiDefaut(BOLERO1.DefautEncas_POU_POT, 2)
		AffiDefaut(BOLERO1.DefautEncas_POU_POU, 3)
		AffiDefaut(BOLERO1.DefautEncas_POT_POU, 4)

		iniCmbFICBOU(cmbFICBOU, "")

	End Sub

	Private Sub VAL_DEFAUT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Saves the layout and the last tab of both tab strips, then clears iniSS so the next
		' opening restores the tabs again.
		SetupFormSave(Me, "") '--28/12/04
		SSTab_SaveDer(Me, SSTab1, False)
		SSTab_SaveDer(Me, SSTab2, False)
		iniSS = False
		Me.Dispose()
	End Sub
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		cmd("QUITTER")
	End Sub
	Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
		cmd("VALIDER")
	End Sub
	''' <summary>
	''' nu, from 0 to 4, indexes the control arrays; recuDefaut must use the same index for the same
	''' default.
	''' </summary>
	Private Sub AffiDefaut(ByRef defaut As BOLERO1.TdefautEncas, ByRef nu As Short)

		' bext is stored as 0 or -1, and Math.Abs maps it to Unchecked or Checked.
		chkBEXT(nu).CheckState = Math.Abs(defaut.bext)
		' A diameter of 0 or less leaves the text box as it is.
		If defaut.dia > 0 Then txtDIA(nu).Text = CStr(defaut.dia)
		iniLstEp(cmbEP(nu), defaut.ep, 0, 0, False, False)
		iniLstEp(cmbBL1_ER(nu), defaut.er, 0, 0, False, False)

	End Sub


	Private Sub recuDefaut(ByRef defaut As BOLERO1.TdefautEncas, ByRef nu As Short, ByRef NomDefaut As String)

		defaut.bext = CShort(chkBEXT(nu).CheckState = System.Windows.Forms.CheckState.Checked)
		' Val returns 0 for text that is not numeric, and reads leading digits such as "12abc" as
		' 12, so these boxes cannot throw and are not in tube_numerique.
		defaut.dia = Val(txtDIA(nu).Text)
		defaut.ep = Val(cmbEP(nu).Text)
		defaut.er = Val(cmbBL1_ER(nu).Text)
		' The key is DEFAUT_ plus the name, holding four space-separated fields; for example,
		' checked with dia 20, ep 5, er 3 gives "-1 20 5 3".
		WCfgStr(Prog, "DEFAUT_" & NomDefaut, CStr(defaut.bext) & " " & CStr(defaut.dia) & " " & CStr(defaut.ep) & " " & CStr(defaut.er), False)

	End Sub
End Class
