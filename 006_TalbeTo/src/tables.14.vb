' Holds the shared table-window state (filter flag, loaded table count, current object name) and
' the handlers behind the table window's controls. Filter image clicks do not act directly; they
' return a command string chosen from the last mouse button. Choosing a saved standard or filter
' builds a file name from dSTANDARD, the combo entry, rac and table_obj, then loads it.
' TABLE_Charger loads into NbTab and TabTab before it records the file as last used and redraws
' the menu, list view and caption. TAB_SelectByPhase changes ListView selection from phase numbers
' in the cmn array.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports TalbeTo.COMMUN
Imports TalbeTo.CONSTANT

Imports TalbeTo.tools_FicCmn
Imports TalbeTo.IO
Imports TalbeTo.module1
Imports TalbeTo.XX_tables

Module tables

	''' <summary>
	''' Variable indiquant si un filtre est utilis‚.
	''' </summary>
	''' <remarks>
	''' D‚claration interne 'Ftr_Assign'
	''' </remarks>
    Public Ftr_Actif As Boolean

	''' <summary>
	''' Nombre de tables charg‚e(s).
	''' </summary>
	''' <remarks></remarks>
    Public NbTab As Short

	''' <summary>
	''' Nom du dernier objet ouvert de la table (supprimer de W_module).
	''' </summary>
	''' <remarks></remarks>
    Public table_obj As String
    ''' <summary>
    ''' Comparison kinds used as the condition of a filter, both in t_filtre.comparatif and in a
    ''' column's Aff_condition.
    ''' </summary>
    Public Enum e_comparatif
		egal = 0
		inegal = 1
		sup_strict = 2
		sup_egal = 3
		inf_strict = 4
		inf_egal = 5
		commence = 6
		ne_commence_pas = 7
		finit = 8
		ne_finit_pas = 9
		contient = 10
		ne_contient_pas = 11
	End Enum

	Public Structure t_Column_table
		Dim datatype As COMMUN.e_datatype

		Dim Name As String
		Dim Title As String
		Dim alignment As CONSTANT.e_alignt_horiz

		' CH            si rien            (c'est le default de datatype)
		'               N2                 2 budget s‚parateur de millier
		'               N3                 3 budget s‚parateur de millier
		'               %                  3 pourcentage *100
		'               DMY                date d-mmm-yy
		Dim Forma As String
		Dim Width As Short
		Dim length As Byte
		Dim coef As Single
		Dim selected As Boolean

		Dim masquer As Boolean

		Dim Som As Boolean
		Dim max As Boolean
		Dim Min As Boolean
		Dim MaxAbs As Boolean

		Dim NumMax As Boolean
		Dim NumMin As Boolean
		Dim NumMaxAbs As Boolean

		Dim Nbr As Boolean
		Dim NbrNul As Boolean
		Dim NbrTxt As Boolean
		Dim NbrNonNul As Boolean
		Dim MinNonNul As Boolean
		Dim NumMinNonNul As Boolean

		'FILTRES
		Dim Aff_Filtrer As Boolean
		''' <summary>
		''' With Aff_Filtrer set, this condition and Aff_comparateur form the column's own filter
		''' test.
		''' </summary>
		Dim Aff_condition As e_comparatif
		Dim Aff_comparateur As String
	End Structure

	Public Structure t_filtre
		Dim nuniv As Byte
		Dim nom_prop As String
		Dim datatype As COMMUN.e_datatype
		Dim coef As Single
		Dim titre_prop As String
		Dim comparatif As e_comparatif
		Dim comparateur As String
	End Structure

    Public Sub Table_chkRTF_Click(ByRef f As Object)
        ' f is late-bound, so at run time it must expose chk_RTF and imgNOTE_AJ; the note image
        ' shows only while RTF is off.
        uRTF = f.chk_RTF.Checked
        f.imgNOTE_AJ.Visible = Not uRTF


    End Sub

    Sub CMN_AppelAide_TabDoc(ByRef key As String)
		Call CHMcmn(Langue_Interface.Value & "_MEL_TAB\" & (key), Langue_Interface.Value & "_MEL_TAB")
	End Sub
	''' <summary>
	''' The left button toggles the filter (FILTRE_INACTIF when it is active), and the right button
	''' asks for selection; any other button leaves the result Nothing.
	''' </summary>
	Function TABLE_imgFTR_activer_Click() As String
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				TABLE_imgFTR_activer_Click = "FILTRE_SELECTION"
			Case e_MouseButton.LEFT
				TABLE_imgFTR_activer_Click = IIf(Ftr_Actif, "FILTRE_INACTIF", "FILTRE_ACTIF")
		End Select
	End Function

	Sub Aj_MnuTable(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
		Dim j As Short
		Dim MnuX As ToolStripMenuItem
		Dim frmi As MainForm

		' IndeX gets the number before it is advanced, and i leaves one higher, so repeated calls
		' number items in sequence: i = 3 gives IndeX = 3 and i = 4.
		IndeX = i
		frmi = My.Forms.MainForm
		MnuX = frmi.mnuTables
		j = 0
		Call createMenuItems(MnuX, i, caption, COMMANDE, j)
		frmi.mnuTables = MnuX

		i = i + 1
	End Sub
	''' <summary>
	''' Returns 0 unless k holds both "?" and "="; the "=" is searched from the start, so "T?g=12"
	''' passes "12" to QnuGam.
	''' </summary>
	Function TabName_Extrac_nugam(ByRef k As String) As Short
		Dim i As Short

		TabName_Extrac_nugam = 0
		i = InStr(k, "?")
		If i Then

			i = InStr(k, "=")
			If i Then TabName_Extrac_nugam = QnuGam(Mid(k, i + 1)) Else Exit Function
		Else
			Exit Function
		End If
	End Function

	Sub TAB_SelectByPhase(ByRef lvw As ListView,
						  ByVal cmd As String, ByVal nb As Short, ByVal cmn() As cmn_ml_jv.t_cmn)
		Dim iSel As Short ' index de selection
		' index ou mode d'affectation du select
		Dim Sel_Mode As e_DispSelecMode
		Dim Itm As Short
		Dim it As Short
		Dim RaniVal As Short
		' In via Cmd$
		' Phase registration
		' Itm   index in listview (starts at 1)
		' RaniVal registration number of the item
		Dim s As String

		' Only these three prefixes are handled; any other command returns without touching the
		' list.
		If wStrLeft(cmd, "ISO_PHA=") Then
			Sel_Mode = e_DispSelecMode.Isolate
		ElseIf wStrLeft(cmd, "ADD_PHA=") Then
			Sel_Mode = e_DispSelecMode.Add
		ElseIf wStrLeft(cmd, "REM_PHA=") Then
			Sel_Mode = e_DispSelecMode.Remove
		Else
			Exit Sub
		End If
		iSel = Val(cmd)

		With lvw
			If Sel_Mode = e_DispSelecMode.Isolate Then
				' Isolate clears every selection first so only matching items stay selected, while
				' Add keeps the existing ones.
				For Itm = 1 To .Items.Count
					.Items(Itm - 1).Selected = False
				Next
			End If
			For Itm = 1 To .Items.Count
				With .Items(Itm - 1)
					' The item text is used as an index into cmn; values outside 1..nb are skipped
					' so the array is never read out of range.
					RaniVal = Val(.Text) ' GET RANI id
					If 0 < RaniVal And RaniVal <= nb Then
						If cmn(RaniVal).nupha = iSel Then
							Select Case Sel_Mode
								Case e_DispSelecMode.Isolate, e_DispSelecMode.Add
									.Selected = True
								Case e_DispSelecMode.Remove
									.Selected = False
							End Select
							' Counts every matching item, even one whose selection did not change;
							' the count goes into the status message.
							it = it + 1
						End If
					End If
				End With ' (.Items(Itm))
			Next
		End With ' (ListView1)
		' Affichage
		s = ""
		Select Case Sel_Mode
			Case e_DispSelecMode.Add : s = msgout(-442) ' Ajout
			Case e_DispSelecMode.Isolate : s = msgout(-847) ' Isolement
			Case e_DispSelecMode.Remove : s = msgout(-1053) ' Suppression
		End Select
		s = s & " " & msgout(-1054) & " " & CStr(iSel) ' Dans la phase
		s = s & " " & CStr(it) & wn_OBJ(it)
		Call MainMESSAGE(s)
	End Sub

	''' <summary>
	''' Left button starts a new filter, middle opens one, right edits the current one.
	''' </summary>
	Function TABLE_imgFTR_editer_Click() As String
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				TABLE_imgFTR_editer_Click = "FILTRE_NOUVEAU"
			Case e_MouseButton.MIDDLE
				TABLE_imgFTR_editer_Click = "FILTRE_OUVRIR"
			Case e_MouseButton.RIGHT
				TABLE_imgFTR_editer_Click = "FILTRE_EDITER"
		End Select
	End Function

	Sub TABLE_Cmb_FiltersList_Click(ByRef frm As Form, ByVal cmb As ComboBox)
		Dim fPath As String


		' Entry 0 is ignored, as are events raised while the form is being initialized.
		If cmb.SelectedIndex = 0 Or iniLoadForm Then Exit Sub

		fPath = dSTANDARD & cmb_list(cmb) & "." & rac & "_FTR" & table_obj
		Call Filtre_Charger(fPath)

		' The editor opens only after the file is loaded, and the filter is then switched on.
		If Ftr_OnMnuOpen_Edit Then Call Filtre_Modifier()

		Call OnChange_Ftr_Actif_gosub(True, frm)
	End Sub
	Sub TABLE_Cmb_StandardsList_Click(ByRef frm As Form, ByVal cmb As ComboBox)
		Dim fname As String

		If cmb.SelectedIndex = 0 Or iniLoadForm Then Exit Sub

		' Standards use the suffix "TAB_" before table_obj where filters use "_FTR".
		fname = dSTANDARD & cmb_list(cmb) & "." & rac & "TAB_" & table_obj
		Call TABLE_Charger(frm, fname)
	End Sub

	Sub TABLE_Charger(ByRef frm As Object, ByVal f As String)
		' The load must come first because the later display calls read NbTab and TabTab.
		Call tab_load(f, NbTab, TabTab)
		ML_retour = -1

		Call Table_SaveDer(f)
		If MnuDer_FicTab Then Call saveder(f)
		Call Tables_AffMnuDer(frm)

		Call Tab_IniAff(frm.ListView1)

		Call Aff_TabXXX()

		Call Table_Caption(frm)
	End Sub

End Module
