' Copies the values entered on this form into the shared calculation records a07_VAL and a07_BAR,
' and saves some options through WCfgStr and WCfgLstBln under keys such as "OPT.CAL", "BOU" and
' "OPT.GENBOU". Get_Val drives the flow. It reads the general flags, calls Get_Val_POU for the
' right beam (index 0) and the left beam (index 1), and applies the symmetry copies. It then
' commits the bolt group being edited through BOU_Valider, reads the plates with Get_Val_PLA and
' copies the bolt groups. The image handlers forward named commands to xcmd, and each MouseDown
' handler stores the pressed button so the Click that follows can pick between two commands.
Option Strict Off
Option Explicit On

Imports System.Math

Imports VB = Microsoft.VisualBasic
Imports ML_CMD
Imports CONSTANT
Imports METAL
Imports IxveLin.COMMUN
Partial Friend Class BL07
	Inherits System.Windows.Forms.Form
	
	
	
	
	''' <summary>
	''' Returns True on every path shown, so callers cannot use the result to detect bad input. Each
	''' call also rewrites several configuration entries.
	''' </summary>
	Private Function Get_Val() As Boolean
		Etude = txtTitre_Etude.Text
		TitreStructure = txtTitre_Structure.Text
		TitreAttache = txtTitre_Attache.Text
		
		a07_VAL.art91 = cmbART91.SelectedIndex
		a07_VAL.Calcul_Wld = (chk_Calcul_Wld.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.VerifSecRDM = (chk_VerifSecRDM.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.VerifSecRDM_WithExtStiffeners = (chk_VerifSecRDM_WithExtStiffeners.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.Verif_PLA_soudable = (chk_Verif_PLA_soudable.CheckState = System.Windows.Forms.CheckState.Checked)
		
		a07_VAL.Sym_RenBouExt = (chk_Sym_RBE.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.Sym_RenAile = (chk_Sym_RenAile.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.Sym_Pla = (chk_Sym_Pla.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.Sym_Jar = (chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked)
		
		' Both beams are read before the symmetry checks. When a symmetry box is ticked, the
		' left-beam values just read from the left controls are then overwritten by the right-beam
		' ones.
		Get_Val_POU(a07_BAR.PouD, 0)
		Get_Val_POU(a07_BAR.PouG, 1)
		
		If a07_VAL.Sym_RenBouExt Then
			a07_BAR.PouG.RenBouExtSup.setFrom(a07_BAR.PouD.RenBouExtSup)
			a07_BAR.PouG.RenBouExtInf.setFrom(a07_BAR.PouD.RenBouExtInf)
		End If
		
		If a07_VAL.Sym_RenAile Then
			a07_BAR.PouG.RenAileSup = a07_BAR.PouD.RenAileSup
			a07_BAR.PouG.RenAileInf = a07_BAR.PouD.RenAileInf
		End If
		
		a07_BAR.ModePouG = cmbPouG.SelectedIndex
		a07_BAR.FinMode = cmbFinMode.SelectedIndex
		a07_BAR.dirPLA = cmbDirPla.SelectedIndex
		
		
		' Commits any pending edit of the selected bolt group into GrpBou before GrpBou is copied
		' into a07_VAL further down. Without this, unsaved changes in the bolt panel would not
		' reach the calculation. A selection index of 0 means no group is selected.
		If ModifBOU And (0 < nuGRPBOUselec) Then
			BOU_Valider()
		End If
		
		a07_VAL.BouSym = (chk_BouSym.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.RenBouExt_chanfrein = Get_DIM(txtRBE_chan.Text, True, True)
		a07_VAL.AtmosProtégée = (chk_AtmosAgressiv.CheckState = System.Windows.Forms.CheckState.Checked)
		a07_VAL.Filetage_NoCis = (chk_Filetage_NoCis.CheckState = System.Windows.Forms.CheckState.Checked)
		
		a07_VAL.coef_frot = caltxt(txtFROT.Text, True, False)
		' A zero or negative result from caltxt falls back to a friction coefficient of 0.3.
		If a07_VAL.coef_frot <= 0 Then a07_VAL.coef_frot = 0.3
		
		' SelectedIndex is zero-based, so 1 is added to line it up with e_ClasseAtt. Any result
		' other than Courante or Soignée is forced back to Courante.
		a07_VAL.ClasseAttHR = cmbClasseAttHR.SelectedIndex + 1
		If (a07_VAL.ClasseAttHR <> e_ClasseAtt.Courante) And (a07_VAL.ClasseAttHR <> e_ClasseAtt.Soignée) Then
			a07_VAL.ClasseAttHR = e_ClasseAtt.Courante
		End If
		
		a07_VAL.LimGdHaut = cmbLIM_GdHaut.SelectedIndex
		' Saved as a space-separated string: a literal 0, then the friction coefficient, then the
		' LimGdHaut index.
		WCfgStr(nprg, "OPT.CAL", "0 " & CStr(a07_VAL.coef_frot) & " " & CStr(a07_VAL.LimGdHaut))
		
		Get_Val_PLA(a07_VAL.PLaD, 0)
		' With symmetric plates the left plate takes the right plate's values, and the left-plate
		' controls are not read at all.
		If a07_VAL.Sym_Pla Then
			a07_VAL.PLaG = a07_VAL.PLaD
		Else
			Get_Val_PLA(a07_VAL.PLaG, 1)
		End If
		
		
		a07_VAL.BouFic = cmbBouFic.Text
		a07_VAL.BouClasse.ClasBou = cmb_val(cmbBouCls)
		WCfgStr(nprg, "BOU", a07_VAL.BouFic & " " & CStr(a07_VAL.BouClasse.ClasBou))
		
		a07_VAL.BouDia.diabou = cmb_val(cmbBouDia)
		
		Recu_DIMdef(txtBouJeu, a07_VAL.BouJeu, False, False)
		
		a07_VAL.NbFileV = CMB_ItemData(cmbNbFilesV)
		a07_VAL.FileV_DistInt_ini = Get_DIM((txtFileV_DistInt).Text, False, False)
		a07_VAL.FileV_dIntExt = Get_DIM(txtFileV_dIntExt.Text, True, True)
		
		a07_VAL.NbGrpBou = NbGrpBou
		Dim i As Short
		' Bolt groups are numbered from 1. When NbGrpBou is 0 the loop copies nothing.
		For i = 1 To a07_VAL.NbGrpBou
			a07_VAL.GrpBou(i).setFrom(GrpBou(i))
		Next 
		
		WCfgStr(nprg, "CAL.WLD", CStr(a07_VAL.Calcul_Wld))
		WCfgLstBln(nprg, "CAL.SEC_RDM", a07_VAL.VerifSecRDM, a07_VAL.VerifSecRDM_WithExtStiffeners)
		WCfgStr(nprg, "VERIF.PLA_SOUDABLE", CStr(a07_VAL.Verif_PLA_soudable))
		
		' Shifting by -1 makes the first list entry give -1 and the second give 0.
		A07_OptGenBou_tri = cmbOptGenBou_tri.SelectedIndex - 1
		A07_SupprBouCollision = (chk_SupprBouCollision.CheckState = System.Windows.Forms.CheckState.Checked)
		
		A07_EpsBouCollision = Get_DIM(txt_EpsBouCollision.Text, True, False)
		WCfgStr(nprg, "OPT.GENBOU", CStr(A07_OptGenBou_tri) & " " & CStr(A07_SupprBouCollision) & " " & CStr(A07_EpsBouCollision))
		
		A07_MsgDétailCollision = (chk_MsgDétailCollision.CheckState = System.Windows.Forms.CheckState.Checked)
		A07_MsgRappelsConstructifs = (chk_MsgRappelDispoConstr.CheckState = System.Windows.Forms.CheckState.Checked)
		WCfgStr(nprg, "OPT.MSG", CStr(A07_MsgDétailCollision) & " " & CStr(A07_MsgRappelsConstructifs))
		
		A07_Haunch_in_StandardFiles = (chk_Haunch_in_StandardFiles.CheckState = System.Windows.Forms.CheckState.Checked)
		WCfgLstBln(nprg, "OPT.STD", A07_Haunch_in_StandardFiles)
		
		Get_Val = True
		
	End Function
	
	''' <summary>
	''' Reads one beam's controls, picked by index nupou in each control array (0 right, 1 left),
	''' into pou. Get_Val later applies symmetry on the result.
	''' </summary>
	Private Sub Get_Val_POU(ByRef pou As t07_Poutre, ByRef nupou As Short)
		pou.Ha_fin = Get_DIM(txtPOUVAR_HA(nupou).Text)
		pou.TypPou = cmbPouTyp(nupou).SelectedIndex
		pou.sec = POU_sec(nupou)
		pou.numat = CmbMat_numat(cmbPOUmat(nupou))
		
		pou.RenAileInf.numat_ini = CmbMat_numat(cmb_RenAileInf_mat(nupou))
		pou.RenAileSup.numat_ini = CmbMat_numat(cmb_RenAileSup_mat(nupou))
		
		pou.nurev = CMB_ItemData((cmbPOUrev(nupou)))
		
		' Only the end-geometry fields for the mode currently stored in a07_BAR.FinMode are read.
		' The fields of the other modes keep whatever values pou already held.
		Select Case a07_BAR.FinMode
			Case e07_FinPouMode.FinPouMode_PenteLng
				' The slope is typed as a percentage, so 5 is stored as 0.05.
				pou.PENTE = caltxt(txtPouPente(nupou).Text, True, False) / 100
				pou.lng_Ini = Get_DIM(txtPouLng(nupou).Text)
			Case e07_FinPouMode.FinPouMode_AngLng
				pou.ang = caltxt(txtPouAng(nupou).Text, True, False)
				pou.lng_Ini = Get_DIM(txtPouLng(nupou).Text)
			Case e07_FinPouMode.FinPouMode_DxDy
				pou.FinDx = Get_DIM(txtFinDx(nupou).Text)
				pou.FinDy = Get_DIM(txtFinDy(nupou).Text)
			Case e07_FinPouMode.FinPouMode_XY
				pou.FinX = Get_DIS(txtFinX(nupou).Text)
				pou.FinY = Get_DIS(txtFinY(nupou).Text)
		End Select
		pou.SecDy = Get_DIM(txtSecDy(nupou).Text)
		' As with the sort option, list position 0 gives -1, 1 gives 0 and 2 gives 1.
		pou.SecPosY = cmbSecPos(nupou).SelectedIndex - 1
		
		pou.RenAileSup.typ = cmbRenAileSup(nupou).SelectedIndex
		pou.RenAileSup.e_ini = Get_DIM(txtRenAileSup_E(nupou).Text)
		pou.RenAileSup.b_ini = Get_DIM(txtRenAileSup_B(nupou).Text)
		pou.RenAileSup.L_ini = Get_DIM(txtRenAileSup_L(nupou).Text, True, False)
		
		pou.RenAileInf.typ = cmbRenAileInf(nupou).SelectedIndex
		pou.RenAileInf.e_ini = Get_DIM(txtRenAileInf_E(nupou).Text)
		pou.RenAileInf.b_ini = Get_DIM(txtRenAileInf_B(nupou).Text)
		pou.RenAileInf.L_ini = Get_DIM(txtRenAileInf_L(nupou).Text)
		
		pou.JarretSup.typ = cmbJarretSup_TYP(nupou).SelectedIndex
		pou.JarretSup.lng = Get_DIM(txtJarretSup_Lng(nupou).Text)
		pou.JarretSup.sec = JarSup_Sec(nupou)
		pou.JarretSup.hdeb_ini = Get_DIM(txtJARSUP_hDEB(nupou).Text, True, False)
		pou.JarretSup.hfin_ini = Get_DIM(txtJARSUP_hFIN(nupou).Text, True, False)
		
		pou.JarretInf.typ = cmbJarretInf_TYP(nupou).SelectedIndex
		pou.JarretInf.lng = Get_DIM(txtJarretInf_Lng(nupou).Text)
		pou.JarretInf.sec = JarInf_Sec(nupou)
		pou.JarretInf.hdeb_ini = Get_DIM(txtJARINF_hDEB(nupou).Text, True, False)
		pou.JarretInf.hfin_ini = Get_DIM(txtJARINF_hFIN(nupou).Text, True, False)
		
		' RenBouExt_recu fills the shared RenBouExt record, so it must be copied before the next
		' call overwrites it. Index nupou selects the upper stiffener (0 or 1) and nupou + 2 the
		' lower one (2 or 3).
		RenBouExt_recu(nupou + 0)
		pou.RenBouExtSup.setFrom(RenBouExt)
		RenBouExt_recu(nupou + 2)
		pou.RenBouExtInf.setFrom(RenBouExt)
	End Sub
	
	''' <summary>
	''' Reads one end plate, picked by nupla (0 right, 1 left), including its two anchor points and
	''' its weld data.
	''' </summary>
	Private Sub Get_Val_PLA(ByRef pla As t07_Platine, ByRef nupla As Short)
		
		pla.numat_ini = CmbMat_numat(cmbPlaMat(nupla))
		
		pla.P0_dx = Get_DIM(txtPla_P0dx(nupla).Text)
		pla.P1_dx = Get_DIM(txtPla_P1dx(nupla).Text)
		pla.b_ini = Get_DIM(txtPLA_B(nupla).Text)
		pla.e_ini = Get_DIM(cmbPLA_E(nupla).Text)
		
		' Anchor-point slots are laid out as 0 and 2 for the right plate and 1 and 3 for the left
		' plate. BOU_Valider uses slots 4 and 5.
		If nupla = 0 Then
			BL07_PA_Get(Me, pla.p0, 0)
			BL07_PA_Get(Me, pla.p1, 2)
		Else
			BL07_PA_Get(Me, pla.p0, 1)
			BL07_PA_Get(Me, pla.p1, 3)
		End If
		
		pla.WLDf_a = Get_DIM(txtWLDf_a(nupla).Text, True)
		pla.WLD_numat = CmbMat_numat(cmbWLDmat(nupla))
		pla.WLDw_a = Get_DIM(txtWLDw_a(nupla).Text, True)
		
	End Sub
	
	''' <summary>
	''' Writes the bolt-group edit panel back into GrpBou(nuGRPBOUselec), so a group must be
	''' selected first. The spacing text is rebuilt into the parallel arrays LstE_N (counts) and
	''' LstE_D (distances).
	''' </summary>
	Public Sub BOU_Valider()
		Dim Lst As String
		Dim i As Short
		Dim np, xNP As Short
		Dim xVAL As Single
		Dim grp As Short
		
		grp = nuGRPBOUselec
		GrpBou(grp).RepartMode = cmbBOU_RepartMode.SelectedIndex
		GrpBou(grp).Origine = cmbBOU_Origine.SelectedIndex
		GrpBou(grp).DistMax = Get_DIM(txtBOU_DistMax.Text, True, False)
		GrpBou(grp).dist = Get_DIM((txtBOU_Dist).Text, False, False)
		GrpBou(grp).NbBou = txtBOU_nbBOU.Value
		
		BL07_PA_Get(Me, GrpBou(grp).p0, 4)
		GrpBou(grp).P0_dx = Get_DIM(txtBOU_P0dx.Text, False, False)
		BL07_PA_Get(Me, GrpBou(grp).p1, 5)
		GrpBou(grp).P1_dx = Get_DIM(txtBOU_P1dx.Text, False, False)
		
		' Remarks are stripped and the text is upper-cased, so a lower-case "x" separator becomes
		' "X" and is handled below.
		Lst = Trim(UCase(EnlevRem(txtBOU_LST.Text)))
		
		xaX = UBound(GrpBou(grp).LstE_N)
		
		' DecompLineInput splits on spaces, leaving the tokens in xac(1) to xac(xi).
		DecompLineInput(Lst, " ")
		CalculExpression()
		' Resetting the count makes the parsed list replace the old one rather than add to it.
		GrpBou(grp).nLstE = 0
		For i = 1 To xi
			' Each token is either "N*D" (or "NXD") for N spacings of distance D, or a plain D
			' meaning a single spacing. For example "3X50" gives count 3 and distance 50.
			xac(i) = Replace(xac(i), "X", "*")
			np = InStr(xac(i), "*")
			If np > 0 Then
				xNP = Val(VB.Left(xac(i), np - 1))
				xVAL = Get_DIM(Mid(xac(i), np + 1), False, False)
			Else
				xNP = 1
				xVAL = Get_DIM(xac(i), False, False)
			End If
			' A count of 0 becomes 1. A negative count moves its sign onto the distance, so
			' "-2*40" gives count 2 and distance -40.
			If xNP = 0 Then xNP = 1
			If xNP < 0 Then xNP = -xNP : xVAL = -xVAL
			GrpBou(grp).nLstE = GrpBou(grp).nLstE + 1
			GrpBou(grp).LstE_N(GrpBou(grp).nLstE) = xNP
			GrpBou(grp).LstE_D(GrpBou(grp).nLstE) = xVAL
		Next 
		
	End Sub
	
	Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
		' WinForms MouseButtons.Left is &H100000 and Right is &H200000, so integer division yields
		' 1 or 2. These are the values compared against e_MouseButton in the Click handlers.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		' Clears the auto-check flag in OptAffAtt(7), then runs chkAutoVerif_Click so the form
		' reflects the new state.
		OptAffAtt(7).AutoVerif = False
		chkAutoVerif_Click()
	End Sub
	
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		' Sets the same flag, followed by the same refresh.
		OptAffAtt(7).AutoVerif = True
		chkAutoVerif_Click()
	End Sub
	
	Private Sub imgBOU_Ajouter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_Ajouter.Click
		' Each bolt-panel image only forwards a command name to xcmd, which does the actual work.
		xcmd("BOU_AJOUTER")
	End Sub
	
	Private Sub imgBOU_Modifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_Modifier.Click
		xcmd("BOU_MODIFIER")
	End Sub
	
	Private Sub imgBOU_PREC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_PREC.Click
		xcmd("BOU_PREC")
	End Sub
	
	Private Sub imgBOU_Quitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_Quitter.Click
		xcmd("BOU_QUITTER")
	End Sub
	
	Private Sub imgBOU_SUIV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_SUIV.Click
		xcmd("BOU_SUIV")
	End Sub
	
	Private Sub imgBOU_Supprimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_Supprimer.Click
		xcmd("BOU_SUPPRIMER")
	End Sub
	
	Private Sub imgBOU_Valider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBOU_Valider.Click
		xcmd("BOU_VALIDER")
	End Sub
	
	Private Sub imgJARINF_SEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgJARINF_SEC_Moins.Click
		Dim pos As String
		Dim BT As String
		Dim nupou As Short
		
		' The control-array index tells which beam was clicked: 0 maps to "D" and 1 to "G".
		nupou = imgJARINF_SEC_Moins.GetIndex(eventSender)
		BT = ""
		pos = IIf(nupou = 0, "D", "G")
		' Relies on the button saved by the MouseDown handler. A right click jumps to the first
		' section and a left click steps to the previous one. Any other button leaves BT empty, so
		' the command ends in "SEC_". Example: a left click on beam 0 sends "JARINFDSEC_PREC".
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				BT = "PREM"
			Case e_MouseButton.LEFT
				BT = "PREC"
		End Select
		xcmd("JARINF" & pos & "SEC_" & BT)
	End Sub
	
	Private Sub imgJARINF_SEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgJARINF_SEC_Moins.MouseDown
		' Saves the button because the Click event arguments do not say which button was used.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgJARINF_SEC_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgJARINF_SEC_Plus.Click
		Dim pos As String
		Dim BT As String
		Dim nupou As Short
		
		nupou = imgJARINF_SEC_Plus.GetIndex(eventSender)
		BT = ""
		pos = IIf(nupou = 0, "D", "G")
		' A right click jumps to the last section (DERN) and a left click steps to the next one
		' (SUIV).
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				BT = "DERN"
			Case e_MouseButton.LEFT
				BT = "SUIV"
		End Select
		xcmd("JARINF" & pos & "SEC_" & BT)
	End Sub
	
	Private Sub imgJARINF_SEC_Plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgJARINF_SEC_Plus.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	
End Class
