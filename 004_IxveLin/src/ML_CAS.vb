' Dialog that edits the properties of one load case, the one numbered nucasMODIF, and creates it
' when that number equals nbcas + 1. Load fills every list and selects the values stored in ncas,
' tcas, nat and cha_tab, while the change handlers only adjust which controls are shown and log
' each choice. Every closing path goes through xcmd: validate, next and previous run Lire, which
' checks the inputs, writes back only the fields that differ and flags each change with
' DonModif(-1). xcmd then sets ML_retour so the caller knows how the form ended. Activated passes
' commands read by saisieDon through the same handlers and stops once one of them closes the form.
Option Strict Off
Option Explicit On
Friend Class ML_CAS
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True by xcmd only when a command closes the form, so the Activated loop stops instead of
    ''' working on a closed form.
    ''' </summary>
    Dim ExitSub As Boolean
    ''' <summary>
    ''' When True, the check box and case type handlers return at once without logging or touching
    ''' other controls.
    ''' </summary>
    Dim IsInitializing As Boolean

	Private Sub chkACTIV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkACTIV.CheckStateChanged
        If IsInitializing Then Exit Sub
        COMMUN.hisCHK(chkACTIV)
	End Sub
	
	''' <summary>
	''' Returns True when an input fails its check (name test or a phi coefficient outside 0..1),
	''' and xcmd then keeps the form open. Otherwise it falls through and returns False after
	''' storing every changed field into the case arrays.
	''' </summary>
	Private Function Lire() As Boolean
        Dim c As e_CaseType
        Dim LPhi As Single
        Dim Tmp0 As Single
        Dim CodClimatique As Single
        Dim Sauaut As Boolean
        Dim REL As String
        Dim Nvp As Single, NvA0 As Single, NvA1 As Single, NvA2 As Single
        Dim ModOrig As Single, ModCas As Single
        Dim ac As String
        Dim NvTitre As String, na1 As String
        Dim LNa As Boolean, ModifDON As Boolean
        Dim NuOrig As Short
        Dim SAV1 As Boolean
        Dim NoTitreErr As Short
        Dim i As Short 'compteur cas
        Dim PsiAuto As Boolean

        Dim RF_Phi As Single 'coef partiel / resistance
        Dim EC8_PHImode As e_EC8_coefPHI_mode
        Dim EC8_PHI_fixed As Single

        ' With saving accepted and the ML context active, the data are reread before the edit and
        ' calculML runs once every field has been stored, so the edit is bracketed by both calls.
        SAV1 = (sys(20) = 1) 'on accepte la sauvegarde
        'on veut sauvegarder le cas
        If SAV1 And rac = "ML" Then
            mllectu() 'on relit ML
        End If
        ModifDON = False

        '== Titre du cas
        na1 = Trim(txtNom.Text)
        ' A blank name skips the name test; the blank name is still compared and stored further
        ' down.
        If na1 > "" Then
            If ertestNomCas(na1, nucasMODIF, False) Then Return True
        End If

        '== type de cas :
        c = CMB_ItemData(cmbType)

        '== coef partiel PHI PS92

        RF_Phi = caltxt(txt_PS92_CoefPHI.Text, True, False)
        ' This coefficient is checked only where its text box can be shown (ML context, EX1 or EX2
        ' types), so a hidden value is stored without a range check. For example, 1.2 is rejected
        ' and focus returns to the box.
        If rac = "ML" And (c = e_CaseType.EX1 Or c = e_CaseType.EX2) Then
            If RF_Phi < 0 Or RF_Phi > 1 Then
                affmsg(-578, "", "", "", "")
                txt_PS92_CoefPHI.Focus()
                Return True
            End If
        End If

        '== mode de calcul de phi pour EC8
        EC8_PHImode = cmb_EC8_coefPHI.SelectedIndex

        EC8_PHI_fixed = caltxt(txt_EC8_coefPHI, True, False)

        ' The fixed EC8 value matters only in the imposed mode, so it is range-checked and later
        ' stored only in that mode.
        If EC8_PHImode = e_EC8_coefPHI_mode.imposed Then
            If EC8_PHI_fixed < 0 Or EC8_PHI_fixed > 1 Then
                affmsg(-578, "", "", "", "")
                txt_EC8_coefPHI.Focus()
                Return True
            End If
        End If

        'enregistrement des cas
        If nucasMODIF = nbcas + 1 Then
            'autosav : memorise les modifs de cas avant creation du cas et le cas lui meme
            autosav("Création cas " & nucasMODIF, "", "", "")
            ' A new case is counted only after the snapshot, so autosav records the state from
            ' before the case existed.
            nbcas = nbcas + 1
        Else
            autosav("Modif Propriétés du cas " & nucasMODIF, "", "", "")
        End If

        '== Titre
        NvTitre = tcas(nucasMODIF)
        ' Any non-zero CheckState makes this the active case. Unchecking clears the active case
        ' only if it was this one, and neither change sets the changed flag.
        If chkACTIV.CheckState Then
            NuCasActif = nucasMODIF
        ElseIf NuCasActif = nucasMODIF Then
            NuCasActif = 0
        End If

        ' Changed flag for the whole read: 0 while nothing differs, and -1 as soon as any stored
        ' value is replaced.
        NoTitreErr = 0
        If txtTitre.Text <> NvTitre Then
            tcas(nucasMODIF) = txtTitre.Text
            DonModif(-1)
            NoTitreErr = -1
        End If
        ' c was read from the type list before anything was stored, so the psi logic below already
        ' sees the new type.
        If c <> nat(nucasMODIF) Then
            nat(nucasMODIF) = c
            DonModif(-1)
            NoTitreErr = -1
        End If

        If na1 <> ncas(nucasMODIF) Then
            ncas(nucasMODIF) = na1
            NoTitreErr = -1
            DonModif(-1)
        End If

        ' The remaining properties are written field by field into this case's record; GetItemData
        ' updates its field only when the selected item data differs.
        With cha_tab(nucasMODIF)

            '== PHI partial coef
            If RF_Phi <> .phi Then
                .phi = RF_Phi
                NoTitreErr = -1
                DonModif(-1)
            End If

            '== seismic direction
            GetItemData(cmbDIR, .dir, NoTitreErr)

            '== wind load multiplier selection
            GetItemData(cmb_WindType, .WType, NoTitreErr)

            '== climatic code
            GetItemData(cmb_ClimaticCode, .ClimaticCode, NoTitreErr)

            '== climatic appendix used for combinations (french national appendix ...)
            GetItemData(cmb_ClimaticAppendix, .EC1_NA, NoTitreErr)

            '== temperature type (initial , variable )
            GetItemData(cmb_TType, .TempType, NoTitreErr)

            '== permanent type (main, auxiliary )
            GetItemData(cmb_PermType, .PermType, NoTitreErr)

            '== accident type 
            GetItemData(cmb_AccType, .AccType, NoTitreErr)

            '== mode de determination de Phi pour EC8

            If EC8_PHImode <> .EC8_PHImode Then
                .EC8_PHImode = EC8_PHImode
                NoTitreErr = -1
                DonModif(-1)
            End If

            '== valeur de phi fixee par user (le cas echeant)
            If EC8_PHImode = e_EC8_coefPHI_mode.imposed Then
                If EC8_PHI_fixed <> .EC8_coefPHI_fixed Then
                    .EC8_coefPHI_fixed = EC8_PHI_fixed
                    NoTitreErr = -1
                    DonModif(-1)
                End If
            End If

            '== Qtype
            PsiAuto = False
            ' For EX1 and EX2, a Qtype other than Autres fixes psi0..psi2 from Qtype2psi, and the
            ' psi text boxes are then ignored through PsiAuto.
            Select Case nat(nucasMODIF)
                Case e_CaseType.EX2, e_CaseType.EX1
                    Dim LTemp As Single
                    LTemp = CMB_ItemData(Cmb_Qtype)
                    If LTemp = e_QType.Autres Then
                        If LTemp <> .Qtype Then
                            .Qtype = LTemp
                            DonModif(-1)
                            NoTitreErr = -1
                        End If
                    Else
                        ' The defaults are computed for the Qtype already stored, so stored psi
                        ' values that no longer match them are rewritten even when the Qtype
                        ' itself is unchanged.
                        Qtype2psi(.Qtype, Tmp0, NvA1, NvA2)
                        If LTemp <> .Qtype Or Tmp0 <> .psi0 Or NvA1 <> .psi1 Or NvA2 <> .psi2 Then
                            .Qtype = LTemp
                            ' The new Qtype's psi values are written straight into the record.
                            Qtype2psi(.Qtype, .psi0, .psi1, .psi2)
                            DonModif(-1)
                            NoTitreErr = -1
                        End If
                        PsiAuto = True
                    End If

            End Select

            ' Every other type, and Autres, takes psi0..psi2 from the text boxes.
            If Not PsiAuto Then
                '== psi0
                NvA0 = caltxt(txt_PSI0.Text, True, False)
                If NvA0 <> .psi0 Then
                    .psi0 = NvA0
                    DonModif(-1)
                    NoTitreErr = -1
                End If

                '== psi1
                NvA1 = caltxt(txt_PSI1.Text, True, False)
                If NvA1 <> .psi1 Then
                    .psi1 = NvA1
                    DonModif(-1)
                    NoTitreErr = -1
                End If

                '== psi2
                NvA2 = caltxt(txt_PSI2.Text, True, False)
                If NvA2 <> .psi2 Then
                    .psi2 = NvA2
                    DonModif(-1)
                    NoTitreErr = -1
                End If
            End If
        End With

        Dim LCA As Short

        LCA = 0
        ' The origin choice is packed into one signed number. Mode 0 stores minus the combination
        ' number (row index 2 gives -3), mode 1 stores 0, and mode 2 stores the load case number
        ' (row index 4 gives 5). An empty selection in either list gives 0, the same as mode 1.
        Select Case cmb_OriginMode.SelectedIndex
            Case 0 '== same loadCase

                LCA = -(cmb_Origin_Combination.SelectedIndex + 1)
            Case 1 '== same results
                LCA = 0
            Case 2 '== same load and results
                LCA = cmb_Origin_Loadcase.SelectedIndex + 1

        End Select

        If LCA <> cha_tab(nucasMODIF).nucasINI Then
            cha_tab(nucasMODIF).nucasINI = LCA
            DonModif(-1)
            NoTitreErr = -1
        End If

        '== la couleur
        ModCas = System.Drawing.ColorTranslator.ToOle(lbl_COLOR.BackColor)
        If ModCas <> cha_tab(nucasMODIF).Color Then
            cha_tab(nucasMODIF).Color = ModCas
            DonModif(-1)
            NoTitreErr = -1
        End If


        If SAV1 And rac = "ML" Then calculML(False, False, False)

        ' NoTitreErr is only 0 or -1, so the bitwise Not yields True only when nothing changed. In
        ' that case the snapshot is dropped and nucasMODIF is cleared.
        If Not NoTitreErr Then
            nucasMODIF = 0
            AutoSavAnnule()
        End If

    End Function

    ''' <summary>
    ''' Runs one named command, from a button, a key or the Activated loop. Each closing branch sets
    ''' ML_retour: 0 cancel, -1 validate, 2 next, 1 previous.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)

        Dim Rep As Short

        hisActivControl(Me)

        his("CMD " & c, False, False)
        ' Reset on every call, so only a branch that actually closes the form leaves it True.
        ExitSub = False

        Select Case c

            Case "COULEUR" '== definition de la couleur
                ' The dialog starts on the label's current color, and the label takes whatever
                ' color the dialog holds afterwards.
                With diaCOLORColor
                    .Color = lbl_COLOR.BackColor
                    .ShowDialog()
                    lbl_COLOR.BackColor = .Color
                End With

            Case "AIDE"
                CHM("PROP_CAS", "")

            Case "SEISME"  'ouvre la fiche des donnees sismiques

                ' The seismic data form opens only in the ML context, the same condition under
                ' which its button is shown.
                If rac = "ML" Then
                    MP_SIS.ShowDialog()
                End If

            Case "QUITTER"
                ' Cancelling clears nucasMODIF without calling Lire, so no array is written and no
                ' snapshot is taken.
                ML_retour = 0 'annulation
                nucasMODIF = 0
                Me.Close()
                ExitSub = True

            Case "VALIDER"
                ' When Lire reports an input error the form stays open and ExitSub stays False.
                If Lire() Then Exit Sub 'erreur de titre ou période
                ML_retour = -1
                Me.Close()
                ExitSub = True

            Case "SUIVANT"
                If Lire() Then Exit Sub
                ML_retour = 2
                Me.Close()
                ExitSub = True

            Case "PRECEDENT"
                If Lire() Then Exit Sub
                ML_retour = 1
                Me.Close()
                ExitSub = True

        End Select

    End Sub
	
	Private Sub cmdDonSismiq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDonSismiq.Click
		xcmd("SEISME")
	End Sub
	
    ''' <summary>
    ''' Reads commands with saisieDon while NbNivmac is positive. Each command with xi &gt; 0 is
    ''' sent by its first keyword to the check box, combo, text or command handlers, and any other
    ''' keyword goes to ML_CMD.cmdcmn.
    ''' </summary>
    Private Sub ML_CAS_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Cmdc As String
        xaX = 1000
        ML_CMD.inisaisie()
        While NbNivmac > 0
            saisieDon(False)
            If xi > 0 Then

                Select Case xac(1)

                    Case "CHK"

                        chk_activate(Me)

                    Case "CMB"

                        cmb_activate(Me)

                    Case "TXT"

                        Select Case xac(2)

                            ' The title text box is filled through I_txtline rather than the
                            ' generic text handler.
                            Case "TITRE"

                                I_txtline(txtTitre)

                            Case Else

                                txt_activate(Me)

                        End Select

                    Case "CMD"

                        xcmd(xac(2))
                        ' Stops reading commands once xcmd has closed the form.
                        If ExitSub Then Exit Sub

                    Case Else

                        ML_CMD.cmd = xac(1)
                        Cmdc = ""
                        ML_CMD.cmdcmn(Cmdc)

                End Select

            End If

        End While

    End Sub
	
	''' <summary>
	''' Escape cancels and Enter validates, the same as the toolbar buttons; both go through xcmd.
	''' </summary>
	Private Sub ML_CAS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii			
			
            Case System.Windows.Forms.Keys.Escape  'touche Echap
                xcmd("QUITTER")
			
            Case System.Windows.Forms.Keys.Return   'touche Entree
                xcmd("VALIDER")
			
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
            eventArgs.Handled = True
		End If
	End Sub

    ''' <summary>
    ''' Fills the Qtype list. Load calls it before any Qtype is selected.
    ''' </summary>
    Public Sub ML_CAS_IniCmb()
        Qtype_ini_cmb(Cmb_Qtype, False, True)
    End Sub

    ''' <summary>
    ''' Builds the toolbar, fills every list, then selects the values stored for case nucasMODIF.
    ''' SetupFormRead runs last, after all controls hold their values.
    ''' </summary>
    Private Sub ML_CAS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Houpla As Single
        Dim tempI As Short
        Dim CaseType As e_CaseType
        Dim CaseType_max As Short
        Dim i As Short

        Dim i_LC As Short, i_CBGO As Short 'init loadcase/combinaison

        Dim WType As e_WType
        Dim TType As e_TempType
        Dim PTYPE As e_PermType
        Dim EC8_coefphi_mode As e_EC8_coefPHI_mode
        Dim nudef As String 'numéro du cas par défaut a déf. par blocage pour nouveau cas
        Dim nu_vol As String 'numéro du cas en cours de ML courant
        Dim ModASAV As Boolean
        barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)

        'BARRE A OUTIL : ajout des boutons 
        If sys(20) = 0 Or rac = ("BL") Then 'pas de sauvegarde autorisée
            ' This extra validate button is shown only when saving is not accepted or in the BL
            ' context; otherwise it is hidden.
            barOutilsAjout(imgMARQ, ICO.imgVALIDER, True, "")
        Else
            imgMARQ.Visible = False
        End If
        barOutilsAjout(imgVALID, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgOK_PREVIOUS, ICO.imgOK_PREVIOUS, False, "")
        barOutilsAjout(imgOK_NEXT, ICO.imgOK_NEXT, False, "")
        barOutilsAjout(imgHELP, ICO.imgAIDE, True, "")
        'AUTRES BOUTONS
        img_prevCOLOR.Image = ICO.imgPETIT_MOINS.Image
        img_nextCOLOR.Image = ICO.imgPETIT_PLUS.Image

        ' The caption names the case number and adds "création du" for a new case, for example
        ' "création du cas 5".
        Text = IIf(nucasMODIF = nbcas + 1, "création du ", "") & "cas " & nucasMODIF


        '------------------------------------------

        ML_CAS_IniCmb()

        ' Holds up to 100 case type codes, indexed from 1 like the loop below; slot 0 is not used.
        Dim QexCODE(100) As e_CaseType

        CaseType_Lst(CaseType_max, QexCODE)
        'type de cas 1 à max

        For CaseType = 1 To CaseType_max
            CMB_AddItemData(cmbType, nature2name(QexCODE(CaseType)), QexCODE(CaseType))
        Next CaseType

        Dim CB_default_Type As Short 'validation du type par defaut

        ' A new case is offered a type based on the last existing case. The first case gets item
        ' data 1, after PERM the offer is 2, after SNOW 6, after ACC 3, and otherwise the previous
        ' case's own type.
        If nucasMODIF = nbcas + 1 Then
            'valeur de defaut du cas suivant
            If nbcas = 0 Then
                CB_default_Type = 1
            Else
                Select Case nat(nbcas)
                    Case e_CaseType.PERM
                        CB_default_Type = 2
                    Case e_CaseType.SNOW
                        CB_default_Type = 6
                    Case e_CaseType.ACC
                        CB_default_Type = 3
                    Case Else 'par defaut le type du cas précédent
                        CB_default_Type = nat(nbcas)
                End Select
            End If
        Else
            'sinon type du cas a modifier
            CB_default_Type = nat(nucasMODIF)
        End If

        Cmb_ListIndex_ItemData(cmbType, CB_default_Type, -2)


        'etat propriete cas

        chkACTIV.Visible = (rac <> ("BL"))
        iniCHK((chkACTIV), (nucasMODIF = NuCasActif))

        txtNom.Text = Trim(ncas(nucasMODIF))
        txtTitre.Text = Trim(tcas(nucasMODIF))
        'remplissage combo direction charge sismique
        CMB_AddItemData(cmbDIR, "Z-", -3)
        ' Item data runs from -3 to 3, with the sign following the direction and 0 for the blank
        ' entry, and this number is what Lire stores in .dir.
        CMB_AddItemData(cmbDIR, "Y-", -2)
        CMB_AddItemData(cmbDIR, "X-", -1)
        CMB_AddItemData(cmbDIR, "", 0)
        CMB_AddItemData(cmbDIR, "X+", 1)
        CMB_AddItemData(cmbDIR, "Y+", 2)
        CMB_AddItemData(cmbDIR, "Z+", 3)

        ' wind type
        For WType = e_WType.BOTH To CType(2, e_WType)
            ' Item data is the enum value itself, so the value Lire stores is read back here
            ' unchanged.
            CMB_AddItemData(cmb_WindType, WType_Name(WType, False), WType)
        Next WType

        ' temperature type
        For TType = e_TempType.Normal To CType(1, e_TempType)
            CMB_AddItemData(cmb_TType, TempType2Name(TType), TType)
        Next TType

        ' permanent type
        For PTYPE = e_PermType.main To CType(1, e_PermType)
            CMB_AddItemData(cmb_PermType, PermType2Name(PTYPE), PTYPE)
        Next PTYPE

        ' These items carry no item data. Lire and Load convert directly between list position and
        ' mode, so the order of this loop defines that mapping.
        For EC8_coefphi_mode = e_EC8_coefPHI_mode.auto To CType(4, e_EC8_coefPHI_mode)
            cmb_EC8_coefPHI.Items.Add(EC8_coefPHI_ModeName(EC8_coefphi_mode))
        Next EC8_coefphi_mode

        AType_ini_cmb(cmb_AccType)

        ' Coeff Partiels EC0 et PS92

        With cha_tab(nucasMODIF)
            '==== Partial coef PHI
            txt_PS92_CoefPHI.Text = CStr(.phi)
            Cmb_ListIndex_ItemData(cmbDIR, .dir, -2)
            cmb_EC8_coefPHI.SelectedIndex = .EC8_PHImode
            txt_EC8_coefPHI.Text = .EC8_coefPHI_fixed
            Cmb_ListIndex_ItemData(cmb_WindType, .WType, -2)
            ' Only EX1 and EX2 show their stored Qtype; every other type shows item data 1.
            Select Case nat(nucasMODIF)
                Case e_CaseType.EX2, e_CaseType.EX1
                    Cmb_ListIndex_ItemData(Cmb_Qtype, .Qtype, -2)
                Case Else
                    Cmb_ListIndex_ItemData(Cmb_Qtype, 1, -2)
            End Select
            txt_PSI0.Text = CStr(.psi0)
            txt_PSI1.Text = CStr(.psi1)
            txt_PSI2.Text = CStr(.psi2)
            ' Reverses the packing done in Lire: a negative value selects mode 0 and combination
            ' -value, zero selects mode 1, and a positive value selects mode 2 and that load case.
            ' For example, -3 gives mode 0 and combination 3.
            Select Case .nucasINI
                Case Is < 0 ' --- combinaison
                    tempI = 0
                    i_CBGO = -.nucasINI

                Case 0      ' --- meme résultats
                    tempI = 1
                Case Is > 0
                    tempI = 2
                    i_LC = .nucasINI
            End Select
            lbl_COLOR.BackColor = System.Drawing.ColorTranslator.FromOle(.Color)
        End With

        '== Affiche Climatic_code & Exploitation type dans les listes d'item

        ini_cmb_ClimaticCode(cmb_ClimaticCode, cha_tab(nucasMODIF).ClimaticCode)

        '== Affiche National Appendix in list
        EC1_NA_ini_cmb(cmb_ClimaticAppendix, cha_tab(nucasMODIF).EC1_NA)

        '== selection du temperature type
        i = cha_tab(nucasMODIF).TempType
        Cmb_ListIndex_ItemData(cmb_TType, i, -2)

        '== selection du permanent type
        i = cha_tab(nucasMODIF).PermType
        Cmb_ListIndex_ItemData(cmb_PermType, i, -2)

        '== selection du accident type
        i = cha_tab(nucasMODIF).AccType
        Cmb_ListIndex_ItemData(cmb_AccType, i, -2)

        '=== rempli Origin Loadcase
        With cmb_Origin_Loadcase
            ' Row c - 1 lists case c, so Lire recovers the case number as SelectedIndex + 1. While
            ' a case is being created nbcas is not yet incremented, so the new case is not listed.
            Dim c As Short
            With .Items
                .Clear()
                For c = 1 To nbcas
                    .Add(frmtBUF((c), 2, 0) & " " & ncas(c) & " " & tcas(c))
                Next c
            End With
        End With
        'selectionner la ligne origine cas
        If i_LC > 0 Then
            ' A stored origin case selects its row. With none stored the list stays unselected,
            ' and Lire then reads 0 from it.
            cmb_ListIndex(cmb_Origin_Loadcase, i_LC - 1)
        End If

        '=== rempli Origin combo
        With cmb_Origin_Combination
            ' Row c - 1 lists combination c, matching the SelectedIndex + 1 used in Lire.
            Dim c As Short
            With .Items
                .Clear()
                For c = 1 To nbcmb
                    .Add(frmtBUF((c), 2, 0) & " " & ncmb(c) & " " & CBU_libellé(c, False))
                Next c
            End With
        End With

        '==selectionner ligne origine combo
        If i_CBGO > 0 Then
            cmb_ListIndex(cmb_Origin_Combination, i_CBGO - 1)
        End If

        '== selection mode RESULT d'origine
        With cmb_OriginMode
            With .Items
                .Clear()
                ' The order of these three entries must match the 0, 1 and 2 branches in Lire and
                ' the decoding above.
                .Add(msgout(-871, "", "", ""))
                .Add(msgout(-829, "", "", ""))
                .Add(msgout(-575, "", "", ""))
            End With
            ' Changing the index raises the mode handler, which shows the load case or combination
            ' list for that mode.
            .SelectedIndex = tempI
        End With

        SetupFormRead(Me, "")

    End Sub
	
	Private Sub ML_CAS_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
        ' Saves the form setup before Dispose releases the form.
        SetupFormSave(Me, "")
		
		Dispose()
	End Sub
	
	
	Private Sub imgMARQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMARQ.Click
		xcmd("VALIDER")
	End Sub
	
	
	Private Sub imgOK_NEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_NEXT.Click
		xcmd("SUIVANT")
	End Sub
	
	
	Private Sub imgOK_PREVIOUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_PREVIOUS.Click
		
		xcmd("PRECEDENT")
		
	End Sub
	
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub txtPS92_CoefPHI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PS92_CoefPHI.Leave
		hisTXT(txt_PS92_CoefPHI)
	End Sub
	
	Private Sub txtNom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNom.Leave
		hisTXT(txtNom)
	End Sub
	
	Private Sub txtTitre_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre.Leave
		hisTXT(txtTitre)
	End Sub
	
    Private Sub cmbDIR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDIR.SelectedIndexChanged
        hisCMB(cmbDIR)
    End Sub
	
	''' <summary>
	''' Shows the PS92 phi box only for EX1 or EX2 and the seismic data button only for EQ, both
	''' only in the ML context, then updates the psi frame for the new type.
	''' </summary>
	Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As e_CaseType
        Dim modeauto As Boolean
        Dim modif_P As Boolean
        Dim modif_DO As Boolean
        k = CMB_ItemData(cmbType)

        modeauto = False
        modif_P = False
        modif_DO = False
        Select Case k
            Case e_CaseType.SNOW
                modeauto = True
            Case e_CaseType.EX2, e_CaseType.EX1
                modif_P = (rac = "ML") ' P92
            Case e_CaseType.EQ
                modif_DO = (rac = "ML")

        End Select


        lbl_PS92_coefPHI.Visible = modif_P
        txt_PS92_CoefPHI.Visible = modif_P
        cmdDonSismiq.Visible = modif_DO

        frmPSI_enabled()

        hisCMB(cmbType)

    End Sub
	
    ''' <summary>
    ''' The psi frame is shown and editable for SNOW, WIND, TEMP and PR. For EX1 and EX2 it is shown
    ''' but editable only when the Qtype is Autres, and every other type hides it.
    ''' </summary>
    Public Sub frmPSI_enabled()
        Dim k As e_CaseType
        Dim editable As Boolean
        Dim visible As Boolean
        k = CMB_ItemData(cmbType)

        Dim Qtype As e_QType

        editable = False
        visible = False
        Select Case k

            Case e_CaseType.SNOW, e_CaseType.WIND, e_CaseType.TEMP
                visible = True
                editable = True

            Case e_CaseType.EX2, e_CaseType.EX1
                Qtype = CMB_ItemData(Cmb_Qtype)
                visible = True
                editable = (Qtype = e_QType.Autres)
            Case e_CaseType.PR
                visible = True
                editable = True


        End Select

        With frmPSI
            .Enabled = editable
            .Visible = visible

        End With

    End Sub
	
    ''' <summary>
    ''' A Qtype other than Autres overwrites the psi text boxes with its Qtype2psi values. Autres
    ''' leaves them as they were for the user to edit.
    ''' </summary>
    Private Sub CmbQtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Qtype.SelectedIndexChanged
        Dim a As Single, b As Single, c As Single
        Dim Qtype As e_QType

        Qtype = CMB_ItemData(Cmb_Qtype)
        frmPSI_enabled()

        If Qtype <> e_QType.Autres Then
            Qtype2psi(Qtype, a, b, c)
            txt_PSI0.Text = CStr(a)
            txt_PSI1.Text = CStr(b)
            txt_PSI2.Text = CStr(c)
        End If

        hisCMB(Cmb_Qtype)


    End Sub
	
    ''' <summary>
    ''' Mode 2 shows only the load case list, mode 0 only the combination list, and mode 1 hides
    ''' both.
    ''' </summary>
    Private Sub cmb_OriginMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_OriginMode.SelectedIndexChanged
        Dim i As Short
        hisCMB(cmb_OriginMode)
        i = cmb_OriginMode.SelectedIndex
        cmb_Origin_Loadcase.Visible = (i = 2)
        cmb_Origin_Combination.Visible = (i = 0)
    End Sub
	
    Private Sub cmb_Origin_Combination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Origin_Combination.SelectedIndexChanged
        Dim i As Short
        hisCMB(cmb_Origin_Combination)
        ' List rows are numbered from 0 and combinations from 1, hence the + 1.
        i = cmb_Origin_Combination.SelectedIndex + 1
        ToolTip1.SetToolTip((cmb_Origin_Combination), CBU_libellé(i, False))
    End Sub

    Private Sub cmb_Origin_Loadcase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Origin_Loadcase.SelectedIndexChanged
        Dim i As Short
        hisCMB(cmb_Origin_Loadcase)
        ' The tooltip shows the full title of the selected case, numbered SelectedIndex + 1.
        i = cmb_Origin_Loadcase.SelectedIndex + 1
        ToolTip1.SetToolTip((cmb_Origin_Loadcase), tcas(i))
    End Sub

    Private Sub imgHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgHELP.Click
        xcmd("AIDE")
    End Sub

    ''' <summary>
    ''' Steps the label back through the basic color set; the color is stored only when Lire runs.
    ''' </summary>
    Private Sub img_prevCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
        With lbl_COLOR
            .BackColor = BasicColors_PrevColor(.BackColor)
        End With

    End Sub

    Private Sub img_nextCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
        With lbl_COLOR
            .BackColor = BasicColors_NextColor(.BackColor)
        End With
    End Sub

    Private Sub lbl_COLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_COLOR.Click
        xcmd("COULEUR")
    End Sub

    Private Sub imgVALID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgVALID.Click
        xcmd("VALIDER")
    End Sub

    Private Sub cmb_ClimaticCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ClimaticCode.SelectedIndexChanged
        hisCMB(cmb_ClimaticCode)
    End Sub

    Private Sub cmb_ClimaticAppendix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ClimaticAppendix.SelectedIndexChanged
        hisCMB(cmb_ClimaticAppendix)
    End Sub

    Private Sub cmb_PermType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_PermType.SelectedIndexChanged
        hisCMB(cmb_PermType)
    End Sub

    ''' <summary>
    ''' The fixed value box is shown only in the imposed mode, the only mode in which Lire checks
    ''' and stores it.
    ''' </summary>
    Private Sub cmb_EC8_coefPHI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_EC8_coefPHI.SelectedIndexChanged
        Dim m As e_EC8_coefPHI_mode

        hisCMB(cmb_EC8_coefPHI)
        m = cmb_EC8_coefPHI.SelectedIndex
        txt_EC8_coefPHI.Visible = (m = e_EC8_coefPHI_mode.imposed)

    End Sub

    Private Sub txt_EC8_coefPHI_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_EC8_coefPHI.Leave
        hisTXT(txt_EC8_coefPHI)
    End Sub

    Private Sub cmb_WindType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_WindType.SelectedIndexChanged
        hisCMB(cmb_WindType)
    End Sub

    Private Sub cmb_AccType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_AccType.SelectedIndexChanged
        hisCMB(cmb_AccType)
    End Sub
    ''' <summary>
    ''' Takes the item data of the chosen entry of cmb into v when it differs, and then marks the
    ''' case as changed (modif = -1, as Lire marks every other change) and the data as modified.
    ''' </summary>
    Private Sub GetItemData(ByVal cmb As System.Windows.Forms.ComboBox, ByRef v As Integer, ByRef modif As Short)
        ' With no selection, the stored value and the flag are left as they are.
        If cmb.SelectedIndex < 0 Then Exit Sub
        Dim d As Integer = CMB_ItemData(cmb)
        If d <> v Then
            v = d
            modif = -1
            DonModif(-1)
        End If
    End Sub
End Class
