' Moves floor-attachment data between this dialog's controls and the shared At3_don record. On
' load, the form sets up its toolbar icons, the length spinner and its combo lists. Then affi_val
' and Affi_Elements copy At3_don into the controls while iniLoadForm is True. LireValeurs goes the
' other way: it reads the controls back into At3_don and returns False when the connection
' settings cannot be read. Most icons and buttons just pass a command name to xcmd, but the
' section plus/minus icons choose their command from the mouse button that their MouseDown handler
' stored in DerButtonMouse.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Friend Class BL03
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the connection type, position and GdAile_Porteur first, through
    ''' AttPlnch_LireValConnec. Only if that succeeds does it copy titles, bolts, notches, sections,
    ''' materials and carrier type into At3_don, and it returns True.
    ''' </summary>
    Function LireValeurs() As Boolean
        ' =====================================================================================
        ' LECTURE DES VALEURS DE L'ECRAN DANS LA STRUCTURE D'ATTACHE DE PLANCHERS
        ' =====================================================================================
        section_tmp = C_Sec

        Dim l_pos As e_pos_elt_connec
        Dim l_typ As e_typ_elt_connec

        'ajout 03.09.2002
        Dim GdAile_Porteur As Boolean

        ' On failure it returns before recup_repPage, the titles or any At3_don field is touched,
        ' so the record keeps its earlier values.
        If Not AttPlnch_LireValConnec(Me, l_typ, l_pos, GdAile_Porteur) Then Return False
        recup_repPage(Me)

        Etude = Me.txtTitre_Etude.Text
        TitreStructure = Me.txtTitre_Structure.Text
        TitreAttache = Me.txtTitre_Attache.Text

        With At3_don
            .Classe_bou = cmb_val(Me.cmbClasseBou)
            .FiletageNoCis = (Me.chk_FiletageNoCis.CheckState = System.Windows.Forms.CheckState.Checked)
            .DeformationGenante = (Me.chk_DeformationGenante.CheckState = System.Windows.Forms.CheckState.Checked)
            .C_numat = CMB_ItemData(Me.cmbMAT)
            ' Index 1 gives True and any other index, including -1 for no selection, gives False;
            ' affi_val writes back index 1 or 0.
            If Me.cmb_DoubleSolive.SelectedIndex = 1 Then .DoubleSolive = True Else .DoubleSolive = False
            .c_typ = l_typ
            .c_pos = l_pos
            'ajout 03.09.2002
            .GdAile_Porteur = GdAile_Porteur

            ' Control row 0 feeds P_BOU and row 1 feeds S_bou, the same indices affi_val uses when
            ' it displays them.
            .P_BOU.dia = Me.Litbou(0).dia 'lit le diametre du bouton, car il y en deux
            .P_BOU.trusq = Me.Litbou(0).trusq 'lit le trusq du bouton, car il y en deux
            .P_BOU.pince = Me.Litbou(0).pince 'lit la pince du bouton, car il y en deux
            .P_BOU.nbre = Me.Litbou(0).nbre 'lit le nombre du bouton, car il y en deux
            .P_BOU.Dist_H = Me.Litbou(0).Dist_H 'lit la distance horizontale du bouton, car il y en deux

            .S_bou.dia = Me.Litbou(1).dia 'lit le diametre du bouton, car il y en deux
            .S_bou.trusq = Me.Litbou(1).trusq 'lit le trusq du bouton, car il y en deux
            .S_bou.pince = Me.Litbou(1).pince 'lit la pince du bouton, car il y en deux
            .S_bou.nbre = Me.Litbou(1).nbre 'lit le nombre du bouton, car il y en deux
            .S_bou.Dist_H = Me.Litbou(1).Dist_H 'lit la distance horizontale du bouton, car il y en deux

            .jeu = Get_DIM(Me.txtJEU_POU_AME.Text, False, False)

            .ProfilesCollisionTolerance = Get_DIM(Me.txt_ProfilesCollisionTolerance.Text, False, False)
            ' The tolerance is also written to the nprg settings under "OPT.CAL_RECOUVR" each time
            ' values are read, besides being stored in At3_don.
            WcfgSng(nprg, "OPT.CAL_RECOUVR", At3_don.ProfilesCollisionTolerance)

            ' A notch is automatic when its combo sits on index 0; indices 0, 1 and 2 match the
            ' sup, inf and lat notches.
            .grug_sup_ini.auto = (Me.cmbGRUG_Imposé(0).SelectedIndex = 0)
            .grug_sup_ini.h = Get_DIM(Me.txtGRUG_Haut(0).Text, False, False)
            .grug_sup_ini.l = Get_DIM(Me.txtGRUG_Long(0).Text, False, False)

            .grug_inf_ini.auto = (Me.cmbGRUG_Imposé(1).SelectedIndex = 0)
            .grug_inf_ini.h = Get_DIM(Me.txtGRUG_Haut(1).Text, False, False)
            .grug_inf_ini.l = Get_DIM(Me.txtGRUG_Long(1).Text, False, False)

            .grug_lat_ini.auto = (Me.cmbGRUG_Imposé(2).SelectedIndex = 0)
            .grug_lat_ini.h = Get_DIM(Me.txtGRUG_Haut(2).Text, False, False)
            .grug_lat_ini.l = Get_DIM(Me.txtGRUG_Long(2).Text, False, False)

            .C_Sec = C_Sec
            .C_PosZ = CMB_ItemData(Me.cmb_C_PosZ)
            .C_Dz = Get_DIM(Me.txt_C_Dz.Text, False, True)
            ' txt_C_lng is a numeric spinner, so its Value is turned into text to go through
            ' Get_DIM like the text boxes.
            .C_lng_ini = Get_DIM(CSng(Me.txt_C_lng.Value).ToString, False, True)

            .P_SEC = P_SEC
            .S_sec = S_sec

            .dz = Get_DIM(Me.txtDY.Text, False, False)

            ' Index 1 takes the angle typed in cmbANGLE, in degrees, through D2R; index 0 fixes it
            ' at PI/2. Any other index leaves P_typ and angle as they were.
            Select Case Me.cmb_TypePorteur.SelectedIndex
                Case 1 ' POTEAU
                    .P_typ = TypObjetML.POT
                    .angle = D2R(caltxt(Me.cmbANGLE.Text, True, False))
                Case 0 ' POUTRE
                    .P_typ = TypObjetML.POU
                    .angle = PI / 2
            End Select

            .P_numat = CMB_ItemData(Me.cmbP_MAT)
            .S_numat = CMB_ItemData(Me.cmbS_MAT)

        End With


        Return True

    End Function

    Private Sub cmdC_SECTION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdC_SECTION.Click
        xcmd("C_SECTION")
    End Sub

	Private Sub BL03_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The Escape key quits the dialog.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
        eventArgs.KeyChar = Chr(KeyAscii)
		' A key whose code is zero is marked handled so the control ignores it.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		xcmd(cmd_icoPROPSAVE)
	End Sub
	
	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
		' Integer division of the MouseButtons value: Left (&H100000) gives 1, Right (&H200000)
		' gives 2, Middle (&H400000) gives 4. The Click handler that follows then compares this
		' against CONSTANT.e_MouseButton.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	''' <summary>
	''' Order matters: combos are filled before affi_val selects items in them, and iniLoadForm
	''' stays True only while affi_val and Affi_Elements run. chkAutoVerif_Click then runs last, on
	''' the displayed values.
	''' </summary>
	Private Sub BL03_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim num_sec As Short '

        With ICO
            barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(Me.imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(Me.imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(Me.imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(Me.imgEFFORTS, .imgEFFORTS, True, CStr(-477))
            barOutilsAjout(Me.imgCmbRdm, .imgBTN_comb, False, CStr(-599))
            barOutilsAjout(Me.imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#") 'CNameCmdMatProperties ( NOTE )
            barOutilsAjout(Me.imgTRACER, .imgTRACER, False, "")
            barOutilsAjout(Me.imgVISION, .imgVISION, True, "")
            barOutilsAjout(Me.imgDISP, .imgoption_aff, True, "")
            barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")


            '    '------chargement des icones associées aux menus
            Me.imgEDIT_MAT.Image = .imgEDIT.Image

            '    '------ajout 21/11/00
            '    '------icones pour modif des caractéristiques de la section transversale
            '    '------de l'OAP
            For num_sec = 1 To 2
                ' The section plus/minus/section icon arrays are indexed 1 to 2, while the
                ' optimisation icons below use 0 to 1.
                imgPETITPLUS(imgSEC_plus(num_sec))
                imgPETITMOINS(imgsec_moins(num_sec))
                Me.imgSEC(num_sec).Image = .imgPETIT_SEC.Image
            Next

            ' optim ---
            For num_sec = 0 To 1 ' ---P_1 2--->
                Me.imgOPTIM_BOU(num_sec).Image = ICO.imgPETIT_OPTIM.Image
            Next

            Me.imgC_Optim.Image = ICO.imgPETIT_OPTIM.Image

            Me.imgL_Optim.Image = ICO.imgPETIT_OPTIM.Image
            ' optim ---

            ini_icoPROP(Me, Bloc_3, True, False)
        End With


        With Me.txt_C_lng
            ' The spinner's upper bound and step come from valDIM of 1 and of Incrément, converted
            ' by DBLval. The tooltip shows that step.
            .Maximum = DBLval(valDIM(1, False, False))
            .Minimum = 0
            .Increment = DBLval(valDIM(Incrément, False, False))
            ToolTip1.SetToolTip(Me.txt_C_lng, "incrément=" & .Increment)
        End With

        ML_retour = 0

        SetupFormRead(Me, nprg)

        iniLoadForm = True 'regle pb retour d'affichage

        Ini_lblOptEd(Me, True) 'affiche les options edition

        CmbMat_InitTyp(Me.cmbMAT, 0, e_MaterialType.steel, "", 0, "", 0)
        inicmbClaBou(cmbClasseBou, 0)


        inicmbDiaBou(cmbDiaBou(0), True, "Soudure")
        inicmbDiaBou(cmbDiaBou(1), True, "Soudure")

        BL03_Ini_C_PosZ(cmb_C_PosZ)

        For num_sec = 0 To 2
            ' Rows 0 to 2 are the sup, inf and lat notch combos read back in LireValeurs.
            cmb_ini_NONOUI(Me.cmbGRUG_Imposé(num_sec), -999) 'gestion par cmbGRUG_Imposé_click()
        Next

        cmb_ini_NONOUI(cmb_DoubleSolive, -999)

        affi_val()

        Affi_Elements()

        iniLoadForm = False 'regle pb retour d'affichage

        chkAutoVerif_Click()

    End Sub

    ''' <summary>
    ''' Copies At3_don into the bolt, notch, connector and material controls, and also sets the
    ''' form-level C_Sec. It must run after the combos are filled, or the index lookups find no
    ''' items.
    ''' </summary>
    Sub affi_val()
        With At3_don

            iniIndexCmbVal(Me.cmbClasseBou, .Classe_bou, -1)

            iniCHK(Me.chk_FiletageNoCis, .FiletageNoCis)
            iniCHK(Me.chk_DeformationGenante, .DeformationGenante)

            If .DoubleSolive = True Then Me.cmb_DoubleSolive.SelectedIndex = 1 Else Me.cmb_DoubleSolive.SelectedIndex = 0

            Dim b As Short = 0

            iniIndexCmbVal(Me.cmbDiaBou(b), .P_BOU.dia, -1)
            Me.txtTRUSQ(b).Text = valDIM(.P_BOU.trusq, True, False)
            Me.txtPINCE(b).Text = valDIM(.P_BOU.pince, True, False)
            ' The bolt-count boxes are addressed by their own names, not through index b.
            Me._txtNbrBou_0.Text = CStr(.P_BOU.nbre)
            Me.txtDistH(b).Text = valDIM(.P_BOU.Dist_H, True, False)

            b = 1

            iniIndexCmbVal(Me.cmbDiaBou(b), .S_bou.dia, -1)
            Me.txtTRUSQ(b).Text = valDIM(.S_bou.trusq, True, False)
            Me.txtPINCE(b).Text = valDIM(.S_bou.pince, True, False)
            Me._txtNbrBou_1.Text = CStr(.S_bou.nbre)
            Me.txtDistH(b).Text = valDIM(.S_bou.Dist_H, True, False)

            C_Sec = .C_Sec

            Me.cmdC_SECTION.Text = LibelléSection(C_Sec, False, 1, 1000, False, -1)

            '-------
            AttPlnch_InitVal_Connec(Me, .c_typ, .c_pos, .GdAile_Porteur, InitVal_Connec)

            ' Set only after the call, so AttPlnch_InitVal_Connec gets the earlier state: False on
            ' the first display after opening, because FormClosed clears it.
            InitVal_Connec = True '06.02.2014
            '-------

            Me.txtJEU_POU_AME.Text = valDIM(.jeu, False, False)

            ' Inverse of LireValeurs: auto True gives Not True = False, CInt 0, index 0; auto
            ' False gives True, CInt -1, Abs 1, index 1.
            Me.cmbGRUG_Imposé(0).SelectedIndex = Abs(CInt(Not .grug_sup_ini.auto))
            Me.txtGRUG_Haut(0).Text = valDIM(.grug_sup_ini.h, False, False)
            Me.txtGRUG_Long(0).Text = valDIM(.grug_sup_ini.l, False, False)

            Me.cmbGRUG_Imposé(1).SelectedIndex = Abs(CInt(Not .grug_inf_ini.auto))
            Me.txtGRUG_Haut(1).Text = valDIM(.grug_inf_ini.h, False, False)
            Me.txtGRUG_Long(1).Text = valDIM(.grug_inf_ini.l, False, False)

            Me.cmbGRUG_Imposé(2).SelectedIndex = Abs(CInt(Not .grug_lat_ini.auto))
            Me.txtGRUG_Haut(2).Text = valDIM(.grug_lat_ini.h, False, False)
            Me.txtGRUG_Long(2).Text = valDIM(.grug_lat_ini.l, False, False)

            Cmb_ListIndex_ItemData(cmb_C_PosZ, .C_PosZ, -2)

            Me.txt_C_Dz.Text = valDIM(.C_Dz, False, False)
            Me.txt_C_lng.Text = valDIM(.C_lng_ini, False, False)


        End With

        Cmb_ListIndex_ItemData(Me.cmbMAT, At3_don.C_numat, -2)

        Me.txt_ProfilesCollisionTolerance.Text = valDIM(At3_don.ProfilesCollisionTolerance, False, False)


    End Sub

    ''' <summary>
    ''' Fills the carrier-type and angle lists and shows the primary and joist sections and
    ''' materials. Items are appended on every call, and in this class it is called only once, from
    ''' Load.
    ''' </summary>
    Sub Affi_Elements()

        Cmb_AddLstItem(Me.cmb_TypePorteur, CStr(-644), CStr(-645), "", "", "") 'Menu contextuel : nom de la Poutre, nom du Poteau
        ' POT selects index 1 and anything else selects index 0, the same mapping LireValeurs
        ' reads back.
        Me.cmb_TypePorteur.SelectedIndex = IIf(At3_don.P_typ = TypObjetML.POT, 1, 0)

        With cmbANGLE.Items
            .Add("0")
            .Add("90")
        End With

        Me.txtDY.Text = valDIM(At3_don.dz, False, False)

        P_SEC = At3_don.P_SEC
        Me.cmdPRIM_SEC.Text = LibelléSection(P_SEC, False, 1, 1000, False, -1)

        BL_CmbMat_Init(cmbP_MAT, At3_don.P_numat, "")

        S_sec = At3_don.S_sec
        Me.cmdSOLIVE_SECTION.Text = LibelléSection(S_sec, False, 1, 1000, False, -1)

        BL_CmbMat_Init(cmbS_MAT, At3_don.S_numat, "")

        ' The stored angle is in radians, but the list holds degree strings "0" and "90"; for a
        ' beam, PI/2 gives 90.
        iniIndexCmbVal(cmbANGLE, R2D(At3_don.angle), -1)

    End Sub

	''' <summary>
	''' Saves the form layout and SSTab1's current tab, and clears iniSS and InitVal_Connec so the
	''' next opening starts from a fresh state before the form is disposed.
	''' </summary>
	Private Sub BL03_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SetupFormSave(Me, nprg)

        SSTab_SaveDer(Me, Me.SSTab1, False)
        iniSS = False

        InitVal_Connec = False

        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.Clip_AngleSimple, "Fen_att_plnch")
    End Sub

    Private Sub imgEDIT_MAT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT_MAT.Click
        xcmd("EDIT_MAT")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT)
    End Sub


    Private Sub imgC_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgC_SEC.Click
        xcmd("C_SECTION")
    End Sub

    ''' <summary>
    ''' MouseDown has already stored the button before Click fires. Right-click jumps to the first
    ''' section and left-click steps back one; any other button does nothing.
    ''' </summary>
    Private Sub imgc_sec_moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgC_SEC_moins.Click
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("C_SEC_PREM")
            Case CONSTANT.e_MouseButton.LEFT
                xcmd("C_SEC_PREC")
        End Select
    End Sub

    Private Sub imgc_sec_moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgC_SEC_moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgc_SEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgC_SEC_plus.Click
        ' Mirror of the minus icon: right-click jumps to the last section and left-click steps to
        ' the next.
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("C_SEC_DERN")
            Case CONSTANT.e_MouseButton.LEFT
                xcmd("C_SEC_SUIV")
        End Select
    End Sub

    Private Sub imgc_SEC_plus_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgC_SEC_plus.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        xcmd("TRACER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    ''' <summary>
    ''' After the connection-type handler updates the dialog, VerifAuto runs the automatic check
    ''' again.
    ''' </summary>
    Private Sub cmb_ConnecTyp_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_ConnecTyp.SelectedIndexChanged
        AttPlnch_cmb_ConnecTyp_click(Me)
        VerifAuto()
    End Sub

End Class
