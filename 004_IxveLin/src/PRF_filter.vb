' A dialog that edits dimension filters for each section type of the form, one row per type. Each
' row has five dimension groups (HT, HW, TF, TW, B), and each group has a mode combo plus two
' value boxes. On load, the dialog copies the first row's controls to make one row per entry of
' lstFormSec, then fills each row from PRFftr. Validating reads every row back into PRFftr, writes
' it to the MELODY configuration, sets ML_retour to -1 and closes. Quitting sets ML_retour to 0,
' and closing always saves the form setup through SetupFormSave.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class PRF_filter
	Inherits System.Windows.Forms.Form
    Dim IsInitializing As Boolean
    Dim ExitSub As Boolean
	
	Private Sub ME_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Call SetupFormSave(Me, "")
		Me.Dispose()
	End Sub
	''' <summary>
	''' Escape is routed through xcmd("QUITTER"), so it behaves like the quit button and ML_retour
	''' ends as 0.
	''' </summary>
	Private Sub ME_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
		e.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then e.Handled = True
	End Sub
	
	Dim nFormSec As Short 'numéro des différents types de section du formulaire
	''' <summary>
	''' Rows use slots 1 to nFormSec, so nFormSec must not exceed 9. Each slot holds the section
	''' index that selects the PRFftr entry and the LibCodForm label for that row.
	''' </summary>
	Dim lstFormSec(9) As e_SectionForm 'liste des sections du formulaire (ichar, iipe...)
	
	''' <summary>
	''' Copies one dimension group from its controls back into the caller's filter fields (passed
	''' ByRef, so they land in PRFftr). The filter is the combo position: 0 none, 1 single value, 2
	''' range.
	''' </summary>
	Public Sub getDIM(ByRef filter As Short, ByRef v1 As Single, ByRef v2 As Single, ByRef cmb As System.Windows.Forms.ComboBox, ByRef txt1 As System.Windows.Forms.TextBox, ByRef txt2 As System.Windows.Forms.TextBox, ByVal nameFTR As String, ByVal nameDIM As String)
		filter = cmb.SelectedIndex
		v1 = Get_DIM(txt1.Text, False, False)
		v2 = Get_DIM(txt2.Text, False, False)
		' The key is built from the section label and dimension, for example "PRFFTR.<label>.HT".
		' It stores filter, v1 and v2 followed by four zero slots.
		Call WCfgLstSng("MELODY", "PRFFTR." & nameFTR & "." & nameDIM, filter, v1, v2, 0, 0, 0, 0)
	End Sub
	
	''' <summary>
	''' Sets the three mode choices and then selects the stored filter. That selection raises
	''' SelectedIndexChanged, which shows or hides the value boxes through cmb_SelectedIndex before
	''' the text is filled.
	''' </summary>
	Public Sub iniDIM(ByVal filter As Short, ByVal v1 As Single, ByVal v2 As Single, ByRef cmb As System.Windows.Forms.ComboBox, ByRef txt1 As System.Windows.Forms.TextBox, ByRef txt2 As System.Windows.Forms.TextBox)
		With cmb
			.Visible = True
			' Items are appended, not replaced, so this must run only once per combo. Load calls
			' it once per row.
			With .Items
				.Add("Aucun")
				.Add("valeur")
				.Add("plage")
			End With 'cmb.Items
			.SelectedIndex = filter
		End With 'cmb
		txt1.Text = valDIM(v1, False, False)
		txt2.Text = valDIM(v2, False, False)
	End Sub
	
	''' <summary>
	''' Row i maps to a section through lstFormSec(i). All five groups are saved under that
	''' section's label.
	''' </summary>
	Public Sub getFTR(ByVal i As Short)
		Dim secIndex As Short
		Dim nomsec As String
		secIndex = lstFormSec(i)
		nomsec = LibCodForm(secIndex)
		With PRFftr(secIndex)
			Call getDIM(.ht.filter, .ht.v1, .ht.v2, cmb_HT.Item(i), txt_HT1(i), txt_HT2(i), nomsec, "HT")
			Call getDIM(.hw.filter, .hw.v1, .hw.v2, cmb_Hw.Item(i), txt_Hw1(i), txt_Hw2(i), nomsec, "HW")
			Call getDIM(.tf.filter, .tf.v1, .tf.v2, cmb_tf.Item(i), txt_tf1(i), txt_tf2(i), nomsec, "TF")
			Call getDIM(.tw.filter, .tw.v1, .tw.v2, cmb_tw.Item(i), txt_tw1(i), txt_tw2(i), nomsec, "TW")
			Call getDIM(.b.filter, .b.v1, .b.v2, cmb_b.Item(i), txt_b1(i), txt_b2(i), nomsec, "B")
		End With
	End Sub
	
	''' <summary>
	''' The reverse of getFTR. It labels row i and loads the five groups from the PRFftr entry of
	''' its section.
	''' </summary>
	Public Sub iniFTR(ByVal i As Short)
		Dim secIndex As Short
		secIndex = lstFormSec(i)
		lbl_FORM.Item(i).Text = LibCodForm(secIndex)
		With PRFftr(secIndex)
			Call iniDIM(.ht.filter, .ht.v1, .ht.v2, cmb_HT.Item(i), txt_HT1(i), txt_HT2(i))
			Call iniDIM(.hw.filter, .hw.v1, .hw.v2, cmb_Hw.Item(i), txt_Hw1(i), txt_Hw2(i))
			Call iniDIM(.tf.filter, .tf.v1, .tf.v2, cmb_tf.Item(i), txt_tf1(i), txt_tf2(i))
			Call iniDIM(.tw.filter, .tw.v1, .tw.v2, cmb_tw.Item(i), txt_tw1(i), txt_tw2(i))
			Call iniDIM(.b.filter, .b.v1, .b.v2, cmb_b.Item(i), txt_b1(i), txt_b2(i))
		End With
	End Sub
	
	''' <summary>
	''' Setting each combo to 0 ("Aucun") also hides both value boxes through the change handlers.
	''' PRFftr is not touched until VALIDER.
	''' </summary>
	Public Sub switch_off(ByVal i As Short)
		cmb_HT.Item(i).SelectedIndex = 0
		cmb_Hw.Item(i).SelectedIndex = 0
		cmb_tf.Item(i).SelectedIndex = 0
		cmb_tw.Item(i).SelectedIndex = 0
		cmb_b.Item(i).SelectedIndex = 0
	End Sub
	
	Private Sub ME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
		Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
		Call barOutilsAjout(imgMINI, ICO.imgMINI, True, "")
		' iniLoadForm stays raised while rows are built and filled, and is cleared only after
		' every row has been initialised.
		iniLoadForm = True
		Call iniCHK(chk_PRFFTR_ON, PRFftr_on)
Dim i As Short
Dim y0, hstep As Single
Dim ypos As Double
i = 1
		With cmb_HT.Item(i)
			' The row pitch is 1.2 times the first combo's height, kept in twips. For example, a
			' 20-pixel combo gives rows 24 pixels apart, with row 3 two pitches below row 1.
			hstep = 1.2 * PixelsToTwipsY(.Height)
			y0 = PixelsToTwipsY(.Top)
		End With 'cmb_HT.Item(i)
		
		' Fills nFormSec and lstFormSec. This must happen before the loop, which uses nFormSec as
		' its bound.
		Call PRFFTR_FormSecLST(nFormSec, lstFormSec)
		For i = 2 To nFormSec
			y0 = y0 + hstep
			ypos = TwipsToPixelsY(y0)
			
			' Each control array gets a new element i, placed at the new row top and aligned on
			' the column of row i-1.
			lbl_FORM.Load(i)
			With lbl_FORM.Item(i)
				.Visible = True
				.Top = ypos
				.Left = lbl_FORM.Item(i - 1).Left
			End With 'lbl_FORM.Item(i)
			
			cmb_HT.Load(i)
			With cmb_HT.Item(i)
				.Visible = True
				.Top = ypos
				.Left = cmb_HT.Item(i - 1).Left
			End With 'cmb_HT.Item(i)
			
			txt_HT1.Load(i)
			With txt_HT1.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_HT1.Item(i - 1).Left
			End With 'txt_HT1.Item(i)
			
			txt_HT2.Load(i)
			With txt_HT2.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_HT2.Item(i - 1).Left
			End With 'txt_HT2.Item(i)
			
			cmb_Hw.Load(i)
			With cmb_Hw.Item(i)
				.Visible = True
				.Top = ypos
				.Left = cmb_Hw.Item(i - 1).Left
			End With 'cmb_Hw.Item(i)
			
			txt_Hw1.Load(i)
			With txt_Hw1.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_Hw1.Item(i - 1).Left
			End With 'txt_Hw1.Item(i)
			
			txt_Hw2.Load(i)
			With txt_Hw2.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_Hw2.Item(i - 1).Left
			End With 'txt_Hw2.Item(i)
			
			
			cmb_tf.Load(i)
			With cmb_tf.Item(i)
				.Visible = True
				.Top = ypos
				.Left = cmb_tf.Item(i - 1).Left
			End With 'cmb_tf.Item(i)
			
			txt_tf1.Load(i)
			With txt_tf1.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_tf1.Item(i - 1).Left
			End With 'txt_tf1.Item(i)
			
			txt_tf2.Load(i)
			With txt_tf2.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_tf2.Item(i - 1).Left
			End With 'txt_tf2.Item(i)
			
			cmb_tw.Load(i)
			With cmb_tw.Item(i)
				.Visible = True
				.Top = ypos
				.Left = cmb_tw.Item(i - 1).Left
			End With 'cmb_tw.Item(i)
			
			txt_tw1.Load(i)
			With txt_tw1.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_tw1.Item(i - 1).Left
			End With 'txt_tw1.Item(i)
			
			txt_tw2.Load(i)
			With txt_tw2.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_tw2.Item(i - 1).Left
			End With 'txt_tw2.Item(i)
			
			cmb_b.Load(i)
			With cmb_b.Item(i)
				.Visible = True
				.Top = ypos
				.Left = cmb_b.Item(i - 1).Left
			End With 'cmb_b.Item(i)
			
			txt_b1.Load(i)
			With txt_b1.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_b1.Item(i - 1).Left
			End With 'txt_b1.Item(i)
			
			txt_b2.Load(i)
			With txt_b2.Item(i)
				.Visible = True
				.Top = ypos
				.Left = txt_b2.Item(i - 1).Left
			End With 'txt_b2.Item(i)
		Next i
		
		' Runs only after all rows exist, because iniFTR addresses element i of every control
		' array.
		For i = 1 To nFormSec
			iniFTR(i)
		Next i
		iniLoadForm = False
Dim FormHelper As System.Windows.Forms.Form
FormHelper = Me
        Call SetupFormRead(FormHelper, "")
	End Sub
	
	''' <summary>
	''' Single dispatcher for the toolbar buttons and Escape. Each command is logged through his
	''' before it runs.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		Dim i As Short
		Call hisActivControl(Me)
		Call his("CMD " & c, False, False)
		ExitSub = False
		Select Case c
			Case "MINI"
				For i = 1 To nFormSec
					Call switch_off(i)
				Next i
			Case "QUITTER"
				ML_retour = 0
				ExitSub = True
				Me.Close()
			' The check box state is stored and written first, then every row is read back in
			' order 1 to nFormSec. ML_retour = -1 marks the result as validated for the caller.
			Case "VALIDER"
				PRFftr_on = chk_PRFFTR_ON.CheckState = System.Windows.Forms.CheckState.Checked
				Call PRFftr_on_wcfg()
				For i = 1 To nFormSec
					Call getFTR(i)
				Next i
				ML_retour = -1
				ExitSub = True
				Me.Close()
		End Select
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		Call xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		Call xcmd("VALIDER")
	End Sub
	
	''' <summary>
	''' Shows value boxes by mode. Index 1 shows only txt1, index 2 shows both, and any other index,
	''' including 0, hides both.
	''' </summary>
	Public Sub cmb_SelectedIndex(ByVal cmb As System.Windows.Forms.ComboBox, ByRef txt1 As System.Windows.Forms.TextBox, ByRef txt2 As System.Windows.Forms.TextBox)
		Dim set1, set2 As Boolean
		set1 = False
		set2 = False
		Select Case cmb.SelectedIndex
			Case 1
				set1 = True
			Case 2
                set1 = True
                set2 = True
		End Select
		txt1.Visible = set1
		txt2.Visible = set2
	End Sub
	
	Private Sub cmb_Ht_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_HT.SelectedIndexChanged
        Dim i As Short
        ' GetIndex turns the sender into its row number, so the handler acts on the value boxes of
        ' the same row and dimension.
        i = cmb_HT.GetIndex(eventSender)
        Call cmb_SelectedIndex(cmb_HT(i), txt_HT1(i), txt_HT2(i))
	End Sub
	
	Private Sub cmb_Hw_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Hw.SelectedIndexChanged
        Dim i As Short
        i = cmb_Hw.GetIndex(eventSender)
        Call cmb_SelectedIndex(cmb_Hw(i), txt_Hw1(i), txt_Hw2(i))
	End Sub
	
	Private Sub cmb_tf_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_tf.SelectedIndexChanged
        Dim i As Short
        i = cmb_tf.GetIndex(eventSender)
        Call cmb_SelectedIndex(cmb_tf(i), txt_tf1(i), txt_tf2(i))
	End Sub
	
	Private Sub cmb_tw_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_tw.SelectedIndexChanged
        Dim i As Short
        i = cmb_tw.GetIndex(eventSender)
        Call cmb_SelectedIndex(cmb_tw(i), txt_tw1(i), txt_tw2(i))
	End Sub
	
	Private Sub cmb_b_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_b.SelectedIndexChanged
        Dim i As Short
        i = cmb_b.GetIndex(eventSender)
        Call cmb_SelectedIndex(cmb_b(i), txt_b1(i), txt_b2(i))
	End Sub
	
	''' <summary>
	''' Resets every row to no filter without closing the dialog.
	''' </summary>
	Private Sub imgMINI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgMINI.Click
		Call xcmd("MINI")
	End Sub
End Class
