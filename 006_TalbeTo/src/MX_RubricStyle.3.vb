' Loads a report rubric's style into this form, showing only the option frames and lists that the
' style enables, and sends the toolbar clicks to xcmd as command names. ME_Load fills each combo's
' items before selecting the stored values. It keeps iniLoadForm set through that filling and the
' IO("E") call. Two label handlers switch pairs of check boxes together.
Option Strict Off
Option Explicit On
Partial Public Class MX_RubricStyle
    Inherits System.Windows.Forms.Form
	
#Region "Code généré par le Concepteur Windows Form "
#End Region
	
	Private Sub ME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'-------------------
		Const CMD As String = "ME_Load"
		'-------------------
		Dim YYlineType As Boolean
		Dim ty As String
		Call barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
		Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
		Call barOutilsAjout(imgMAXI, ICO.imgMAXI, True, "")
		Call barOutilsAjout(imgMINI, ICO.imgMINI, False, "")
		Call barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		
		Call ToolTip1.SetToolTip(chk_NoteDebut, Style.Name & ".Debut.txt")
		Call ToolTip1.SetToolTip(chk_NoteFin, Style.Name & ".Fin.txt")
		
		' Stays True through all list filling and the IO call, and is cleared only after both.
		iniLoadForm = True
		
		Call IniCmbTableUnit(cmb_Unit)
		
		With cmb_TableHeader
			With .Items
				Call .Add("Aucun")
				Call .Add("Simple")
				If Style.UseTableHeader > 0 Then Call .Add("Détaillé")
			End With
			.Visible = CBool(Style.UseTableHeader > 0)
			lbl_TableHeader.Visible = .Visible
		End With
		
		With cmb_TitleMode
			With .Items
				Call .Add("Défaut")
				Call .Add("Autre")
			End With
		End With
		With cmb_NullValues
			With .Items
				Call .Add("Défaut")
				Call .Add("chiffre 0")
				Call .Add("cellule vide")
			End With
		End With
		
		frm_ECCombType.Visible = Style.UseECCombType
		frm_COLgrp.Visible = Style.useCOLgrp
		frm_COLcas.Visible = Style.useCOLcas0 Or Style.useCOLcas1
		frm_COLcas0.Visible = Style.useCOLcas0
		frm_COLcas1.Visible = Style.useCOLcas1
		frm_COLnoe.Visible = Style.useCOLnoe
		frm_COLstr.Visible = Style.useCOLstr
		frm_COLniv.Visible = Style.useCOLniv
		frm_COLbar.Visible = Style.useCOLgrp
		
		Call cmb_ListIndex(cmb_Unit, Style.unit)
		If Style.UseTableHeader > 0 Then Call cmb_ListIndex(cmb_TableHeader, Style.TableHeader)
		
		chk_lstcmb.Visible = Style.UseLstCmb
		Call Cmb_AddLstItem(cmbPRNSCR, CStr(-673), CStr(-1024), CStr(-1025), "", "")
		' Setting the index raises cmbPRNSCR_SelectedIndexChanged, so the file combo's visibility
		' follows the stored value: 0 hides it, and any higher index shows it.
		cmbPRNSCR.SelectedIndex = Style.PRNSCR
		
		Call ini_cmb_PRNSCR_file(Me.cmbPRNSCR_file, Style.PRNSCR_File)
		
		' As with cmbPRNSCR, this raises the handler that shows txt_TitleUser only for index 1,
		' "Autre".
		cmb_TitleMode.SelectedIndex = Style.TitleMode
		txt_TitleUser.Text = Style.TitleUser
		ty = Style.TitleDefault
		' A numeric default such as "12" goes through imag as a short before MsgNum formats it,
		' while non-numeric text goes to MsgNum unchanged.
		If IsNumeric(ty) Then ty = imag(CShort(Val(ty)), False, False)
		lbl_TitleDefault.Text = MsgNum(ty, False)
		
		cmb_NullValues.SelectedIndex = Style.NullValues
		
		' Any positive LINtype shows the sorting controls, but only 1, 51 and 12 fill the list, so
		' other values show an empty list and a blank type label.
		YYlineType = Style.LINtype > 0
		
		Dim typ As String = ""
		lbl_LINsorting.Visible = YYlineType
		lbl_LineType.Visible = YYlineType
		cmb_LINsorting.Visible = YYlineType
		chk_SortingInversed.Visible = YYlineType
		Select Case Style.LINtype
			Case 1
				Call CMB_AddItemData(cmb_LINsorting, "numéros", 0)
				Call CMB_AddItemData(cmb_LINsorting, "Xg", 1)
				Call CMB_AddItemData(cmb_LINsorting, "Yg", 2)
				Call CMB_AddItemData(cmb_LINsorting, "noms", 3)
				Call CMB_AddItemData(cmb_LINsorting, "appuis", 6)
				typ = "(noeuds)"
			Case 51
				Call CMB_AddItemData(cmb_LINsorting, "numéros", 0)
				Call CMB_AddItemData(cmb_LINsorting, "noms", 3)
				Call CMB_AddItemData(cmb_LINsorting, "titres", 4)
				Call CMB_AddItemData(cmb_LINsorting, "types", 5)
				typ = "(chargements)"
			Case 12
				Call CMB_AddItemData(cmb_LINsorting, "numéros", 0)
				Call CMB_AddItemData(cmb_LINsorting, "noms", 3)
				Call CMB_AddItemData(cmb_LINsorting, "taux", 7)
				Call CMB_AddItemData(cmb_LINsorting, "sections", 8)
				Call CMB_AddItemData(cmb_LINsorting, "longueurs", 9)
				Call CMB_AddItemData(cmb_LINsorting, "taux>comb.noms", 10)
				Call CMB_AddItemData(cmb_LINsorting, "taux>comb.titres", 11)
				typ = "(groupes)"
		End Select
		' The restore has to follow the Select, because the list is empty until one of its cases
		' fills it.
		Call Cmb_ListIndex_ItemData(cmb_LINsorting, Style.LINsorting, -2)
		
		lbl_LineType.Text = typ
		Call iniCHK(chk_SortingInversed, Style.LINSortingInversed)
		
		Call IO("E", False)
		iniLoadForm = False
		
		' Runs after iniLoadForm is cleared, once every control holds its style value.
		Call SetupFormRead(Me, "")
		
		With Me
			Me.Text = Style.Name
		End With
	End Sub
	
	''' <summary>
	''' Each toolbar image forwards a fixed command name to xcmd, which does the actual work.
	''' </summary>
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		Call xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		Call xcmd("VALIDER")
	End Sub
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		Call xcmd("MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		Call xcmd("MINI")
	End Sub
	
	Private Sub cmbPRNSCR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRNSCR.SelectedIndexChanged
		cmbPRNSCR_file.Visible = (cmbPRNSCR.SelectedIndex > 0)
	End Sub
	
	Private Sub cmb_TitleMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_TitleMode.SelectedIndexChanged
		txt_TitleUser.Visible = (cmb_TitleMode.SelectedIndex > 0)
	End Sub
	
	Private Sub imgAIDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgAIDE.Click
		Call CHMcmn("Report_Rubric_Style", "FRA_MEL_CMN")
	End Sub
	
	Private Sub lbl_NIV_pou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NIV_pou.Click
		Dim Y As Short
		' Y is 0 only when both boxes are checked (1 − 1×1), so one click clears a fully checked
		' pair and otherwise checks both boxes. For example, 1 and 0 give Y = 1.
		Y = 1 - chk_NIV_POUbar.CheckState * chk_NIV_POUgrp.CheckState
		chk_NIV_POUbar.CheckState = Y
		chk_NIV_POUgrp.CheckState = Y
	End Sub
	
	Private Sub lbl_NIV_pot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NIV_pot.Click
		Dim Y As Short
		' Uses the same pair toggle as lbl_NIV_pou_Click, applied to the POT boxes.
		Y = 1 - chk_NIV_POTbar.CheckState * chk_NIV_POTgrp.CheckState
		chk_NIV_POTbar.CheckState = Y
		chk_NIV_POTgrp.CheckState = Y
	End Sub
End Class
