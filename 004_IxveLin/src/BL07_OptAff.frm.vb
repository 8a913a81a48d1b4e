' Form that shows and collects settings for the COMMUN.e_JType.Enc_PouPou joint type. BL07_Affi
' copies stored values from BL07_Module_EncPouPou and from slot 7 of CMN_PTQ_ATT.OptAffAtt into
' the check boxes and combo boxes, and valide copies them back, writing some to configuration
' through COMMUN.WCfgStr. Clicking certain labels toggles a group of related check boxes at once
' or empties a combo box; each such change runs with COMMUN.iniLoadForm raised and then calls
' ValideAuto once. Booleans come in as VB True (-1) and go through Abs to become check state 1,
' and Option Strict Off lets these numeric results be assigned to CheckState directly.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Friend Class BL07_OptAff
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Toolbar images forward their action to xcmd as a command keyword ("MINI", "QUITTER",
	''' "VALIDER").
	''' </summary>
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("MINI")
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
		' OuvreOnglet is set before ShowDialog so the value is already in place when RTF_Options
		' opens; ShowDialog blocks until that form closes.
		COMMUN.OuvreOnglet = 2
		My.Forms.RTF_Options.ShowDialog()
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	''' <summary>
	''' Toggles the three _d masking boxes as a group. The product of their states is 1 only when
	''' all three are Checked (1), so i becomes 0 and all are cleared; if any is Unchecked the
	''' product is 0 and i becomes 1, checking all three. Example: states 1, 0, 1 give 1 - 0 = 1, so
	''' all three end Checked.
	''' </summary>
	Private Sub lbl_Elev_Msk_D_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Msk_D.Click
		Dim i As Short
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		' The flag is raised while the boxes change, then restored to its saved value rather than
		' False, so a caller that had already raised it keeps it; ValideAuto then runs once for
		' the whole group instead of once per box.
		COMMUN.iniLoadForm = True
		i = 1 - chkElev_mskPOUd.CheckState * chkElev_mskPLAd.CheckState * chkElev_mskWLDd.CheckState
		chkElev_mskPOUd.CheckState = i
		chkElev_mskPLAd.CheckState = i
		chkElev_mskWLDd.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Same group toggle as lbl_Elev_Msk_D_Click, applied to the three _g masking boxes.
	''' </summary>
	Private Sub lbl_Elev_Msk_G_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Msk_G.Click
		Dim i As Short
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chkElev_mskPOUg.CheckState * chkElev_mskPLAg.CheckState * chkElev_mskWLDg.CheckState
		chkElev_mskPOUg.CheckState = i
		chkElev_mskPLAg.CheckState = i
		chkElev_mskWLDg.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Empties a combo box's text under the raised flag, then calls ValideAuto once. Each clearing
	''' label below passes its own combo box here.
	''' </summary>
	Public Sub ClearCMB(ByRef cmb As System.Windows.Forms.ComboBox)
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		cmb.Text = ""
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	
	Private Sub lbl_Elev_Bou1TXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Bou1TXT.Click
		ClearCMB(Me.cmb_Elev_Bou1TXT)
	End Sub
	
	Private Sub lbl_Elev_Bou2TXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Bou2TXT.Click
		ClearCMB(Me.cmb_Elev_Bou2TXT)
	End Sub
	
	''' <summary>
	''' Toggles the PLA pair across both sides: if both are Checked they are cleared, otherwise both
	''' become Checked.
	''' </summary>
	Private Sub lbl_Elev_Msk_PLA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Msk_PLA.Click
		Dim i As Short
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chkElev_mskPLAg.CheckState * chkElev_mskPLAd.CheckState
		chkElev_mskPLAg.CheckState = i
		chkElev_mskPLAd.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Same two-box toggle for the POU pair.
	''' </summary>
	Private Sub lbl_Elev_Msk_POU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Msk_POU.Click
		Dim i As Short
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chkElev_mskPOUg.CheckState * chkElev_mskPOUd.CheckState
		chkElev_mskPOUg.CheckState = i
		chkElev_mskPOUd.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	
	''' <summary>
	''' Same two-box toggle for the WLD pair.
	''' </summary>
	Private Sub lbl_Elev_Msk_WLD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Elev_Msk_WLD.Click
		Dim i As Short
		Dim iniLoad As Boolean
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chkElev_mskWLDg.CheckState * chkElev_mskWLDd.CheckState
		chkElev_mskWLDg.CheckState = i
		chkElev_mskWLDd.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Six-box toggle across both _G and _D groups: all six must be Checked for a click to clear
	''' them. A single unchecked box on either side makes the click check all six.
	''' </summary>
	Private Sub lbl_NotasBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_NotasBOU.Click
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chk_NotasBOU_G_MzSup.CheckState * chk_NotasBOU_G_MzInf.CheckState * chk_NotasBOU_G_Nx.CheckState * chk_NotasBOU_D_MzSup.CheckState * chk_NotasBOU_D_MzInf.CheckState * chk_NotasBOU_D_Nx.CheckState
		chk_NotasBOU_G_MzSup.CheckState = i
		chk_NotasBOU_G_MzInf.CheckState = i
		chk_NotasBOU_G_Nx.CheckState = i
		chk_NotasBOU_D_MzSup.CheckState = i
		chk_NotasBOU_D_MzInf.CheckState = i
		chk_NotasBOU_D_Nx.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	
	''' <summary>
	''' Three-box toggle limited to the _D group.
	''' </summary>
	Private Sub lbl_NotasBOU_D_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_NotasBOU_D.Click
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chk_NotasBOU_D_MzSup.CheckState * chk_NotasBOU_D_MzInf.CheckState * chk_NotasBOU_D_Nx.CheckState
		chk_NotasBOU_D_MzSup.CheckState = i
		chk_NotasBOU_D_MzInf.CheckState = i
		chk_NotasBOU_D_Nx.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	
	''' <summary>
	''' Three-box toggle limited to the _G group.
	''' </summary>
	Private Sub lbl_NotasBOU_G_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_NotasBOU_G.Click
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chk_NotasBOU_G_MzSup.CheckState * chk_NotasBOU_G_MzInf.CheckState * chk_NotasBOU_G_Nx.CheckState
		chk_NotasBOU_G_MzSup.CheckState = i
		chk_NotasBOU_G_MzInf.CheckState = i
		chk_NotasBOU_G_Nx.CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	

	Private Sub lbl_Plat_Bou1TXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Plat_Bou1TXT.Click
		ClearCMB(Me.cmb_Plat_Bou1TXT)
	End Sub
	
	
	Private Sub lbl_Plat_Bou2TXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_Plat_Bou2TXT.Click
		ClearCMB(Me.cmb_Plat_Bou2TXT)
	End Sub
	
	
	Private Sub lblPA_Lignes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Lignes.Click
		' GetIndex gives the position of the clicked label within its control array. That index
		' picks the same row in every parallel chk_PA_ array, so those arrays must share their
		' indices with lblPA_Lignes.
		Dim Index As Short = lblPA_Lignes.GetIndex(eventSender)
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		' The product rule over seven boxes: only when all seven are Checked does i become 0.
		i = 1 - chk_PA_Aile(Index).CheckState * chk_PA_AxeAile(Index).CheckState * chk_PA_AxePou(Index).CheckState * chk_PA_Pla(Index).CheckState * chk_PA_Bou(Index).CheckState * chk_PA_Epure(Index).CheckState * chk_PA_Pou(Index).CheckState
		chk_PA_Epure(Index).CheckState = i
		chk_PA_Bou(Index).CheckState = i
		chk_PA_Pla(Index).CheckState = i
		chk_PA_Aile(Index).CheckState = i
		chk_PA_AxeAile(Index).CheckState = i
		chk_PA_AxePou(Index).CheckState = i
		chk_PA_Pou(Index).CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	
	Private Sub lblPA_Plans_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Plans.Click
		' Same indexed toggle for the three plan boxes of the clicked row.
		Dim Index As Short = lblPA_Plans.GetIndex(eventSender)
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chk_PA_PlanJ(Index).CheckState * chk_PA_PlanD(Index).CheckState * chk_PA_PlanG(Index).CheckState
		chk_PA_PlanJ(Index).CheckState = i
		chk_PA_PlanD(Index).CheckState = i
		chk_PA_PlanG(Index).CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub

	
	Private Sub lblPA_Textes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPA_Textes.Click
		' Same indexed toggle for the six text boxes of the clicked row.
		Dim Index As Short = lblPA_Textes.GetIndex(eventSender)
		Dim iniLoad As Boolean
		Dim i As Short
		iniLoad = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		i = 1 - chk_PA_nu(Index).CheckState * chk_PA_xg(Index).CheckState * chk_PA_yg(Index).CheckState * chk_PA_xl(Index).CheckState * chk_PA_nuAILE(Index).CheckState * chk_PA_dimAILE(Index).CheckState
		chk_PA_nu(Index).CheckState = i
		chk_PA_xg(Index).CheckState = i
		chk_PA_yg(Index).CheckState = i
		chk_PA_xl(Index).CheckState = i
		chk_PA_nuAILE(Index).CheckState = i
		chk_PA_dimAILE(Index).CheckState = i
		COMMUN.iniLoadForm = iniLoad
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Fills the Plat controls from stored values. BL07_Affi calls it with COMMUN.iniLoadForm
	''' raised.
	''' </summary>
	Public Sub BL07_Affi_Plat()
		Dim i As Integer
		' These module values are stored as 1 or 0 by BL07_Recup_Plat; Abs would also turn a -1
		' into 1, so either form shows as Checked.
		chk_Pla_DebordSup_Cot.CheckState = Abs(BL07_Module_EncPouPou.A07_Pla_Debordsup_Cot)
		chk_Pla_DebordInf_Cot.CheckState = Abs(BL07_Module_EncPouPou.A07_Pla_Debordinf_Cot)
		
		' Combo lists are filled before their Text is assigned from the stored settings at the end
		' of this method.
		Call BL07_Module_EncPouPou.BL07_ini_cmbTXTBOU(Me.cmb_Plat_Bou1TXT)
		Call BL07_Module_EncPouPou.BL07_ini_cmbTXTBOU(Me.cmb_Plat_Bou2TXT)
		' PA group index 1 is the Plat group; BL07_Recup_Plat reads the same index back with the
		' "Plat" tag.
		Call BL07_Module_EncPouPou.BL07_Affi_PA(Me, 1, BL07_Module_EncPouPou.A07_AffPA(1))
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Plat_WldP)
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Plat_WldS)
		
		' Slot 7 of OptAffAtt is the slot this form reads and writes; the Affi and Recup methods
		' all use this same index.
		i = 7
		' CInt(True) is -1, so Abs gives 1 (Checked), while False gives 0 (Unchecked).
		Me.chk_Plat_WldP.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Plat_WldP))
		Me.cmb_Plat_WldP.Text = CMN_PTQ_ATT.OptAffAtt(i).Plat_WLD1TXT
		Me.chk_Plat_WldS.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Plat_WldS))
		Me.cmb_Plat_WldS.Text = CMN_PTQ_ATT.OptAffAtt(i).Plat_WLD2TXT
		Me.cmb_Plat_Bou1TXT.Text = CMN_PTQ_ATT.OptAffAtt(i).Plat_Bou1TXT
		Me.cmb_Plat_Bou2TXT.Text = CMN_PTQ_ATT.OptAffAtt(i).Plat_Bou2TXT
	End Sub
	
	
	Public Sub BL07_Affi_Elev()
		Dim i As Integer
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Elev_WldP)
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Elev_WldS)
		Call BL07_Module_EncPouPou.BL07_ini_cmbTXTBOU(Me.cmb_Elev_Bou1TXT)
		Call BL07_Module_EncPouPou.BL07_ini_cmbTXTBOU(Me.cmb_Elev_Bou2TXT)
		
		i = 7
		Me.chkElev_PouAxe.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_P))
		Me.chkElev_Epure.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_Epure))
		Me.chkElev_TraitCoupe.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_TraitCoupe))
		Me.chg_Elev_NomProf.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_P))
		' The _g masking boxes show the _S fields and the _d boxes show the _P fields;
		' BL07_Recup_Elev writes them back with the same pairing.
		Me.chkElev_mskPOUg.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskBAR_S))
		Me.chkElev_mskPOUd.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskBAR_P))
		Me.chkElev_mskPLAg.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_S))
		Me.chkElev_mskPLAd.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_P))
		Me.chk_Elev_WldP.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_WldP))
		Me.cmb_Elev_WldP.Text = CMN_PTQ_ATT.OptAffAtt(i).Elev_WLD1TXT
		Me.chk_Elev_WldS.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_WldS))
		Me.cmb_Elev_WldS.Text = CMN_PTQ_ATT.OptAffAtt(i).Elev_WLD2TXT
		Me.chkElev_mskWLDd.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskWLD_d))
		Me.chkElev_mskWLDg.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskWLD_g))
		Me.cmb_Elev_Bou1TXT.Text = CMN_PTQ_ATT.OptAffAtt(i).Elev_Bou1TXT
		Me.cmb_Elev_Bou2TXT.Text = CMN_PTQ_ATT.OptAffAtt(i).Elev_Bou2TXT
		' PA group index 0 is the Elev group, matched by the "Elev" tag in BL07_Recup_Elev.
		Call BL07_Module_EncPouPou.BL07_Affi_PA(Me, 0, BL07_Module_EncPouPou.A07_AffPA(0))
		Me.chkElevBou_Axes.CheckState = Abs(BL07_Module_EncPouPou.A07_ElevBou_axes)
		Me.chkElevBou_Trous.CheckState = Abs(BL07_Module_EncPouPou.A07_ElevBou_trous)
		Me.chkElevBou_Cotations.CheckState = Abs(BL07_Module_EncPouPou.A07_ElevBou_Cotations)
	End Sub
	
	Public Sub BL07_Affi_Pers()
		Dim i As Integer
		' PA group index 2 is the Pers group, matched by the "Pers" tag in BL07_Recup_Pers.
		Call BL07_Module_EncPouPou.BL07_Affi_PA(Me, 2, BL07_Module_EncPouPou.A07_AffPA(2))
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Pers_WldP)
		Call BL_Soudures.ini_cmbTXTWLD(Me.cmb_Pers_WldS)
		
		i = 7
		Me.chkPers_Epure.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Pers_Epure))
		Me.chkPers_TraitCoupe.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Pers_TraitCoupe))
		Me.chk_Pers_WldP.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Pers_WldP))
		Me.cmb_Pers_WldP.Text = CMN_PTQ_ATT.OptAffAtt(i).Pers_WLD1TXT
		Me.chk_Pers_WldS.CheckState = Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Pers_WldS))
		Me.cmb_Pers_WldS.Text = CMN_PTQ_ATT.OptAffAtt(i).Pers_WLD2TXT
	End Sub
	
	
	''' <summary>
	''' Shows the six note flags held in BL07_Module_EncPouPou, converted through Abs(CInt(...)) so
	''' True appears as Checked.
	''' </summary>
	Public Sub BL07_Affi_Divers()
		Me.chk_NotasBOU_D_MzSup.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_D_MzSup))
		Me.chk_NotasBOU_D_MzInf.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_D_Mzinf))
		Me.chk_NotasBOU_D_Nx.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_D_nx))
		Me.chk_NotasBOU_G_MzSup.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_G_MzSup))
		Me.chk_NotasBOU_G_MzInf.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_G_Mzinf))
		Me.chk_NotasBOU_G_Nx.CheckState = Abs(CInt(BL07_Module_EncPouPou.BL07_NotasBOU_G_nx))
	End Sub
	
	''' <summary>
	''' Loads every section of the form. The flag is raised once around the whole load and the
	''' sections do not touch it themselves, so their check box and text assignments all run with it
	''' raised.
	''' </summary>
	Public Sub BL07_Affi()
		Dim iniload As Boolean
		iniload = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		BL07_Affi_Elev()
		BL07_Affi_Pers()
		BL07_Affi_Plat()
		BL07_Affi_Divers()
		Me.chk_NoErrPouG.CheckState = Abs(CInt(BL07_Module_EncPouPou.A07_NoErrPouG))
		Me.chkAffPointAccroch.CheckState = Abs(BL07_Module_EncPouPou.A07_AffPointAccroch)
		' Graph options for this joint type are filled last, inside the same raised-flag window.
		Call BL_GRAPH.OptAffAtt_Affi(Me, COMMUN.e_JType.Enc_PouPou)
		COMMUN.iniLoadForm = iniload
	End Sub
	
	''' <summary>
	''' Copies the Plat controls back into the module variables, slot 7 and the configuration.
	''' </summary>
	Public Sub BL07_Recup_Plat()
		Dim i As Integer
		
		Call BL07_Module_EncPouPou.BL07_Recu_PA(Me, 1, BL07_Module_EncPouPou.A07_AffPA(1), "Plat")
		' The comparison gives True (-1), and CShort then negation turns that into 1, so the value
		' stored is 1 or 0. Example: top checked and bottom not writes "1 0" under
		' OptAff_Plat.Cot_debords.
		BL07_Module_EncPouPou.A07_Pla_Debordsup_Cot = -CShort(Me.chk_Pla_DebordSup_Cot.CheckState = System.Windows.Forms.CheckState.Checked)
		BL07_Module_EncPouPou.A07_Pla_Debordinf_Cot = -CShort(Me.chk_Pla_DebordInf_Cot.CheckState = System.Windows.Forms.CheckState.Checked)
		Call COMMUN.WCfgStr(nprg, "OptAff_Plat.Cot_debords", CStr(CInt(BL07_Module_EncPouPou.A07_Pla_Debordsup_Cot)) & " " & CStr(CInt(BL07_Module_EncPouPou.A07_Pla_Debordinf_Cot)), False)
		
		i = 7
		' Only CheckState 1 (Checked) counts as True; Unchecked and Indeterminate both store
		' False.
		CMN_PTQ_ATT.OptAffAtt(i).Plat_WldP = (Me.chk_Plat_WldP.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Plat_WLD1TXT = Me.cmb_Plat_WldP.Text
		CMN_PTQ_ATT.OptAffAtt(i).Plat_WldS = (Me.chk_Plat_WldS.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Plat_WLD2TXT = Me.cmb_Plat_WldS.Text
		CMN_PTQ_ATT.OptAffAtt(i).Plat_Bou1TXT = Me.cmb_Plat_Bou1TXT.Text
		CMN_PTQ_ATT.OptAffAtt(i).Plat_Bou2TXT = Me.cmb_Plat_Bou2TXT.Text
	End Sub
	
	
	Public Sub BL07_Recup_Elev()
		Dim i As Integer
		
		i = 7
		' Writes back every Elev field shown by BL07_Affi_Elev, keeping the _g/_S and _d/_P
		' pairing.
		CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_P = (Me.chkElev_PouAxe.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_Epure = (Me.chkElev_Epure.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_TraitCoupe = (Me.chkElev_TraitCoupe.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_P = (Me.chg_Elev_NomProf.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskBAR_S = (Me.chkElev_mskPOUg.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskBAR_P = (Me.chkElev_mskPOUd.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_S = (Me.chkElev_mskPLAg.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_P = (Me.chkElev_mskPLAd.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskWLD_g = (Me.chkElev_mskWLDg.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_mskWLD_d = (Me.chkElev_mskWLDd.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_WldP = (Me.chk_Elev_WldP.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_WLD1TXT = Me.cmb_Elev_WldP.Text
		CMN_PTQ_ATT.OptAffAtt(i).Elev_WldS = (Me.chk_Elev_WldS.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Elev_WLD2TXT = Me.cmb_Elev_WldS.Text
		CMN_PTQ_ATT.OptAffAtt(i).Elev_Bou1TXT = Me.cmb_Elev_Bou1TXT.Text
		CMN_PTQ_ATT.OptAffAtt(i).Elev_Bou2TXT = Me.cmb_Elev_Bou2TXT.Text
		
		Call BL07_Module_EncPouPou.BL07_Recu_PA(Me, 0, BL07_Module_EncPouPou.A07_AffPA(0), "Elev")
		' Each of the three values is stored as 1 or 0, then the three are joined with spaces for
		' OptAff_Elev.BOU, for example "1 0 1".
		BL07_Module_EncPouPou.A07_ElevBou_axes = -CShort(Me.chkElevBou_Axes.CheckState = System.Windows.Forms.CheckState.Checked)
		BL07_Module_EncPouPou.A07_ElevBou_trous = -CShort(Me.chkElevBou_Trous.CheckState = System.Windows.Forms.CheckState.Checked)
		BL07_Module_EncPouPou.A07_ElevBou_Cotations = -CShort(Me.chkElevBou_Cotations.CheckState = System.Windows.Forms.CheckState.Checked)
		Call COMMUN.WCfgStr(nprg, "OptAff_Elev.BOU", CStr(CInt(BL07_Module_EncPouPou.A07_ElevBou_axes)) & " " & CStr(CInt(BL07_Module_EncPouPou.A07_ElevBou_trous)) & " " & CStr(CInt(BL07_Module_EncPouPou.A07_ElevBou_Cotations)), False)
	End Sub
	
	Public Sub BL07_Recup_Pers()
		Dim i As Integer
		
		' Pers group of the PA boxes, index 2, read back before the slot 7 fields.
		Call BL07_Module_EncPouPou.BL07_Recu_PA(Me, 2, BL07_Module_EncPouPou.A07_AffPA(2), "Pers")
		i = 7
		CMN_PTQ_ATT.OptAffAtt(i).Pers_Epure = (Me.chkPers_Epure.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Pers_TraitCoupe = (Me.chkPers_TraitCoupe.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Pers_WldP = (Me.chk_Pers_WldP.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Pers_WLD1TXT = Me.cmb_Pers_WldP.Text
		CMN_PTQ_ATT.OptAffAtt(i).Pers_WldS = (Me.chk_Pers_WldS.CheckState = 1)
		CMN_PTQ_ATT.OptAffAtt(i).Pers_WLD2TXT = Me.cmb_Pers_WldS.Text
		
	End Sub
	
	''' <summary>
	''' Applies the whole form. The two global flags are written first, then each section is
	''' recovered, and the graph options are recovered last.
	''' </summary>
	Public Sub valide()
		BL07_Module_EncPouPou.A07_AffPointAccroch = -CShort(Me.chkAffPointAccroch.CheckState = System.Windows.Forms.CheckState.Checked)
		' Stored as 1 or 0 by the negated CShort, so AFF.PA is written as "1" or "0".
		Call COMMUN.WCfgStr(nprg, "AFF.PA", CStr(CInt(BL07_Module_EncPouPou.A07_AffPointAccroch)), False)
		BL07_Module_EncPouPou.A07_NoErrPouG = (Me.chk_NoErrPouG.CheckState = 1)
		' A07_NoErrPouG holds a Boolean, and CShort(True) is -1, so AFF.NOERR_POUG is written as
		' "-1" or "0", unlike the 1/0 of AFF.PA; on display Abs(CInt(...)) turns True back into 1.
		Call COMMUN.WCfgStr(nprg, "AFF.NOERR_POUG", CStr(CShort(BL07_Module_EncPouPou.A07_NoErrPouG)), False)
		' Sections are recovered in the order Elev, Plat, Divers, Pers; each writes its own
		' fields, with the Elev and Plat sections also writing their own configuration keys.
		BL07_Recup_Elev()
		BL07_Recup_Plat()
		BL07_Recup_Divers()
		BL07_Recup_Pers()
		Call BL_GRAPH.OptAffAtt_Recup(Me, COMMUN.e_JType.Enc_PouPou)
	End Sub
End Class
