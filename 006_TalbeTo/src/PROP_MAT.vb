' Creates a material, or changes properties of one or more selected materials held in the shared
' tables Materiau, NomMateriau and NomMateriauExport. Load reads the selection from ML_val, where
' 999 in slot 1 means a new material. It copies each selected material into the working fields
' through AffMat_gosub and shows each property's check box as checked, unchecked or indeterminate.
' On validation, xcmd reads the edited values with LireVal_gosub and writes the checked properties
' into each selected material through ModifMat_gosub. It then saves the material file and/or the
' export-name file and reports through ML_retour.
Imports TalbeTo.COMMUN
Imports TalbeTo.METAL
Imports TalbeTo.XX_Module
Imports TalbeTo.cmn_ml_jv
Imports TalbeTo.EC3_Module
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class PROP_MAT
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set by QUITTER and VALIDER just before Me.Close, so the Activated loop stops instead of
	''' carrying on against a closed form.
	''' </summary>
	Dim ExitSub As Boolean
	''' <summary>
	''' Runs a named command that comes from buttons, keys, the colour swatch or the Activated loop.
	''' Each command is logged through his before it runs.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		
		Dim okexp As Boolean
		Dim nouveauMAT As Boolean
		Dim Nom As String = ""
		Dim nummat As Short
		hisActivControl(Me)
		his("CMD " & c, False, False)
		ExitSub = False
		Select Case c
			Case "COULEUR"
				With dlgCOLORColor
					.Color = prop_color.BackColor
					.ShowDialog()
					prop_color.BackColor = .Color
				End With
				
			Case "QUITTER"
				ML_retour = 0
				ExitSub = True
				Me.Close()
				
			Case "VALIDER"
				ML_retour = 0
				' For a new material the name is validated and every property flag is forced to 1.
				' All fields are then read and written, whatever the hidden check boxes show. The
				' new number is NBMATER+1, e.g. 13 when 12 materials exist.
				If nouveau Then
					If Not Test_MaterialName(Nom) Then Exit Sub
					
					chgcol = 1
					chgden = 1
					chgtyp = 1
					chgdil = 1
					chge = 1
					chgG = 1
					chgfy = 1
					chgfu = 1
					chgpriX = 1
					chgNomX = 1
					chgEC3code = 1
					chgEC3Standard = 1
					chgMASK = 1
					LireVal_gosub()
					
					' The count grows before ModifMat_gosub so the new slot lies inside 1..NBMATER
					' for the later loops and saves.
					NBMATER = NBMATER + 1
					nummat = NBMATER
					numat1 = nummat
					
					ModifMat_gosub(Nom, nummat, nouveauMAT, okexp)
					
					' Both save flags are forced True after the write, so a new material always
					' saves both files whatever ModifMat_gosub reported.
					nouveauMAT = True
					okexp = True
					
				Else
					' A name can only change when exactly one material is selected. Otherwise Nom
					' stays empty, which does no harm because ModifMat_gosub also tests nbSEL = 1
					' before using it.
					If nbSEL = 1 Then
						If Not Test_MaterialName(Nom) Then Exit Sub
					End If
					
					' Each flag becomes True (-1) or False (0) from its box. An indeterminate box,
					' meaning the values differed at load, is not Checked, so that property is
					' left as it is on every selected material.
					chgden = (chkD.CheckState = System.Windows.Forms.CheckState.Checked)
					chgcol = (chg_color.CheckState = System.Windows.Forms.CheckState.Checked)
					chgtyp = (chkTYP.CheckState = System.Windows.Forms.CheckState.Checked)
					chgdil = (chkCDIL.CheckState = System.Windows.Forms.CheckState.Checked)
					chge = (chkE.CheckState = System.Windows.Forms.CheckState.Checked)
					chgG = (chkG.CheckState = System.Windows.Forms.CheckState.Checked)
					chgfy = (chkFY.CheckState = System.Windows.Forms.CheckState.Checked)
					chgfu = (chkFU.CheckState = System.Windows.Forms.CheckState.Checked)
					chgpriX = (chkPrix.CheckState = System.Windows.Forms.CheckState.Checked)
					chgNomX = (chkNomExport.CheckState = System.Windows.Forms.CheckState.Checked)
					chgEC3code = (chkEC3Code.CheckState = System.Windows.Forms.CheckState.Checked)
					chgEC3Standard = (chkEC3Standard.CheckState = System.Windows.Forms.CheckState.Checked)
					chgMASK = (chkMASK.CheckState = System.Windows.Forms.CheckState.Checked)
					LireVal_gosub()
					
					nouveauMAT = False
					okexp = False
					
					' Applies the edit to each material whose ML_val entry is non-zero, which is
					' the same selection Load displayed.
					For nummat = 1 To NBMATER
						If ML_val(nummat) <> 0 Then
							ModifMat_gosub(Nom, nummat, nouveauMAT, okexp)
						End If
					Next 
				End If
				
				' ML_retour -1 tells the caller that something was saved; it stays 0 when nothing
				' changed.
				If nouveauMAT Then
					MAT_Save()
					ML_retour = -1
				End If
				If okexp Then
					Save_CvMat_Export()
					ML_retour = -1
				End If
				
				ExitSub = True
				Me.Close()
				
				
				
			Case Else
				
				' An unknown command shows message -37 with the command text.
				affmsg(- 37, "CMD " & c, Me.Tag, "", "")
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Each property has three members. chgX is an apply flag: 0 means off and 1 means on, 2 means
	''' the selected materials differ (set at load), and True (-1) means on after validation. The
	''' plain field holds the working value, and the field ending in 1 holds the first loaded
	''' material's value for comparison.
	''' </summary>
	Private chgcol As Short
	Private col As Integer
	Private col1 As Integer
	Private chgden As Short
	Private den As Single
	Private d1 As Single
	Private chgtyp As Short
	Private typ As Short
	Private typ1 As Short
	Private chgdil As Short
	Private dil As Single
	Private dil1 As Single
	Private chge As Short
	Private e As Single
	Private e1 As Single
	Private chgG As Short
	Private g As Single
	Private g1 As Single
	Private chgfy As Short
	Private fy As Single
	Private fy1 As Single
	Private chgfu As Short
	Private fu As Single
	Private fu1 As Single
	Private chgpriX As Short
	Private prix As Single
	Private prix1 As Single
	
	Private chgNomX As Short
	
	Private nomx As String = ""
	
	Private chgEC3Standard As Short
	Private EC3Standard As FTEngineEC3eclaration.EC3_STEEL_STANDARD
	Private EC3Standard1 As FTEngineEC3eclaration.EC3_STEEL_STANDARD

	Private chgEC3code As Short
	Private EC3code As FTEngineEC3eclaration.EC3_MATERIAL_CODE
	Private EC3code1 As FTEngineEC3eclaration.EC3_MATERIAL_CODE

	Private chgMASK As Short
	Private mask As Boolean
	Private mask1 As Boolean
	
	''' <summary>
	''' Number of materials loaded by AffMat_gosub. It is forced to 1 for a new material and decides
	''' whether the name can be edited.
	''' </summary>
	Private nbSEL As Short
	''' <summary>
	''' Last material loaded, used for the duplicate-name exemption and the fy list; VALIDER points
	''' it at the new slot.
	''' </summary>
	Private numat1 As Short
		
	''' <summary>
	''' True when ML_val(1) = 999 at load, i.e. creating rather than editing.
	''' </summary>
	Private nouveau As Boolean
	
	Private IsInitializing As Boolean = True
	
	
	''' <summary>
	''' Writes a working value into material nuMAT only where its flag is non-zero and the value
	''' differs. It sets sav for changes to the material table and savExport only for the export
	''' name. The test flag And (a &lt;&gt; b) is non-zero only when both hold: 1 And -1 = 1, -1 And
	''' -1 = -1, 0 And -1 = 0. sav and savExport are only ever set to True here, so they build up
	''' across the loop over selected materials.
	''' </summary>
	Private Sub ModifMat_gosub(ByRef nom As String, ByRef nuMAT As Short, ByRef sav As Boolean, ByRef savExport As Boolean)
		Dim m As Short
		
		' Renaming applies only to a single selection, and a name change alone is enough to
		' require a save.
		If nbSEL = 1 Then
			If NomMateriau(nuMAT) <> nom Then sav = True
			NomMateriau(nuMAT) = nom
		End If
		
		m = nuMAT
		
		With Materiau(m)
			If (chgden And (.d <> den)) Then
				sav = True
				.d = den
			End If
			
			If (chgcol And (.col <> col)) Then
				sav = True
				.col = col
			End If
			
			If (chgtyp And (.typ <> typ)) Then
				sav = True
                .typ = CType(typ, e_MaterialType)
			End If
			
			If chgdil And (.dil <> dil) Then
				sav = True
				.dil = dil
			End If
			
			If (chge And (.e <> e)) Then
				sav = True
				.e = e
			End If
			
			If (chgG And (.g <> g)) Then
				sav = True
				.g = g
			End If
			
			If (chgfy And (.fy <> fy)) Then
				sav = True
				.fy = fy
			End If
			
			If (chgfu And (.fu <> fu)) Then
				sav = True
				.fu = fu
			End If
			
			If (chgpriX And (.prix <> prix)) Then
				sav = True
				.prix = prix
			End If

			If (chgNomX And NomMateriauExport(nuMAT) <> nomx) Then
				savExport = True
				NomMateriauExport(nuMAT) = nomx
			End If

			If (chgEC3code And (.EC3code <> EC3code)) Then
				sav = True
				.EC3code = EC3code
			End If
			
			If (chgEC3Standard And (.EC3standard <> EC3Standard)) Then
				sav = True
				.EC3standard = EC3Standard
			End If

			' A mask change is also written to the "CatMat" configuration entry keyed by the
			' material's name, after any rename above, as CShort(mask), which gives -1 or 0.
			If (chgMASK And (.Mask <> mask)) Then
				sav = True
				.Mask = mask
				wcfgInt("CatMat", NomMateriau(nuMAT), CShort(mask))
			End If
		End With
	End Sub
	
	''' <summary>
	''' Reads values from the controls into the working fields, but only for flagged properties;
	''' unflagged fields keep what Load copied. typ is the combo index, so the item order in Load is
	''' the stored type code.
	''' </summary>
	Private Sub LireVal_gosub()
		If chgcol Then col = ColorTranslator.ToOle(prop_color.BackColor)
		If chgtyp Then
			typ = cmbTYP.SelectedIndex
		End If
		If chgden Then den = RTF_module.Get_DEN(txtD.Text)
		' The text is in units of 1e-6, e.g. "12" gives 1.2E-5, mirroring the ×1e6 used when Load
		' displays it.
		If chgdil Then dil = caltxt(txtCDIL.Text, True, False) * 0.000001
		If chge Then e = RTF_module.Get_PRS(txtE.Text)
		If chgG Then g = RTF_module.Get_PRS(txtG.Text)
		If chgfy Then fy = RTF_module.Get_PRS(txtFY.Text)
		If chgfu Then fu = RTF_module.Get_PRS(TXTFU.Text)
		If chgpriX Then
			prix = caltxt(txtPrix.Text, True, False)
			' A price in /m3 mode (index 1) is stored as a negative number, e.g. 50 /m3 becomes
			' -50. Load reverses this using the sign.
			If cmbPrix_Mode.SelectedIndex = 1 Then prix = -prix
		End If
		If chgNomX Then nomx = txtNomExport.Text
		' EC3 values come from the item data attached to each combo entry in Load, not from the
		' list index.
		If chgEC3code Then EC3code = CMB_ItemData(cmbEC3Code)
		If chgEC3Standard Then EC3Standard = CMB_ItemData(cmbEC3Standard)
		' Index 1 gives True; index 0, and no choice (-1, a new material), give False. Load
		' maps back with Abs(CShort(mask)), so True shows as index 1.
		If chgMASK Then mask = (cmbMASK.SelectedIndex > 0)
	End Sub

	''' <summary>
	''' Uppercases txtNom into nom, which is ByRef so the caller reuses it. It stops at the first
	''' rule that fails, shows the message and focuses the box: empty (-48), first character not A–Z
	''' (-159), a later character outside A–Z, 0–9, '.', '_' or '/' (-158), or a name already in use
	''' (-160). For example "s235/jr" becomes "S235/JR" and passes, "2S" fails on its first letter
	''' and "S-235" fails at '-'.
	''' </summary>
	Private Function Test_MaterialName(ByRef nom As String) As Boolean
		Dim c As String
		Dim i, n As Short
		Dim okOK As Boolean
		
		Test_MaterialName = False
		
		nom = UCase(txtNom.Text)
		If Len(nom) = 0 Then
			affmsg(- 48, "", "", "", "")
			txtNom.Focus()
			Exit Function
		End If
		c = Mid(nom, 1, 1)
		If c < "A" Or "Z" < c Then
			affmsg(- 159, "", "", "", "")
			txtNom.Focus()
			Exit Function
		End If
		okOK = True
		For i = 2 To Len(nom)
			c = Mid(nom, i, 1)
			Select Case c
				Case "A" To "Z"
				Case "0" To "9"
				Case "."
				Case "_"
				Case "/"
				Case Else
					okOK = False
					Exit For
			End Select
		Next 
		If Not okOK Then
			affmsg(- 158, "", "", "", "")
			txtNom.Focus()
			Exit Function
		End If
		' Compares against every material. When editing, the material's own slot numat1 is skipped
		' so keeping the same name passes; a new material is checked against all.
		For n = 1 To NBMATER
			If nom = NomMateriau(n) And (nouveau Or (n <> numat1)) Then
				affmsg(- 160, "", "", "", "")
				txtNom.Focus()
				Exit Function
			End If
			
		Next 
		Test_MaterialName = True
	End Function
	
	''' <summary>
	''' Rewrites the file dprg &amp; Fic_CvMat_Export &amp; ".cv_mat" with one "name,exportname"
	''' line per material whose export name is non-empty. It does nothing when Fic_CvMat_Export is
	''' empty.
	''' </summary>
	Public Sub Save_CvMat_Export()
		Dim fic As String
		Dim fichier As Short
		Dim mat As Short
		If Fic_CvMat_Export = "" Then Exit Sub
		
		fic = dprg & Fic_CvMat_Export & ".cv_mat"
		fichier = FreeFile()
		' Output mode replaces any existing contents, so the file reflects the whole table, not
		' just the edited materials.
		FileOpen(fichier, fic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		For mat = 1 To NBMATER
			If NomMateriauExport(mat) > "" Then
				PrintLine(fichier, NomMateriau(mat) & "," & NomMateriauExport(mat))
			End If
		Next 
		FileClose(fichier)
	End Sub
	
	'UPGRADE_WARNING: L'événement chkCDIL.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkCDIL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCDIL.CheckStateChanged
		' Each CheckStateChanged handler in this form enables the inputs of its property only
		' while its box is checked, and ignores the event while IsInitializing is set.
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkCDIL.CheckState = System.Windows.Forms.CheckState.Checked)
		txtCDIL.Enabled = Cocher
		lblDIL.Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chg_color.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chg_color_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_color.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chg_color.CheckState = System.Windows.Forms.CheckState.Checked)
		lblCOULEUR.Enabled = Cocher
		prop_color.Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkD.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkD.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkD.CheckState = System.Windows.Forms.CheckState.Checked)
		txtD.Enabled = Cocher
		lblD.Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkE.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkE.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkE.CheckState = System.Windows.Forms.CheckState.Checked)
		txtE.Enabled = Cocher
		' In these handlers urtf_prs(0) goes with E, (1) with G, (2) with fy and (3) with fu.
		urtf_prs(0).Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkFU.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkFU_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFU.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkFU.CheckState = System.Windows.Forms.CheckState.Checked)
		TXTFU.Enabled = Cocher
		urtf_prs(3).Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkPrix.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkprix_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPrix.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkPrix.CheckState = System.Windows.Forms.CheckState.Checked)
		txtPrix.Enabled = Cocher
		lblPrix.Enabled = Cocher
		cmbPrix_Mode.Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkNomExport.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chknomexport_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNomExport.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkNomExport.CheckState = System.Windows.Forms.CheckState.Checked)
		txtNomExport.Enabled = Cocher
		lblNomExport.Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkFY.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkFY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFY.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkFY.CheckState = System.Windows.Forms.CheckState.Checked)
		txtFY.Enabled = Cocher
		urtf_prs(2).Enabled = Cocher
	End Sub
	
	'UPGRADE_WARNING: L'événement chkG.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkG.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkG.CheckState = System.Windows.Forms.CheckState.Checked)
		txtG.Enabled = Cocher
		urtf_prs(1).Enabled = Cocher
	End Sub

	Private Sub chkMASK_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMASK.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkMASK.CheckState = System.Windows.Forms.CheckState.Checked)
		' For the mask only the combo is tied to the box.
		cmbMASK.Enabled = Cocher
	End Sub

	'UPGRADE_WARNING: L'événement imgAIDE.Click peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        ' Opens help under the topic "FIC_MAT".
        AppelAide("FIC_MAT", "")
	End Sub
	
	Private Sub prop_color_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles prop_color.Click
		' Routes the swatch click through xcmd so the colour pick is logged like the other
		' commands.
		xcmd("COULEUR")
	End Sub
	
	Private Sub lblCOULEUR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCOULEUR.Click
		' Each label click passes its matching check box to chk_check, so the label acts as a
		' shortcut for the box.
		chk_check(chg_color)
	End Sub
	
	'UPGRADE_WARNING: L'événement LstFY.Click peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub LstFY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstFY.Click
		' Calls EC3_ConsulterFichierEN10025 first, then rebuilds the fy text from AciersEC3 so the
		' display follows the table as it stands after that call.
		EC3_ConsulterFichierEN10025()
		Affiche_fyt()
	End Sub
	
	'UPGRADE_WARNING: L'événement lblPrix.Click peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub lblprix_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPrix.Click
		chk_check(chkPrix)
	End Sub
	
	Private Sub lblD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblD.Click
		chk_check(chkD)
	End Sub
	
	Private Sub lblDIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDIL.Click
		chk_check(chkCDIL)
	End Sub

	Private Sub lblE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblE.Click
		chk_check(chkE)
	End Sub

	Private Sub lblFU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFU.Click
		chk_check(chkFU)
	End Sub

	Private Sub lblFY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFY.Click
		chk_check(chkFY)
	End Sub

	Private Sub lblG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblG.Click
		chk_check(chkG)
	End Sub

	Private Sub lblTYP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTYP.Click
		chk_check(chkTYP)
	End Sub

	'UPGRADE_WARNING: L'événement chkTYP.CheckStateChanged peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub chkTYP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTYP.CheckStateChanged
		If IsInitializing Then Exit Sub
		Dim Cocher As Boolean
		Cocher = (chkTYP.CheckState = System.Windows.Forms.CheckState.Checked)
		cmbTYP.Enabled = Cocher
		lblTYP.Enabled = Cocher
	End Sub
	
	''' <summary>
	''' Sets xaX and calls inisaisie, then loops while NbNivmac &gt; 0, taking each step from
	''' saisieDon. When xi &gt; 0, xac(1) chooses a check-box, text or combo activation helper, or
	''' runs xcmd with xac(2). It returns as soon as a command has closed the form.
	''' </summary>
	Private Sub PROP_MAT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		xaX = 1000
		
		inisaisie()
		While NbNivmac > 0
			saisieDon(False)
			If xi > 0 Then
				Select Case xac(1)
					Case "CHK"
						chk_activate(Me)
					Case "TXT"
						txt_activate(Me)
					Case "CMB"
						cmb_activate(Me)
					Case "CMD"
						xcmd(xac(2)) : If ExitSub Then Exit Sub
						
				End Select
			End If
		End While
	End Sub
	
	Private Sub PROP_MAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Escape quits and Enter validates; other keys pass through unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape 'ESC
				xcmd("QUITTER")
			Case System.Windows.Forms.Keys.Return 'ENTREE
				xcmd("VALIDER")
				
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	''' <summary>
	''' iniLoadForm stays True for the whole routine, so the combo change handlers do not tick their
	''' boxes while the code fills lists and sets SelectedIndex.
	''' </summary>
	Private Sub PROP_MAT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetupFormRead(Me, "")
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
            img_prevCOLOR.Image = .imgPETIT_MOINS.Image
            img_nextCOLOR.Image = .imgPETIT_PLUS.Image
		End With
		
        iniLoadForm = True
        ' The item order is the material type code: LireVal_gosub stores SelectedIndex as typ, and
        ' this routine sets SelectedIndex from typ.
        With cmbTYP.Items
            .Add("Inconnu")
            .Add("Métal")
            .Add("Béton")
            .Add("Bois")
        End With

		
        ' Index 0 (/kg) matches a positive stored price and index 1 (/m3) a negative one.
        With cmbPrix_Mode.Items
            .Add("/kg")
            .Add("/m3")
        End With

        cmb_ini_NONOUI(cmbMASK, -999)
        nbSEL = 0

        Dim chargetxt_from_kd As Boolean = False
        ' ML_val(1) = 999 marks new-material mode. Otherwise ML_val(1..NBMATER) holds a
        ' per-material selection flag.
        nouveau = (ML_val(1) = 999)
		lblLstFy.Visible = False
		LstFY.Visible = False
		
		' The arrays have slots 0..100, filled from index 1. FTengineEC3_Common returns the counts
		' ByRef.
		Dim SteelStandards(100) As FTEngineEC3eclaration.EC3_STEEL_STANDARD
		Dim MaterialCodes(100) As FTEngineEC3eclaration.EC3_MATERIAL_CODE
		Dim Count_SteelStandards As Short = 0
		Dim Count_MaterialCodes As Short = 0
		Dim SteelStandardName, MaterialCodeName As String
		Dim i, im As Short
		
		FTengineEC3_Common.SteelStandard_List(Count_SteelStandards, SteelStandards)
		For i = 1 To Count_SteelStandards
			SteelStandardName = FTengineEC3_Common.SteelStandard_Name(SteelStandards(i))
			CMB_AddItemData(cmbEC3Standard, SteelStandardName, SteelStandards(i))
			
			FTengineEC3_Common.SteelStandard_ListMaterialCode(SteelStandards(i), Count_MaterialCodes, MaterialCodes)
			' Each standard lists its own codes, so a code listed by two standards appears twice.
			' The standard's name is appended to tell them apart, except for USER_CODE, which
			' keeps its bare name.
			For im = 1 To Count_MaterialCodes
				If MaterialCodes(im) = FTEngineEC3eclaration.EC3_MATERIAL_CODE.USER_CODE Then
					MaterialCodeName = FTengineEC3_Common.MaterialCode_Name(MaterialCodes(im))
				Else
					MaterialCodeName = FTengineEC3_Common.MaterialCode_Name(MaterialCodes(im)) & " " & SteelStandardName
				End If
				CMB_AddItemData(cmbEC3Code, MaterialCodeName, MaterialCodes(im))
			Next 
		Next 
		
		
		
		' Holds the selection flags passed to cvLstElt, which builds the number list shown in
		' txtNum.
		Dim tbnummat() As Short
		ReDim tbnummat(100)
		Dim nummat As Short
		' In new mode every check box is hidden because VALIDER applies all fields. ML_val(2) may
		' name a material to prefill from; e.g. 3 copies material 3 when it lies in 1..NBMATER,
		' otherwise the fields keep their defaults. nbSEL is forced to 1 so the name box shows and
		' the name is validated.
		If nouveau Then 
			chkTYP.Visible = False
			chkE.Visible = False
			chkG.Visible = False
			chkD.Visible = False
			chkFY.Visible = False
			chkFU.Visible = False
			chkCDIL.Visible = False
			chg_color.Visible = False
			chkPrix.Visible = False
			chkNomExport.Visible = False
			chkEC3Code.Visible = False
			chkEC3Standard.Visible = False
			chkMASK.Visible = False
			
			nummat = CShort(ML_val(2))
			If (0 < nummat) And (nummat <= NBMATER) Then
				AffMat_gosub(nummat, chargetxt_from_kd)
			End If
			nbSEL = 1
			txtNum.Text = "Nouveau=" & CStr(NBMATER + 1)
		Else
			For nummat = 1 To NBMATER
				tbnummat(nummat) = CShort(ML_val(nummat))
				If tbnummat(nummat) Then
					AffMat_gosub(nummat, chargetxt_from_kd)
				End If
			Next 
			txtNum.Text = cvLstElt(NBMATER, tbnummat, " ", "A", "")
            ' The fy-by-thickness list is shown only when exactly one steel material is selected.
            If nbSEL = 1 Then
                If Materiau(numat1).typ = e_MaterialType.steel Then
                    lblLstFy.Visible = True
                    LstFY.Visible = True
                    Affiche_fyt()
                End If
            End If
		End If
		
		' CheckState takes the Short flag directly: 0 unchecked, 1 checked, 2 indeterminate for
		' values that differ. The values shown are those of the last material AffMat_gosub loaded.
		chkTYP.CheckState = chgtyp
		cmbTYP.SelectedIndex = typ
		chkD.CheckState = chgden
		txtD.Text = RTF_module.valDEN(den)
		lblU_D.Text = RTF_module.Unit_DEN()
		chkG.CheckState = chgG
		txtG.Text = RTF_module.valPRS(g)
		chkE.CheckState = chge
		txtE.Text = RTF_module.valPRS(e)
		chkFY.CheckState = chgfy
		txtFY.Text = RTF_module.valPRS(fy)
		chkFU.CheckState = chgfu
		TXTFU.Text = RTF_module.valPRS(fu)
		chkCDIL.CheckState = chgdil
		' The expansion coefficient is shown ×1e6 with up to three decimals, e.g. 1.2E-5 shows as
		' "12".
		txtCDIL.Text = VB6.Format(dil * 1000000.0#, "0.###")
		lblU_CDIL.Text = "*10e-6 m/°C/m"
		chg_color.CheckState = chgcol
		prop_color.BackColor = ColorTranslator.FromOle(col)
		chkPrix.CheckState = chgpriX
		' The price is shown as its absolute value and its sign picks the unit, e.g. -50 shows
		' "50" with /m3.
		txtPrix.Text = CStr(System.Math.Abs(prix))
		cmbPrix_Mode.SelectedIndex = IIf(prix >= 0, 0, 1)
		chkNomExport.CheckState = chgNomX
		txtNomExport.Text = CStr(nomx)
		chkEC3Standard.CheckState = chgEC3Standard
        Cmb_ListIndex_ItemData(cmbEC3Standard, EC3Standard, -2)
        chkEC3Code.CheckState = chgEC3code
        Cmb_ListIndex_ItemData(cmbEC3Code, EC3code, -2)
        chkMASK.CheckState = chgMASK


		' The name is editable only for a single material, matching the rename rule in
		' ModifMat_gosub.
		lblNom.Visible = (nbSEL = 1)
		txtNom.Visible = (nbSEL = 1)

		
		' The tooltip shows the full path of the export-name file written by Save_CvMat_Export.
		ToolTip1.SetToolTip(txtNomExport, dprg & Fic_CvMat_Export & ".cv_mat")
		
		iniLoadForm = False
	End Sub
	
	''' <summary>
	''' Copies material numat into the working fields, records it as numat1 and counts it in nbSEL.
	''' On the first call (ini False) it stores the baselines and sets most flags to 1. EC3 code,
	''' EC3 standard and mask start at 0, so they are written only if the user ticks them or changes
	''' their combo. On later calls a flag becomes 2 where the value differs from the first
	''' material. For example, E of 210000 and 200000 gives chge = 2, an indeterminate box that is
	''' left alone on validation unless ticked.
	''' </summary>
	Private Sub AffMat_gosub(ByVal numat As Short, ByRef ini As Boolean)
		txtNom.Text = NomMateriau(numat)
		numat1 = numat
		nbSEL = nbSEL + 1
with Materiau(numat)
		typ = .typ
		den = .d
		g = .g
		e = .e
		fy = .fy
		fu = .fu
		dil = .dil
		col = .col
		prix = .prix
        EC3code = CType(.EC3code, FTEngineEC3eclaration.EC3_MATERIAL_CODE)
        EC3Standard = CType(.EC3standard, FTEngineEC3eclaration.EC3_STEEL_STANDARD)
        mask = .Mask
end with
		
		
		If Not ini Then
			ini = True
			typ1 = typ
			chgtyp = 1
			d1 = den
			chgden = 1
			g1 = g
			chgG = 1
			e1 = e
			chge = 1
			fy1 = fy
			chgfy = 1
			fu1 = fu
			chgfu = 1
			dil1 = dil
			chgdil = 1
			col1 = col
			chgcol = 1
			prix1 = prix
			chgpriX = 1
			nomx = NomMateriauExport(numat)
			chgNomX = 1
			EC3code1 = EC3code
			chgEC3code = 0
			EC3Standard1 = EC3Standard
			chgEC3Standard = 0
			mask1 = mask
			' The mask combo is set from the first material only: True gives index 1 and False
			' gives index 0.
			cmbMASK.SelectedIndex = System.Math.Abs(CShort(mask))
			chgMASK = 0
		Else
			If typ1 <> typ Then chgtyp = 2
			If d1 <> den Then chgden = 2
			If g1 <> g Then chgG = 2
			If e1 <> e Then chge = 2
			If fy1 <> fy Then chgfy = 2
			If fu1 <> fu Then chgfu = 2
			If dil1 <> dil Then chgdil = 2
			If col1 <> col Then chgcol = 2
			If prix1 <> prix Then chgpriX = 2
			' nomx still holds the first material's export name, because only the first call
			' assigns it.
			If nomx <> NomMateriauExport(numat) Then chgNomX = 2
			If EC3code1 <> EC3code Then chgEC3code = 2
			If EC3Standard1 <> EC3Standard Then chgEC3Standard = 2
			If mask1 <> mask Then chgMASK = 2
		End If
	End Sub
	
	''' <summary>
	''' Joins " tmin&gt;fy" for each of the NbAcierEC3(numat1) rows, formatted through valDIM and
	''' valPRS. For example, two rows give " t1&gt;fy1 t2&gt;fy2", and zero rows give an empty text.
	''' </summary>
	Public Sub Affiche_fyt()
		Dim ch As String
		Dim j As Short
		
		ch = ""
		For j = 1 To NbAcierEC3(numat1)
			ch = ch & " " & RTF_module.valDIM(AciersEC3(numat1, j).tmin, False, False) & ">" & RTF_module.valPRS(AciersEC3(numat1, j).fy)
		Next 
		LstFY.Text = ch
	End Sub
	
	Private Sub PROP_MAT_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
		MainMESSAGE("", False)
	End Sub
	
	''' <summary>
	''' Saves the form layout with SetupFormSave before disposing.
	''' </summary>
	Private Sub PROP_MAT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SetupFormSave(Me, "")
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Toolbar buttons go through xcmd so they behave and log like the keyboard and the Activated
	''' loop.
	''' </summary>
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	'UPGRADE_WARNING: L'événement imgVALIDER.Click peut se déclencher lors de l'initialisation du formulaire. Cliquez pour plus d'informations.
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub lblEC3Standard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEC3Standard.Click
		chk_check(chkEC3Standard)
	End Sub
	
	Private Sub lblEC3code_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEC3Code.Click
		chk_check(chkEC3Code)
	End Sub

	Private Sub lblmask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMASK.Click
		chk_check(chkMASK)
	End Sub

	Private Sub cmbMASK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMASK.Click
		' Ignored during Load. A user choice ticks chkMASK so the mask is applied on validation,
		' and the click is also logged through hisCMB.
		If iniLoadForm Then Exit Sub
		chkMASK.CheckState = System.Windows.Forms.CheckState.Checked
		hisCMB(cmbMASK)
	End Sub

	Private Sub cmbmask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMASK.SelectedIndexChanged
		If iniLoadForm Then Exit Sub
		chkMASK.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	''' <summary>
	''' Choosing a standard or code ticks its box, because Load leaves these flags at 0.
	''' </summary>
	Private Sub cmbEC3Standard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEC3Standard.SelectedIndexChanged
		If iniLoadForm Then Exit Sub
		chkEC3Standard.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub cmbEC3Code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEC3Code.SelectedIndexChanged
		If iniLoadForm Then Exit Sub
		chkEC3Code.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub

	''' <summary>
	''' The arrows step through the basic colours via BasicColors_PrevColor and
	''' BasicColors_NextColor and tick the colour box so the new colour is applied.
	''' </summary>
	Private Sub img_prevCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
		With prop_color
			.BackColor = BasicColors_PrevColor(.BackColor)
		End With
		chg_color.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub

	Private Sub img_nextCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
		With prop_color
			.BackColor = BasicColors_NextColor(.BackColor)
		End With
		chg_color.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub

End Class
