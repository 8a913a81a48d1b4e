' Edits a list of up to 40 attachments, each with a node (number, name, title, X/Y/Z), up to four
' bars and two bar0 entries, one attachment at a time on a dialog form. On load the global list
' (ATT_info, nbAtt) is copied into a private buffer. Each navigation step first writes the
' on-screen fields into the current buffer entry (TmpAtt_Recu), then moves the index and redraws
' (TmpAtt_Affi). Only Validate copies the buffer back to the globals and stores the group number,
' while Quit or Escape closes without copying. Toolbar and navigation clicks all route through
' xcmd.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class BL_LIEU
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Number of attachments held in the buffer; it becomes nbAtt again only through TMP_2_info.
	''' </summary>
	Private TmpAtt_nb As Short
	''' <summary>
	''' Slots 0 to 40, used from index 1, so the list holds at most 40 attachments, which is the
	''' limit checked by ATT.ADD.
	''' </summary>
	Private TmpAtt_info(40) As BOLERO1.t_ATT_InfoEff
	''' <summary>
	''' Public so the caller can choose which attachment opens first; a value of TmpAtt_nb + 1 makes
	''' Load append a new one.
	''' </summary>
	Public TmpAtt_nu As Short

	Private Sub cmdFIRST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFIRST.Click
		xcmd("ATT.PREM")
	End Sub
	
	Private Sub cmdPREVIOUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPREVIOUS.Click
		xcmd("ATT.PREC")
	End Sub
	
	Private Sub cmdNEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNEXT.Click
		xcmd("ATT.SUIV")
	End Sub
	
	Private Sub cmdLAST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLAST.Click
		xcmd("ATT.DERN")
	End Sub
	
	Private Sub BL_LIEU_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape
				' Escape goes through QUITTER, so unvalidated edits in the buffer are dropped.
				xcmd("QUITTER")

		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub BL_LIEU_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim BL_Lock_ValATT, lock_cor_cmb As Boolean
		Dim iCrs As Short
		
		SetupFormRead(Me)
		' Every slot gets a fresh record before info_2_TMP fills slots 1..nbAtt, so slots past the
		' count still hold a constructed record when Ajou or Affi reach them.
		For iCrs = 0 To 40 : TmpAtt_info(iCrs) = New BOLERO1.t_ATT_InfoEff(0) : Next
		
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER)
			barOutilsAjout(imgVALIDER, .imgVALIDER)
			barOutilsAjout(imgAJOUTER, .imgDEFAUT, True, "Ajouter une attache au groupe")
			barOutilsAjout(imgEFFORTS, .imgEFFORTS, True, CStr(-477))
			barOutilsAjout(imgAIDE, .imgAIDE)
			
		End With
		
		iniLoadForm = True
		
		' Fields are locked only when ficlia is non-empty and the bitwise And with BL_Lock_ValPTQ
		' gives a nonzero value.
		BL_Lock_ValATT = ficlia > ""
		lock_cor_cmb = CBool(CShort(BL_Lock_ValATT) And BL_Lock_ValPTQ)
		
		For iCrs = 1 To 4
			Cmb_AddLstItem(cmbBAR_ext(iCrs), CStr(-459), CStr(-460))
		Next 
		
		For iCrs = 1 To 2
            Cmb_AddLstItem(cmbBAR0_ext(iCrs), CStr(-459), CStr(-460))
        Next
		
		LockTxt(txtNOE_titre, lock_cor_cmb) 'titre lieu
        LockTxt(txtNOE_nom, lock_cor_cmb) 'nom lieu
        LockTxt(txtNOE_num, lock_cor_cmb) 'numéro lieu
		LockTxt(txtX, lock_cor_cmb)
		LockLbl(lblX, lock_cor_cmb)
		LockTxt(txtY, lock_cor_cmb)
		LockTxt(txtZ, lock_cor_cmb)
		
		LockLbl(urtf_dis(2), lock_cor_cmb)
		LockLbl(lblNOE_num, lock_cor_cmb)
		LockLbl(lblNOE_nom, lock_cor_cmb)
		LockLbl(lblNOE_titre, lock_cor_cmb)
		
		LockLbl(lblBAR_num, lock_cor_cmb)
		LockLbl(lblBAR_grp, lock_cor_cmb)
		
		LockTxt(txtATT_nugrp, lock_cor_cmb)
		lblATT_Typ.Text = JType2Name(ATT_typ)
		
		For iCrs = 1 To 4
            LockTxt(txtBAR_num(iCrs), lock_cor_cmb) 'numéro barre acier
            LockTxt(txtBAR_ndx(iCrs), lock_cor_cmb) 'indice barre acier
            LockTxt(txtBAR_IdALDENOR(iCrs), lock_cor_cmb) 'idALDENOR barre acier
            LockTxt(txtBAR_grp(iCrs), lock_cor_cmb) 'groupe barre acier
            LockTxt(txtBAR_SYS(iCrs), lock_cor_cmb) 'System barre acier
            LockCmb(cmbBAR_ext(iCrs), lock_cor_cmb)
        Next 
		
		For iCrs = 1 To 2
            LockTxt(txtBAR0_num(iCrs), lock_cor_cmb) 'numéro barre acier
            LockTxt(txtBAR0_ndx(iCrs), lock_cor_cmb) 'indice barre acier
            LockTxt(txtBAR0_IdALDENOR(iCrs), lock_cor_cmb) 'idALDENOR barre acier
            LockTxt(txtBAR0_grp(iCrs), lock_cor_cmb) 'groupe barre acier
            LockTxt(txtBAR0_SYS(iCrs), lock_cor_cmb) 'System BAR0
            LockCmb(cmbBAR0_ext(iCrs), lock_cor_cmb)
        Next 
		
		' The bar0 frame is shown only for the TubeSoudure type; bar0 values are still loaded and
		' saved for every type.
		Select Case ATT_typ
			Case COMMUN.e_JType.TubeSoudure
                frmBAR0.Visible = True
            Case Else
                frmBAR0.Visible = False
        End Select

		info_2_TMP()
		' Example: with 3 attachments and TmpAtt_nu = 4 a new one is appended on opening; with
		' TmpAtt_nu = 0 or 7 the form starts on attachment 1.
		If TmpAtt_nu = TmpAtt_nb + 1 Then
			TmpAtt_Ajou()
		Else 
            If TmpAtt_nu <= 0 Or TmpAtt_nu > TmpAtt_nb Then
                TmpAtt_nu = 1
            End If
            TmpAtt_Affi()
        End If
		
		If ATT_nugrp <> 0 Then
			txtATT_nugrp.Text = CStr(ATT_nugrp)
		End If
		
		iniLoadForm = False
	End Sub
	
	Private Sub xcmd(ByRef c As String)
		
		Dim BL_Lock_ValATT1 As Boolean
		
		Select Case c
			Case "TAB_CHA"
                BL_Tab_cas.ShowDialog()
			Case "ATT.ADD"
                ' The current screen is saved before appending so its edits are not lost when Ajou
                ' redraws on the new entry.
                If TmpAtt_nb < 40 Then
                    TmpAtt_Recu()
                    TmpAtt_Ajou()
                End If
			Case "ATT.PREM"
                TmpAtt_Recu()
                TmpAtt_nu = 1
                TmpAtt_Affi()
			Case "ATT.PREC"
                ' This can take the index down to 0, which TmpAtt_Affi then raises back to 1.
                If TmpAtt_nu > 0 Then
                    TmpAtt_Recu()
                    TmpAtt_nu = TmpAtt_nu - 1
                    TmpAtt_Affi()
                End If
			Case "ATT.SUIV"
                If TmpAtt_nu < TmpAtt_nb Then
                    TmpAtt_Recu()
                    TmpAtt_nu = TmpAtt_nu + 1
                    TmpAtt_Affi()
                End If
			Case "ATT.DERN"
                TmpAtt_Recu()
                TmpAtt_nu = TmpAtt_nb
                TmpAtt_Affi()
			Case "TAB_ATT"
                ' The buffer is pushed to the globals first so the table dialog sees current
                ' edits, then reloaded in case the dialog changed them. iniLoadForm is held True
                ' during the reload, as in Load, and then restored.
                TMP_2_info()
                BL_Tab_Att.ShowDialog()
                BL_Lock_ValATT1 = iniLoadForm
                iniLoadForm = True
                info_2_TMP()
                TmpAtt_Affi()
                iniLoadForm = BL_Lock_ValATT1
			Case "EFFORTS"
                ' ML_val(1) is cleared before the loads dialog opens. Three base and foot types
                ' get the 3D reactions form, and every other type gets BL_CHA2.
                ML_val(1) = 0
                Select Case ATT_typ
                    Case COMMUN.e_JType.Base_RectTube, COMMUN.e_JType.Pied_TubeCirc_BRD, COMMUN.e_JType.Pied_TubeCirc_PLA
                        BL_REA3D.ShowDialog()
                    Case Else
                        BL_CHA2.ShowDialog()
                End Select
			Case "QUITTER"
                Me.Close()
			Case "VALIDER"
                If valide() Then
                    Me.Close()
                End If
		End Select
		
	End Sub

	''' <summary>
	''' Always returns True, so Validate always closes the form. The order matters: the displayed
	''' entry must reach the buffer before the whole buffer is copied to the globals. A non-numeric
	''' group number gives 0 through Val.
	''' </summary>
	Private Function valide() As Boolean
		TmpAtt_Recu()
		TMP_2_info()
		ATT_nugrp = CShort(Val(txtATT_nugrp.Text))
		valide = True
	End Function
	
	Private Sub BL_LIEU_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		SetupFormSave(Me)
		' Resetting the index makes the next Load start from attachment 1, unless the caller sets
		' TmpAtt_nu first.
		TmpAtt_nu = 0
		Me.Dispose()
    End Sub
	
    Private Sub imgAIDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgAIDE.Click

    End Sub

    Private Sub imgAJOUTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgAJOUTER.Click
        xcmd("ATT.ADD")
    End Sub

    Private Sub imgEFFORTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgEFFORTS.Click
        xcmd("EFFORTS")
    End Sub

    Private Sub imgQUITTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub
	
	''' <summary>
	''' Shows buffer entry TmpAtt_nu after clamping it into 1..TmpAtt_nb. With an empty list the
	''' index ends at 0. First/Previous are enabled only above entry 1 and Next/Last only below the
	''' last. For example, with entry 1 of 3, only Next and Last are active.
	''' </summary>
	Public Sub TmpAtt_Affi()
		
		Const cTMPATT_MAX As Short = 40
		Dim iCrs, iCrsTmP As Short
		Dim lock As Boolean
		
		If TmpAtt_nu = 0 Then TmpAtt_nu = 1
		If TmpAtt_nu > TmpAtt_nb Then TmpAtt_nu = TmpAtt_nb
		lock = CBool(TmpAtt_nu > 1)
		cmdFIRST.Enabled = lock
		cmdPREVIOUS.Enabled = lock
		lock = CBool(TmpAtt_nu < TmpAtt_nb)
		cmdNEXT.Enabled = lock
		cmdLAST.Enabled = lock
		
		lock = CBool(TmpAtt_nb < cTMPATT_MAX)
		
		iCrsTmP = TmpAtt_nu
		
		frmATT.Text = "attache " & CStr(TmpAtt_nu) & "/" & CStr(TmpAtt_nb)
		
		txtATT_num.Text = CStr(TmpAtt_info(iCrsTmP).att_num)
        txtX.Text = valDIS(TmpAtt_info(iCrsTmP).noe_X)
        txtY.Text = valDIS(TmpAtt_info(iCrsTmP).noe_Y)
        txtZ.Text = valDIS(TmpAtt_info(iCrsTmP).noe_Z)
		txtNOE_num.Text = CStr(TmpAtt_info(iCrsTmP).noe_num)
		txtNOE_nom.Text = TmpAtt_info(iCrsTmP).noe_nom
		txtNOE_titre.Text = TmpAtt_info(iCrsTmP).noe_titre
		
		' Only the first ATT_nbbar bars come from the data. The remaining rows up to 4 are
		' blanked, and SelectedIndex -1 clears their combos.
		For iCrs = 1 To ATT_nbbar
			With TmpAtt_info(iCrsTmP).bar(iCrs)
				txtBAR_num(iCrs).Text = CStr(.num)
                ' An index of 0 is shown as an empty box rather than "0".
                txtBAR_ndx(iCrs).Text = CStr(IIf(.ndx > 0, .ndx, ""))
                txtBAR_grp(iCrs).Text = CStr(.GRP)
				txtBAR_IdALDENOR(iCrs).Text = CStr(.idALDENOR)
				' The stored ext value is used directly as the combo's item position.
				cmbBAR_ext(iCrs).SelectedIndex = CInt(.ext)
				txtBAR_SYS(iCrs).Text = .sys
			End With
		Next iCrs
		
		For iCrs = ATT_nbbar + 1 To 4
			txtBAR_num(iCrs).Text = ""
			txtBAR_ndx(iCrs).Text = ""
            txtBAR_grp(iCrs).Text = ""
            txtBAR_IdALDENOR(iCrs).Text = ""
			cmbBAR_ext(iCrs).SelectedIndex = -1
			txtBAR_SYS(iCrs).Text = ""
		Next iCrs
		
		For iCrs = 1 To 2
			With TmpAtt_info(iCrsTmP).bar0(iCrs)
				txtBAR0_num(iCrs).Text = CStr(.num)
                txtBAR0_ndx(iCrs).Text = CStr(IIf(.ndx > 0, .ndx, ""))
                txtBAR0_grp(iCrs).Text = CStr(.GRP)
				txtBAR0_IdALDENOR(iCrs).Text = CStr(.idALDENOR)
				cmbBAR0_ext(iCrs).SelectedIndex = CInt(.ext)
				txtBAR0_SYS(iCrs).Text = .sys
			End With
		Next iCrs
	End Sub

	''' <summary>
	''' Reverse of TmpAtt_Affi: parses the fields into entry TmpAtt_nu, with 0 raised to 1. Bars
	''' above ATT_nbbar are not read, so their stored values stay as they were.
	''' </summary>
	Public Sub TmpAtt_Recu()
		Dim iCrs, iCrsTmP As Short
		If TmpAtt_nu = 0 Then TmpAtt_nu = 1
		iCrsTmP = TmpAtt_nu
        With TmpAtt_info(iCrsTmP)
            .att_num = CShort(CalTxt(txtATT_num.Text, True, False))
            .noe_Y = Get_DIS(txtY.Text, False)
            .noe_X = Get_DIS(txtX.Text, False)
            .noe_Z = Get_DIS(txtZ.Text, False)
            .noe_num = CShort(CalTxt(txtNOE_num.Text, True, False))
            .noe_nom = txtNOE_nom.Text
            .noe_titre = txtNOE_titre.Text
        End With
		For iCrs = 1 To ATT_nbbar
			With TmpAtt_info(iCrsTmP).bar(iCrs)
                .num = CShort(CalTxt(txtBAR_num(iCrs).Text, True, False))
                .ndx = CByte(CalTxt(txtBAR_ndx(iCrs).Text, True, False))
                .GRP = CShort(CalTxt(txtBAR_grp(iCrs).Text, True, False))
                .ext = CByte(cmbBAR_ext(iCrs).SelectedIndex)
                .sys = txtBAR_SYS(iCrs).Text
                .idALDENOR = CShort(CalTxt(txtBAR_IdALDENOR(iCrs).Text, True, False))
			End With
		Next iCrs
		For iCrs = 1 To 2
			With TmpAtt_info(iCrsTmP).bar0(iCrs)
                .num = CShort(CalTxt(txtBAR0_num(iCrs).Text, True, False))
                .ndx = CByte(CalTxt(txtBAR0_ndx(iCrs).Text, True, False))
                .GRP = CShort(CalTxt(txtBAR0_grp(iCrs).Text, True, False))
                .ext = CByte(cmbBAR0_ext(iCrs).SelectedIndex)
                .sys = txtBAR0_SYS(iCrs).Text
                .idALDENOR = CShort(CalTxt(txtBAR0_IdALDENOR(iCrs).Text, True, False))
			End With
		Next iCrs
	End Sub
	
	''' <summary>
	''' Appends a new attachment only if the last entry holds some data, so empty records are not
	''' stacked. Any non-zero coordinate that also differs from -2147484, a node number, name or
	''' title, or a first-bar number or group counts as data.
	''' </summary>
	Public Sub TmpAtt_Ajou()
		Dim iCrsTmP As Short
		Dim use_info As Boolean
		
		' When TmpAtt_nb is 0 there is no last connection to check, so the first one is always added.
		iCrsTmP = TmpAtt_nb
		use_info = (TmpAtt_nb = 0)
		If TmpAtt_nb = 1 Then
			If TmpAtt_info(iCrsTmP).att_num = 0 Then
				TmpAtt_info(iCrsTmP).att_num = 1
			End If
		End If
		
		If TmpAtt_info(iCrsTmP).noe_X <> -2147484.0! And TmpAtt_info(iCrsTmP).noe_X <> 0 Then
			use_info = True
		End If
        If TmpAtt_info(iCrsTmP).noe_Y <> -2147484.0! And TmpAtt_info(iCrsTmP).noe_Y <> 0 Then
            use_info = True
        End If
        If TmpAtt_info(iCrsTmP).noe_Z <> -2147484.0! And TmpAtt_info(iCrsTmP).noe_Z <> 0 Then
            use_info = True
        End If
		
		If TmpAtt_info(iCrsTmP).noe_num <> 0 Then use_info = True
		If TmpAtt_info(iCrsTmP).noe_nom > "" Then use_info = True
		If TmpAtt_info(iCrsTmP).noe_titre > "" Then use_info = True
		
		If TmpAtt_info(iCrsTmP).bar(1).num <> 0 Then use_info = True
		If TmpAtt_info(iCrsTmP).bar(1).GRP <> 0 Then use_info = True
		
        ' The new entry's number follows the previous one. Example: with 3 entries where entry 3
        ' has att_num 7, entry 4 gets att_num 8 and is displayed. If entry 3 is empty, the form
        ' shows entry 3 and message 27 instead.
        If use_info Then
            TmpAtt_nb = TmpAtt_nb + 1
            If TmpAtt_nb = 1 Then
                TmpAtt_info(TmpAtt_nb).att_num = 1
            Else
                TmpAtt_info(TmpAtt_nb).att_num = TmpAtt_info(TmpAtt_nb - 1).att_num + 1
            End If
            TmpAtt_nu = TmpAtt_nb
            TmpAtt_Affi()
        Else
            TmpAtt_nu = TmpAtt_nb
            TmpAtt_Affi()
            affmsg(27, "")
        End If
	End Sub
	
	''' <summary>
	''' Writes buffer entries 1..TmpAtt_nb into ATT_info and sets nbAtt. Global entries beyond the
	''' new count are left untouched.
	''' </summary>
	Public Sub TMP_2_info()
		Dim iAtt, iCrs As Short
		nbAtt = TmpAtt_nb
		For iAtt = 1 To nbAtt
			With ATT_info(iAtt)
				.att_num = TmpAtt_info(iAtt).att_num
                .noe_Y = TmpAtt_info(iAtt).noe_Y
                .noe_X = TmpAtt_info(iAtt).noe_X
                .noe_Z = TmpAtt_info(iAtt).noe_Z
                .noe_num = TmpAtt_info(iAtt).noe_num
                .noe_nom = TmpAtt_info(iAtt).noe_nom
                .noe_titre = TmpAtt_info(iAtt).noe_titre
                For iCrs = 1 To 4
                    .bar(iCrs) = TmpAtt_info(iAtt).bar(iCrs)
                Next iCrs
                For iCrs = 1 To 2
                    .bar0(iCrs) = TmpAtt_info(iAtt).bar0(iCrs)
                Next iCrs
            End With
		Next iAtt
	End Sub
	
	''' <summary>
	''' Loads ATT_info entries 1..nbAtt into the buffer and resets the count. Buffer slots past
	''' nbAtt keep whatever they held.
	''' </summary>
	Public Sub info_2_TMP()
		Dim iAtt, iCrs As Short
		TmpAtt_nb = nbAtt
		For iAtt = 1 To nbAtt
			With TmpAtt_info(iAtt)
				.att_num = ATT_info(iAtt).att_num
                .noe_Y = ATT_info(iAtt).noe_Y
                .noe_X = ATT_info(iAtt).noe_X
                .noe_Z = ATT_info(iAtt).noe_Z
                .noe_num = ATT_info(iAtt).noe_num
                .noe_nom = ATT_info(iAtt).noe_nom
                .noe_titre = ATT_info(iAtt).noe_titre
                For iCrs = 1 To 4
                    .bar(iCrs) = ATT_info(iAtt).bar(iCrs)
                Next iCrs
                For iCrs = 1 To 2
                    .bar0(iCrs) = ATT_info(iAtt).bar0(iCrs)
                Next iCrs
            End With
		Next iAtt
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
End Class
