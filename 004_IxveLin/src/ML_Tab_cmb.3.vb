' Holds the table form for the combination list: it turns menu, toolbar, keyboard and mouse events
' into command strings for xcmd, and edits the BAR and DEP flags of the selected rows. Each
' ListView row's text is read with Val as a combination number, which indexes cmb_tab and cmb_cmn,
' so the list and those arrays must stay in step. DerCmb holds the last clicked row and
' DerButtonMouse the last mouse button; the Return key, double-click and the Excel button read
' them. Load builds the toolbar and colour menus for the current rac and then sends "INIT".
Option Strict Off
Option Explicit On

Partial Friend Class ML_Tab_cmb
    Inherits System.Windows.Forms.Form

#Region "SELEC BAR/DEP"
	''' <summary>
	''' Sets or clears flag families on every selected row whose number is above zero, then redraws
	''' only if at least one value actually changed. c is searched for "BAR.CM", "BAR.CB", "BAR.BA",
	''' "DEP.V_", "DEP.T_", "DEP.E_" and "DEP.S_". "BAR.TOUT" selects all three BAR flags, while
	''' "DEP.TOUT" selects only V and T, so E and S change only when named. Example: c =
	''' "SELEC_DEP.TOUT_OUI" with flag True sets DEPv and DEPt and leaves DEPe and DEPs as they
	''' were.
	''' </summary>
	Sub selec_Flags(ByRef c As String, ByRef flag As Boolean)
	    Dim changeflag As Boolean, ok As Boolean, recalcul As Boolean, flg_cas As Boolean = False, iT As Boolean, iV As Boolean, [iS] As Boolean
        Dim sel_BAR_CM As Boolean, sel_BAR_CB As Boolean, sel_BAR_BA As Boolean, sel_DEP_V As Boolean, sel_DEP_T As Boolean, sel_DEP_E As Boolean, sel_DEP_S As Boolean, k As Short, i As Int16
        Dim lvItm As ListViewItem

		' InStr returns 0 when the text is absent, so each test is True when the substring appears
		' anywhere in c. The underscore in "DEP.V_" matches command strings such as
		' "SELEC_DEP.V_OUI".
		sel_BAR_CM = InStr(c, "BAR.CM") > 0 Or InStr(c, "BAR.TOUT") > 0
		sel_BAR_CB = InStr(c, "BAR.CB") > 0 Or InStr(c, "BAR.TOUT") > 0
		sel_BAR_BA = InStr(c, "BAR.BA") > 0 Or InStr(c, "BAR.TOUT") > 0
		sel_DEP_V = InStr(c, "DEP.V_") > 0 Or InStr(c, "DEP.TOUT") > 0
		sel_DEP_T = InStr(c, "DEP.T_") > 0 Or InStr(c, "DEP.TOUT") > 0
        sel_DEP_E = InStr(c, "DEP.E_") > 0
        sel_DEP_S = InStr(c, "DEP.S_") > 0

        recalcul = False
        flg_cas = False

        With ListView1
            ' ListView items are zero-based, so k runs from 1 to Count and the item is read at k -
            ' 1.
            For k = 1 To .Items.Count
                With .Items(k - 1)
                    ' Val turns the row text into the index into cmb_tab; text that does not start
                    ' with a number gives 0, and the i > 0 test skips such rows.
                    i = Val(.Text)
                    If .Selected And i > 0 Then
                        ' First pass over the row: only detects whether any chosen flag differs
                        ' from the target value, without writing anything yet.
                        changeflag = False
                        With cmb_tab(i)
                            If sel_BAR_CM And .BARcm <> flag Then changeflag = True
                            If sel_BAR_CB And .BARcb <> flag Then changeflag = True
                            If sel_BAR_BA And .BARba <> flag Then changeflag = True
                            If sel_DEP_V And .DEPv <> flag Then changeflag = True
                            If sel_DEP_T And .DEPt <> flag Then changeflag = True
                            If sel_DEP_E And .DEPe <> flag Then changeflag = True
                            If sel_DEP_S And .DEPs <> flag Then changeflag = True
                        End With
                        If changeflag Then
                            recalcul = True
                            ' In the ML case with sys(20) = 1, mllectu runs before this row's
                            ' flags are written, once for each row that changes. flg_cas records
                            ' that a recalculation is needed later.
                            If sys(20) = 1 And rac = "ML" Then             'flag réponse identique! pas de calcul!
                                mllectu() : flg_cas = True
                            End If
                            ' Second pass: writes only the flags that differ, so flags already at
                            ' the target value are not assigned again.
                            With cmb_tab(i)
                                If sel_BAR_CM And .BARcm <> flag Then .BARcm = flag
                                If sel_BAR_CB And .BARcb <> flag Then .BARcb = flag
                                If sel_BAR_BA And .BARba <> flag Then .BARba = flag
                                If sel_DEP_V And .DEPv <> flag Then .DEPv = flag
                                If sel_DEP_T And .DEPt <> flag Then .DEPt = flag
                                If sel_DEP_E And .DEPe <> flag Then .DEPe = flag
                                If sel_DEP_S And .DEPs <> flag Then .DEPs = flag
                            End With
                        End If
                    End If
                End With
            Next
        End With

		' When nothing changed, nothing is recalculated or redrawn. Otherwise calcul runs only if
		' flg_cas was set, and the table and drawing are always refreshed.
		If recalcul Then
            If flg_cas Then     'flag réponse identique! pas de calcul!
                calcul(False, False)             'lance les calculs eventuels
            End If
            Aff_TabCmb()
            redess()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Copies each row's ListView selection into cmb_cmn(...).selec_tmp, keyed by the number in the
    ''' row text; rows whose number is 0 or less are skipped. Both arguments are ByRef and serve as
    ''' loop variables, so on return the caller's i is Count + 1 and nucmb holds the last row's
    ''' number.
    ''' </summary>
    Sub selec_tmp(ByRef i As Int32, ByRef nucmb As Int32)
		With ListView1
			For i = 1 To .Items.Count
				With .Items(i - 1)
					nucmb = Val(.Text)
					If nucmb > 0 Then
						cmb_cmn(nucmb).selec_tmp = .Selected
					End If
				End With
			Next 
		End With
	End Sub
	
	Private Sub ML_Tab_cmb_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Return (13) and Keys.Escape (27) equal the ASCII codes of those characters, so the
        ' key character can be compared with them directly. Return opens the row stored in DerCmb
        ' for editing, and Escape closes the form.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : xcmd("MODIFIER." & DerCmb)
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
        ' The character is written back unchanged; the key is marked handled only when its code is
        ' zero.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	''' <summary>
	''' Each menu handler from here on forwards one fixed command string to xcmd. The SELEC_ strings
	''' contain the same BAR.xx and DEP.x_ substrings that selec_Flags searches for, with a closing
	''' OUI or NON.
	''' </summary>
	Public Sub mnuAJCMB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAJCMB.Click
		imgNOUVEAU_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuCmb_CM66_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCmb_CM66.Click
		xcmd("GEN_CMBRDM_CM66")
	End Sub
	
	Public Sub mnuGCMB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGCMB.Click
		xcmd("GCMB")
	End Sub
	
	Public Sub mnuGCmbRDM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGCmbRDM.Click
		xcmd("CMB")
	End Sub
	
	Public Sub mnuGen_CmbEx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen_CmbEx.Click
		xcmd("GEN_CMBRDM.EX")
	End Sub
	
	Public Sub mnuGen_CmbNewmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen_CmbNewmark.Click
		xcmd("GEN_CMBRDM.NEWMARK")
	End Sub
	
	Public Sub mnuGen_RecupCmbAuto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen_RecupCmbAuto.Click
		xcmd("RECUP.CMBAUTO")
	End Sub
	
	Public Sub mnuLiaisonAuto_off_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLiaisonAuto_off.Click
		xcmd("CMB_PERSO.LIA_AUTO.OFF")
	End Sub
	
	Public Sub mnuLiaisonAuto_on_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLiaisonAuto_on.Click
		xcmd("CMB_PERSO.LIA_AUTO.ON")
	End Sub
	
	Public Sub mnuLoadAssCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoadAssCmb.Click
		xcmd("OUVRIR_MLC")
	End Sub
	
	Public Sub mnuLoadFicCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoadFicCmb.Click
		xcmd("CHARGER_CMB")
	End Sub
	
	Public Sub mnuSel_BARcm_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARcm_OUI.Click
		xcmd("SELEC_BAR.CM_OUI")
	End Sub
	
	Public Sub mnuSel_BARba_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARba_OUI.Click
		xcmd("SELEC_BAR.BA_OUI")
	End Sub
	
	Public Sub mnuSel_BARcb_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARcb_OUI.Click
		xcmd("SELEC_BAR.CB_OUI")
	End Sub
	
	Public Sub mnuSel_BARtout_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARtout_OUI.Click
		xcmd("SELEC_BAR.TOUT_OUI")
	End Sub
	
	Public Sub mnuSel_BARcm_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARcm_NON.Click
		xcmd("SELEC_BAR.CM_NON")
	End Sub
	
	Public Sub mnuSel_BARba_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARba_NON.Click
		xcmd("SELEC_BAR.BA_NON")
	End Sub
	
	Public Sub mnuSel_BARcb_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARcb_NON.Click
		xcmd("SELEC_BAR.CB_NON")
	End Sub
	
	Public Sub mnuSel_BARtout_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_BARtout_NON.Click
		xcmd("SELEC_BAR.TOUT_NON")
	End Sub
	
	Public Sub mnuSel_DEPe_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPe_NON.Click
		xcmd("SELEC_DEP.E_NON")
	End Sub
	
	Public Sub mnuSel_DEPe_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPe_OUI.Click
		xcmd("SELEC_DEP.E_OUI")
	End Sub
	
	Public Sub mnuSel_DEPs_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPs_NON.Click
		xcmd("SELEC_DEP.S_NON")
	End Sub
	
	Public Sub mnuSel_DEPs_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPs_OUI.Click
		xcmd("SELEC_DEP.S_OUI")
	End Sub
	
	Public Sub mnuSel_DEPV_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPv_OUI.Click
		xcmd("SELEC_DEP.V_OUI")
	End Sub
	
	Public Sub mnuSel_DEPV_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPv_NON.Click
		xcmd("SELEC_DEP.V_NON")
	End Sub
	
	Public Sub mnuSel_DEPT_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPt_OUI.Click
		xcmd("SELEC_DEP.T_OUI")
	End Sub
	
	Public Sub mnuSel_DEPT_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPt_NON.Click
		xcmd("SELEC_DEP.T_NON")
	End Sub
	
	Public Sub mnuSel_DEPtout_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPtout_OUI.Click
		xcmd("SELEC_DEP.TOUT_OUI")
	End Sub
	
	Public Sub mnuSel_DEPtout_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_DEPtout_NON.Click
		xcmd("SELEC_DEP.TOUT_NON")
	End Sub
	
	''' <summary>
	''' mnuSel_Suppr and mnuSupprimerSelec both reuse the toolbar delete handler, so both run the
	''' same deletion of the selected rows.
	''' </summary>
	Public Sub mnuSel_Suppr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Suppr.Click
		imgSUPPRIMER_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuSELEC_Modifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_Modifier.Click
		xcmd("SELEC_MODIF")
	End Sub
	
	Public Sub mnuSELEC_NomNum_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_NomNum.Click
		xcmd("SELEC_NOM.NUM")
	End Sub
	
	Public Sub mnuSelec_Sauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_Sauver.Click
		xcmd("SELEC_SAUVER")
	End Sub
	
	Public Sub mnuSelec_Tracer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_Tracer.Click
		xcmd("SEQ.TRACAGE_CMB.SELEC")
	End Sub
	
	Public Sub mnuSupprimerSelec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupprimerSelec.Click
		imgSUPPRIMER_Click(eventSender, eventArgs)
	End Sub
	
	''' <summary>
	''' The TOUT_ strings mirror the SELEC_ ones above, differing only in that prefix.
	''' </summary>
	Public Sub mnuTout_BARcm_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARcm_OUI.Click
		xcmd("TOUT_BAR.CM_OUI")
	End Sub
	
	Public Sub mnuTout_BARba_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARba_OUI.Click
		xcmd("TOUT_BAR.BA_OUI")
	End Sub
	
	Public Sub mnuTout_BARcb_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARcb_OUI.Click
		xcmd("TOUT_BAR.CB_OUI")
	End Sub
	
	Public Sub mnuTout_BARtout_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARtout_OUI.Click
		xcmd("TOUT_BAR.TOUT_OUI")
	End Sub
	
	Public Sub mnuTout_BARcm_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARcm_NON.Click
		xcmd("TOUT_BAR.CM_NON")
	End Sub
	
	Public Sub mnuTout_BARba_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARba_NON.Click
		xcmd("TOUT_BAR.BA_NON")
	End Sub
	
	Public Sub mnuTout_BARcb_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARcb_NON.Click
		xcmd("TOUT_BAR.CB_NON")
	End Sub
	
	Public Sub mnuTout_BARtout_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_BARtout_NON.Click
		xcmd("TOUT_BAR.TOUT_NON")
	End Sub
	
	Public Sub mnuTout_DEPe_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPe_NON.Click
		xcmd("TOUT_DEP.E_NON")
	End Sub
	
	Public Sub mnuTout_DEPe_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPe_OUI.Click
		xcmd("TOUT_DEP.E_OUI")
	End Sub
	
	Public Sub mnuTout_DEPs_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPs_NON.Click
		xcmd("TOUT_DEP.S_NON")
	End Sub
	
	Public Sub mnuTout_DEPs_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPs_OUI.Click
		xcmd("TOUT_DEP.S_OUI")
	End Sub
	
	Public Sub mnuTout_DEPV_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPv_OUI.Click
		xcmd("TOUT_DEP.V_OUI")
	End Sub
	
	Public Sub mnuTout_DEPV_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPv_NON.Click
		xcmd("TOUT_DEP.V_NON")
	End Sub
	
	Public Sub mnuTout_DEPT_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPt_OUI.Click
		xcmd("TOUT_DEP.T_OUI")
	End Sub
	
	Public Sub mnuTout_DEPT_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPt_NON.Click
		xcmd("TOUT_DEP.T_NON")
	End Sub
	
	Public Sub mnuTout_DEPtout_OUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPtout_OUI.Click
		xcmd("TOUT_DEP.TOUT_OUI")
	End Sub
	
	Public Sub mnuTout_DEPtout_NON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_DEPtout_NON.Click
		xcmd("TOUT_DEP.TOUT_NON")
	End Sub
	
	''' <summary>
	''' mnuSupprimerTout and mnuToutSupprimer send the same "SUPPRIMER_TOUT" command.
	''' </summary>
	Public Sub mnuSupprimerTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupprimerTout.Click
		xcmd("SUPPRIMER_TOUT")
	End Sub
	
	Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
		xcmd("AIDE_GEN_TABLE")
	End Sub
	
	Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
		xcmd("AJ_NDC")
	End Sub
	
	Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
		xcmd("PROP_TAB")
	End Sub
	
	Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
		' Integer division by &H100000 maps the MouseButtons values to small codes: Left
		' (&H100000) gives 1, Right (&H200000) gives 2 and Middle (&H400000) gives 4. WinForms
		' raises MouseDown before Click, so Click handlers can read the stored button.
		Dim Button As Short = eventArgs.Button \ &H100000
		
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		' Table_kEDIT is a shared command value, so this button runs the same edit command as the
		' other table forms.
		xcmd(Table_kEDIT)
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR)
    End Sub

    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub


    ''' <summary>
    ''' Load order matters: the case data and Cmb table are prepared first, then the form is
    ''' registered, the toolbar built, "INIT" sent, and finally the colour menus and visibility
    ''' flags are set.
    ''' </summary>
    Private Sub ML_Tab_cmb_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' SelCas is copied into sel_tmp, so whatever DecompLineInput does to its argument leaves
        ' SelCas as it was.
        Dim i As Integer, sel_tmp As String = SelCas, s As String = " "
        Dim js As Short, Ja As Short, bSauve As Boolean

        DecompLineInput(sel_tmp, s)
        For i = 1 To xi
            listokc(i, Selec)
        Next i

        Select Case rac
            Case "BL"
                ' For BL, a case count of zero is replaced by 80 before Ini_Cmb_Tab runs.
                If nbcas = 0 Then nbcas = 80
            Case "JV" : JV_IniCas()
        End Select

        Ini_Cmb_Tab()

        ' Table_Objet and table_obj are set before Tables_IniForm(Me), which receives this form
        ' once both values are in place.
        Table_Objet = -599
        table_obj = "CMB"
        Tables_IniForm(Me)

        TabForm_Resize(Me, ListView1, ImgQuitter)

        With ICO
            ' Outside BL, bSauve is always True. In BL it is True when assUTI is empty or
            ' BL_Lock_ValPTQ is False, and it then controls both imgPROP and the add and load
            ' buttons.
            If rac <> "BL" Then
                barOutilsAjout(imgVALIDER, .imgVALIDER, True, "Afficher les combinaisons perso sélectionnés")
                bSauve = True
            Else
                bSauve = assUTI = "" Or Not BL_Lock_ValPTQ
            End If

            imgPROP.Visible = bSauve

            If bSauve Then

                barOutilsAjout(imgNOUVEAU, .imgPLUS, True, "")
                barOutilsAjout(imgOUVRIR_MLC, .imgRUNMACRO, True, "Charger/Assistants de Combinaisons")
                barOutilsAjout(imgOUVRIR_CMB, .imgOUVRIR, False, "Charger/Fichiers de Combinaisons")
            End If
            ' The trace button is added in every case, but its visibility is reset further down.
            barOutilsAjout(imgTRACER, ICO.imgTRACER, True, "Tracer pour chaque combinaison sélectionnée")
        End With

        xcmd("INIT")

        ' js and Ja start at 0 and each AjMnu_C call advances them, so every basic colour gets the
        ' next slot in both colour menus.
        For i = 1 To nBasicColors
            AjMnu_C(js, Ja, BasicColors(i))
        Next i

        ' With Option Strict Off, a Boolean stored in an Integer becomes -1 for True and 0 for
        ' False. Assigning it to Visible turns any nonzero value back into True.
        i = rac <> "BL"
        mnuEdit.Visible = i
        imgTRACER.Visible = i

        i = rac = "ML"
        mnuSelec_Cmb2CasELU.Visible = i
        mnuSelec_ImperfectionsColumns.Visible = i
    End Sub

    ''' <summary>
    ''' The OLE colour integer serves both to look up the menu caption and as the command suffix.
    ''' ToOle stores colours as BGR, so Color.Red gives 255 and the commands "SEL_C255" and
    ''' "ALL_C255".
    ''' </summary>
    Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As System.Drawing.Color)
        Dim oleC As Integer = System.Drawing.ColorTranslator.ToOle(c)
        Dim s1 As String = Color_2_name(oleC)
        Aj_MnuSel_C(js, s1, "SEL_C" & oleC)
        Aj_MnuAll_C(ja, s1, "ALL_C" & oleC)
    End Sub
	
	''' <summary>
	''' i is the next free index in mnusALL_COLOR and is incremented after the item is created, so
	''' the caller's counter always points at the next empty slot.
	''' </summary>
	Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
		createFormMenuItems(mnusALL_COLOR, i, caption, COMMANDE, 0)
		i = i + 1
    End Sub
	
	''' <summary>
	''' Same pattern as Aj_MnuAll_C, but filling mnusSEL_COLOR with its own counter.
	''' </summary>
	Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
		createFormMenuItems(mnusSEL_COLOR, i, caption, COMMANDE, 0)
		i = i + 1
    End Sub
	
	''' <summary>
	''' Despite its name, this handler is bound to the header's Leave event, so it runs when focus
	''' leaves ICmbHeader.
	''' </summary>
	Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
		Table_OnClick_ICmbHeader(ICmbHeader)
	End Sub
	
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' DerCmb is 0 until a row with a numeric text has been clicked, so a double-click before
        ' that sends no command.
        If DerCmb > 0 Then xcmd("MODIFIER." & DerCmb)
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' FocusedItem is reached through late binding on the untyped sender, which Option Strict
        ' Off allows. Val turns its text into the row number, and "INIT" then refreshes the form
        ' for that row.
        DerCmb = Val(sender.FocusedItem.Text)
        xcmd("INIT")
    End Sub


    Private Sub ML_Tab_cmb_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            ' Delete sends "SUPPRIMER"; every other key passes through unhandled here.
            Case System.Windows.Forms.Keys.Delete : xcmd("SUPPRIMER")
        End Select
    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' DerButtonMouse was stored by imgEXCEL_MouseDown just before this Click. A right click
        ' runs ExportExcel_CHG, and any other button sends the "EXCEL" command.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            xcmd("EXCEL")
        End If
    End Sub

    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ' Runs on every mouse move over the button, not once on entry.
        ExportExcel_MSG()
    End Sub

    Public Sub mnuTOUT_NomNum_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTOUT_NomNum.Click
        xcmd("TOUT_NOM.NUM")
    End Sub

    Public Sub mnuTout_Sauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_Sauver.Click
        xcmd("TOUT_SAUVER")
    End Sub

    Public Sub mnuTout_tracer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_tracer.Click
        xcmd("SEQ.TRACAGE_CMB")
    End Sub

    Public Sub mnuToutModifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutModifier.Click
        xcmd("TOUT_MODIF")
    End Sub

    Public Sub mnuToutSupprimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutSupprimer.Click
        xcmd("SUPPRIMER_TOUT")
    End Sub

    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        ' Like the edit and print buttons, this sends a shared command value; its MouseDown
        ' handler records the button first.
        xcmd(TABLE_imgFTR_activer_Click)
    End Sub

    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
        xcmd("SELECTION_TOUT")
    End Sub

    Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
        xcmd("INVERSER_SELECTION")
    End Sub

    Public Sub mnuTriCmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTriCmb.Click
        xcmd("TRI.CMB")
    End Sub

    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        ' IsInitializing blocks the handler while the form is being set up, so setting the
        ' checkbox's starting state does not trigger Table_chkRTF_Click.
        If IsInitializing Then Exit Sub
        Table_chkRTF_Click(Me)
    End Sub

    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
End Class
