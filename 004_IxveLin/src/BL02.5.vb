' Copies the form's inputs into shared calculation state (Qval, Vimpose, pied, don2, material
' numbers, concrete and option variables), saves several option groups to the configuration, and
' keeps the result up to date when inputs change. Most text-box and check-box change handlers
' ignore events while IsInitializing is set and otherwise call VerifAuto. VerifAuto does nothing
' while iniLoadForm is set or auto-verification is off. Otherwise it rereads the inputs silently
' with LireValeurs(True) and runs BLcalcul, affiche and redess in that order, so a failed read
' stops the calculation. Picking a standard file reloads the form and then recalculates once.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Imports Outils
Imports IxveLin.BOLERO1
Imports IxveLin.BL02_module_PIEDS
Imports IxveLin.CMN_PTQ_ATT
Partial Friend Class BL02
    Inherits System.Windows.Forms.Form

    '---- variables modifiable POUR NE PAS TOUCHER AU FICHIER DE DONNEE
    '                        LE VRAI FICHIER DE DONNEE

    '========================================================================
    Private Function LireValeurs(Optional ByRef NoMsgErr As Boolean = False) As Boolean
        ' Returns False, moves focus to the faulty control and shows a message (unless NoMsgErr)
        ' when a check fails. Otherwise it copies every input into shared state, writes the
        ' OPTCAL, RAID_ART, ENC/ART_COEF.ADAP, BETON, OPTIONS, PLATINE_TROU, PLAQUETTE_DIM and
        ' LONGTIGE.MINI configuration entries, and returns True.
        Dim angle, d_raid As Single
        Dim ic As Short
        Dim eleach As Short
        Dim typRaid As Short
        Dim ti As String
        Dim iv As Short
        Dim jv As Short

        Etude = txtTitre_Etude.Text
        TitreStructure = txtTitre_Structure.Text
        TitreAttache = txtTitre_Attache.Text

        ' The angle and stiffener-distance checks apply only when enc is False. The angle must lie
        ' in (0, 90]: 0 and 95 are rejected, while 90 is accepted.
        If enc = False Then
            angle = DBLval(txtANGLE.Text)
            If angle <= 0 Or 90 < angle Then
                If Not NoMsgErr Then affmsg(-40, angle, 0, 90, "")
                txtANGLE.Focus()
                LireValeurs = False : Exit Function
            End If

            d_raid = DBLval(txtD_RAID.Text)
            ' A distance is accepted only when it is 0 or at least 100. For example 50 and -5 are
            ' rejected, while 0 and 150 pass.
            If d_raid < 100 And d_raid <> 0 Then
                If Not NoMsgErr Then affmsg(-40, d_raid, 100, 1000, "")
                txtD_RAID.Focus()
                LireValeurs = False : Exit Function
            End If
        End If

        '---- LECTURE DES QVAL et ICAT de la plaque
        ti = "HEA"
        typRaid = QnuGam(ti)

        '---- LECTURE DES QVAL et ICAT des tiges
        typRaid = cmbENC_beche_position.SelectedIndex - 1

        ' The selected list positions are stored as they stand, so the order of items in these
        ' combo boxes is part of the data.
        pied.TIG.FlexionMode = cmbTIG_ModeFlexion.SelectedIndex

        pied.TIG.SensCrosses = CMB_ItemData(cmb_SensCrosses)
        pied.TIG.PRE_NoShear = (chkTIG_PRE_NoShear.CheckState = System.Windows.Forms.CheckState.Checked)
        BL2_EpMaxPlaEncNoRaid = valtxt(txtEpMaxPlaEncNoRaid.Text)
        pied.Verif_PLA_soudable = (chk_Verif_PLA_soudable.CheckState = System.Windows.Forms.CheckState.Checked)
        ' The three values are joined with spaces in this order: maximum plate thickness, flexion
        ' mode, weldability flag.
        WCfgStr(nprg, "OPTCAL", BL2_EpMaxPlaEncNoRaid & " " & pied.TIG.FlexionMode & " " & pied.Verif_PLA_soudable, False)

        Beche_numat = CMB_ItemData(cmbBECHE_MAT)
        Pied_numat = CMB_ItemData(cmbAcierPlats)
        BL2_ToujoursTiges = (chkToujoursTiges.CheckState = System.Windows.Forms.CheckState.Checked)
        BL2_ToujoursBeche = (chkToujoursBeche.CheckState = System.Windows.Forms.CheckState.Checked)
        BL2_NoEffHoriz = (chkNoEffHoriz.CheckState = System.Windows.Forms.CheckState.Checked)
        Beche_NoVerif_DIM = (chk_BCH_NoVerif_DIM.CheckState = System.Windows.Forms.CheckState.Checked)

        If enc = False Then
            ' The articulated-stiffener data is filled only in the non-enc case. The saved
            ' RAID_ART string holds angle, distance, both thicknesses and position, but not width
            ' or height.
            don2.R_Art.d_ext_raid = d_raid
            don2.R_Art.ang = angle
            don2.R_Art.ep_horiz = DBLval(cmbEpRaidHoriz.Text)
            don2.R_Art.ep_obliq = DBLval(cmbEpRaidObliq.Text)
            don2.R_Art.larg = DBLval(txtRaidArtLarg.Text)
            don2.R_Art.haut = DBLval(txtRaidARTHaut.Text)
            don2.R_Art.pos = cmbRaidART_Position.SelectedIndex
            WCfgStr(nprg, "RAID_ART", don2.R_Art.ang & " " & don2.R_Art.d_ext_raid & " " & don2.R_Art.ep_horiz & " " & don2.R_Art.ep_obliq & " " & don2.R_Art.pos, False)
        End If

        ' Plaque
        recuQvalmm(txtHPLA, chkHPLA, 1)             'hauteur plaque
        ' Each recu* call takes an input control, usually its companion check box, and a fixed
        ' slot number. The calculation shares these slot numbers, so they must not be renumbered.
        recuQvalmm(txtLPLA, chkLPLA, 2)             'largeur plaque
        recuQcmbvalmm(cmbEPLA, chkEPLA, 3)          'epaisseur de plaque
        'TIG

        recuQcmb(cmbTIG_DIA, chkDIABOU, 5)          'diametre
        recuCmb(cmbTIG_CLS, 6)                      'classe acier tige


        recuQvalmm(txtLTIG, chkLTIG, 23)            'longeur tige
        ' With Option Strict Off this is a bitwise And of the CheckState and the Boolean. A
        ' checked or indeterminate box with empty text gets the default 100 before the read.
        ' Assigning the text raises txtLBECHE_TextChanged, which can reach VerifAuto.
        If chkLBECHE.CheckState And txtLBECHE.Text = "" Then
            txtLBECHE.Text = 100
        End If
        recuQvalmm(txtLBECHE, chkLBECHE, 34)          'debord bêche

        psiac = valtxt(txtPSI.Text)
        ' A zero or negative coefficient, for example -2, is replaced by 1. The value is then
        ' saved under a key chosen by enc.
        If psiac <= 0 Then psiac = 1

        If enc Then
            psiac_enc = psiac
            WcfgSng(nprg, "ENC_COEF.ADAP", psiac_enc)
        Else
            psiac_art = psiac
            WcfgSng(nprg, "ART_COEF.ADAP", psiac_art)
        End If

        'Gestion de la forte adherence TIG
        Qval(2, 22) = IIf(cmbTIG_ADHERENCE.SelectedIndex = 1, 1.5, 1)


        ' The combo value is divided by 10 and floored at 0: "25" gives 2.5 and "-3" gives 0.
        pied.PRE_e = Math2d.maxi(valtxt(cmbEPRE.Text) / 10, 0)

        ' The type is stored 1-based, so list index 0 becomes type 1.
        pied.TIG.typ = cmbTIG_TYP.SelectedIndex + 1

        ' Calage and plaquette thicknesses are floored at 0, so a negative entry becomes 0.
        pied.Calage_Ep = Math2d.maxi(Get_DIM(cmb_EpCalage.Text, False, False), 0)

        pied.Plaquette_Ep = Math2d.maxi(Get_DIM(cmb_EpPlaquette.Text, False, False), 0)

        '--- GAMMES
        PROFlab(BCH_sec_tmp.nuprf, gamBECHE, refBECHE)
        ' A zero profile number leaves the column range empty and its reference at 0 instead of
        ' looking up a label.
        If sec_tmp_poteau.nuprf Then
            PROFlab(sec_tmp_poteau.nuprf, pgam, pref)
        Else
            pgam = ""
            pref = 0.0#
        End If
        ' A column profile whose tf is under 0.1 (for example 0.012) is passed through
        ' PROF_ECHELLE with factor 1000. Any other profile is used as it is.
        If sec_tmp_poteau.pro.tf < 0.1 Then
            poto = PROF_ECHELLE(sec_tmp_poteau.pro, 1000)
        Else
            poto = sec_tmp_poteau.pro
        End If
        poto_numat = CMB_ItemData(cmbPOTEAU_mat)

        ' Vimpose receives the raw CheckState, so an indeterminate box stores 2.
        Vimpose(35) = chkHBECHE.CheckState

        ' Two stiffener rows use slots six apart. With ic = 0 they are 41, 43 and 44; with ic = 1
        ' they are 47, 49 and 50. Height and thickness are read only when the flag is exactly 1.
        For ic = 0 To 1
            eleach = (6 * ic)
            Qval(2, 41 + eleach) = chkRAID(ic).CheckState
            If Qval(2, 41 + eleach) = 1 Then
                recuQvalmm(txtHRAID(ic), chKHRAID(ic), 43 + eleach)
                recuQcmbvalmm(cmbERAID(ic), chkERAID(ic), 44 + eleach)
            End If
        Next

        'BETON
        Ebeton = Get_PRSba(txtEbeton.Text) / 10
        ' Both concrete values are divided by 10 after Get_PRSba. BETON stores sigbet first and
        ' Ebeton second.
        sigbet = Get_PRSba(txtCON.Text) / 10
        WCfgStr(nprg, "BETON", sigbet & " " & Ebeton, False)

        'OPTIONS
        BL2_ENC_Beche_Pos = cmbENC_beche_position.SelectedIndex - 1

        ' The five options are saved in this order, with the Booleans written as text.
        WCfgStr(nprg, "OPTIONS", BL2_ToujoursTiges & " " & BL2_ToujoursBeche & " " & BL2_NoEffHoriz & " " & BL2_ENC_Beche_Pos & " " & Beche_NoVerif_DIM, False)

        rotmax = Get_ROT(txtROTMAX)
        hmas = valtxt(txtHMAS.Text)
        lmas = valtxt(txtLMAS.Text)

        ' The non-enc case reads only slot 21. The enc case fills one group of four slots and
        ' zeroes the other group, chosen by OptPOS.
        If Not enc Then    'pour option position taole
            recuQvalmm(txtCOTT0, chkCOTT0, 21)            'Distance a la table du 1er trou de l'attache des fers cotés
        Else                'pour option position poteau
            ' With OptPOS(0), iv = 9 and jv = 14: slot 8 is set to 1, slots 9 to 11 are read, and
            ' slots 13 to 16 are cleared. Otherwise slot 13 is set to 1, slots 14 to 16 are read,
            ' and slots 8 to 11 are cleared.
            If OptPOS(0).Checked Then
                iv = 9
                recuQvalmm(txtCOTM, chkCOTM, 12)                'pour le cas plaque alignées
                jv = 14
                'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
                Qval(2, 13) = 0
            Else
                iv = 14
                jv = 9
            End If

            'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
            Qval(2, iv - 1) = 1
            ' The active group's tie count and the two spacings go into iv, iv + 1 and iv + 2.
            recuQcmb(cmbNBTIG, chkNBTIG, iv)
            recuQvalmm(txtCOTL, chkCOTL, iv + 1)            'alignement sur les poteaux
            recuQvalmm(txtCOTT, chkCOTT, iv + 2)            'transversal sur la poutre
            'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
            Qval(2, jv - 1) = 0
            ' The inactive group is cleared in both Qval and Vimpose, so values left over from the
            ' other layout neither count nor stay imposed.
            Vimpose(jv - 1) = 0

            'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
            Qval(2, jv) = 0
            Vimpose(jv) = 0
            'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
            Qval(2, jv + 1) = 0
            Vimpose(jv + 1) = 0
            'UPGRADE_WARNING: la propriété Qval a une limite inférieure à 0. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7EFA9B4D-D77E-4A48-98D8-C8103016B28C"'
            Qval(2, jv + 2) = 0
            Vimpose(jv + 2) = 0
        End If


        ' Rapport reads a plain number, while Diamètre and Jeu go through Get_DIM. Any other index
        ' leaves the previous ModeVal unchanged.
        pied.Platine_DiaTrou_Mode = cmbPlatine_TrouMode.SelectedIndex
        Select Case pied.Platine_DiaTrou_Mode
            Case e_TrouMode.Rapport
                pied.Platine_DiaTrou_ModeVal = valtxt(txtPlatine_TrouModeVal.Text)
            Case e_TrouMode.Diamètre, e_TrouMode.Jeu
                pied.Platine_DiaTrou_ModeVal = Get_DIM(txtPlatine_TrouModeVal.Text, False, False)
        End Select
        ' The list is padded with zeros to the argument count WCfgLstSng takes.
        WCfgLstSng(nprg, "PLATINE_TROU", pied.Platine_DiaTrou_Mode, pied.Platine_DiaTrou_ModeVal, 0, 0, 0, 0, 0)

        pied.Plaquette_Dim_Mode = cmbPLAQUETTE_DimMode.SelectedIndex
        Select Case pied.Plaquette_Dim_Mode
            Case e_TrouMode.Rapport
                pied.Plaquette_Dim_ModeVal = valtxt(txtPLAQUETTE_DimModeVal.Text)
            Case e_TrouMode.Diamètre, e_TrouMode.Jeu
                pied.Plaquette_Dim_ModeVal = Get_DIM(txtPLAQUETTE_DimModeVal.Text, False, False)
        End Select
        ' Unlike PLATINE_TROU, this entry starts with the plaquette thickness, followed by mode
        ' and value.
        WCfgLstSng(nprg, "PLAQUETTE_DIM", pied.Plaquette_Ep, pied.Plaquette_Dim_Mode, pied.Plaquette_Dim_ModeVal, 0, 0, 0, 0)

        '============ Longueur min de tige
        ti = ""
        ' Four minimum lengths at indices 1 to 4 are saved as one string with a leading space, for
        ' example " 300 400 500 600".
        For ic = 1 To 4
            lonMINI(ic) = valtxt(txtLONMINI(ic).Text)
            ti = ti & " " & lonMINI(ic)
        Next ic
        WCfgStr(nprg, "LONGTIGE.MINI", ti, False)

        ' This point is reached only when both range checks passed or were skipped because enc is
        ' True.
        LireValeurs = True
    End Function

    '
    '============================================================================

    Private Sub chkAutoVerif_Click()
        ' Turning auto-verification on outside form loading recalculates at once. The manual
        ' images are hidden while it is on, the AUTOCALCUL_OFF image is shown then, and the
        ' setting is saved.
        With OptAffAtt(2)
            If .AutoVerif And Not iniLoadForm Then VerifAuto()

            imgVAL.Visible = Not .AutoVerif
            imgAPPLIQUE.Visible = Not .AutoVerif
            imgAUTOCALCUL_ON.Visible = Not .AutoVerif
            imgAUTOCALCUL_OFF.Visible = .AutoVerif
            wcfgInt(nprg, "AutoVerif", .AutoVerif)
        End With

    End Sub
    '
    '---- Mise à jour automatique du dessin
    Sub VerifAuto()

        ' Both guards are needed, because the change handlers only test IsInitializing.
        If iniLoadForm Or Not OptAffAtt(2).AutoVerif Then Exit Sub

        ' A failed silent read leaves the previous results and drawing on screen without any
        ' message.
        If Not Me.LireValeurs(True) Then Exit Sub

        ' tra is set to "P" before every automatic calculation.
        tra = "P"
        BLcalcul(True)
        affiche()
        redess()

    End Sub

    ''' <summary>
    ''' Choosing an angle from the list is routed to the text handler, so it acts the same as
    ''' typing.
    ''' </summary>
    Private Sub txtANGLE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtANGLE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        txtANGLE_TextChanged(txtANGLE, New System.EventArgs())
    End Sub
    '
    '-----------------------------------------------------------------------------------------
    Private Sub txtCoefNe_Change()
        ' Recalculates through VerifAuto, which applies its own loading and auto-verification
        ' checks.
        VerifAuto()
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below ignore events raised during initialization and
    ''' otherwise request an automatic recalculation.
    ''' </summary>
    Private Sub txtCON_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCON.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtCOTL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCOTL.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtCOTM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCOTM.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtCOTT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCOTT.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtCOTT0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCOTT0.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtD_RAID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtD_RAID.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtEbeton_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEbeton.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtEpMaxPlaEncNoRaid_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEpMaxPlaEncNoRaid.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtHMAS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHMAS.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtHPLA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHPLA.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtHRAID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHRAID.TextChanged
        If IsInitializing Then Exit Sub
        ' All stiffener height boxes share this handler, so a change in any of them recalculates
        ' the whole attachment.
        Dim Index As Short = txtHRAID.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtLBECHE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLBECHE.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtLMAS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLMAS.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtLONMINI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLONMINI.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtLONMINI.GetIndex(eventSender)
        VerifAuto()
    End Sub

    Private Sub txtLPLA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLPLA.TextChanged
        If IsInitializing Then Exit Sub
        Dim lplaq As Single
        lplaq = DBLval(txtLPLA.Text)
        ' Widths of 4 or less do not recalculate; for example, typing the first digit "3" of 300
        ' triggers nothing.
        If lplaq > 4 Then VerifAuto()
    End Sub

    Private Sub txtLTIG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLTIG.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtPLAQUETTE_DimModeVal_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLAQUETTE_DimModeVal.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtPlatine_TrouModeVal_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPlatine_TrouModeVal.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtPSI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPSI.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtRaidARTHaut_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidARTHaut.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtRaidArtLarg_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidArtLarg.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtROTMAX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtROTMAX.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtTitre_Attache_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Attache.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtTitre_Etude_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtTitre_Structure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        If iniLoadForm Then Exit Sub

        ' Index 0 does not name a standard file, so it is ignored.
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub

        Dim ini As Boolean
        Dim ficATT As String
        '------ chargement des données générales
        ficATT = dSTANDARD & cmbFicBLS.Items(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(2, "00")
        ' The file name is dSTANDARD, then the item text, then ".BLS02". Current values are read
        ' before loading, and a failed read does not stop the load.
        LireValeurs()
        BL02_Load(ficATT, True, False, True)
        '------redessine
        ini = iniLoadForm : iniLoadForm = True
        ' iniLoadForm is forced True while affiche refills the controls, so VerifAuto ignores the
        ' events this raises. The flag is then restored and a single recalculation runs.
        affiche()
        iniLoadForm = ini
        VerifAuto()

    End Sub
    '
    '-----------------------------------------------------------------------------------------

    Private Sub chkTIG_PRE_NoShear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTIG_PRE_NoShear.CheckedChanged
        ' Toggling the shear option recalculates unless the form is initializing.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    'UPGRADE_WARNING: L'événement chk_BCH_NoVerif_DIM.CheckStateChanged peut se déclencher lorsque le formulaire est initialisé. Cliquez pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chk_BCH_NoVerif_DIM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_BCH_NoVerif_DIM.CheckedChanged
        ' Toggling the dimension-check option for the bêche recalculates unless the form is
        ' initializing.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

End Class
