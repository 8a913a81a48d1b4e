' Event handlers for the BL07 parameter form, covering its checkboxes and combo boxes. Nearly
' every handler returns at once while IsInitializing is set; otherwise it calls VerifAuto so the
' parameters are checked again after each edit. Symmetry checkboxes and the index-0 combo handlers
' pass paired controls (index 0 with 1, or 2 with 3) to the Copie helpers, so side 0 drives side
' 1. Bou_IniSaisie and JAR_Visible only recompute which entry controls are visible. cmbBouFic and
' cmbFicBLS read files and refill controls; cmbFicBLS sets COMMUN.iniLoadForm while it redisplays
' values and restores it afterwards.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.ApplicationServices
Partial Friend Class BL07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As in the other plain checkbox handlers, the IsInitializing guard stops VerifAuto from
    ''' running when control values are set in code while the form is being built.
    ''' </summary>
    Private Sub chk_AtmosAgressiv_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_AtmosAgressiv.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_BouSym_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_BouSym.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_Calcul_Wld_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Calcul_Wld.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_Filetage_NoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Filetage_NoCis.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when called directly. It reads and writes entry 7 of
    ''' CMN_PTQ_ATT.OptAffAtt.
    ''' </summary>
    Private Sub chkAutoVerif_Click()
        Dim k As Integer = 7

        ' Verification is rerun only when the AutoVerif flag is on and no form load is in
        ' progress, that is, when COMMUN.iniLoadForm is False.
        If CMN_PTQ_ATT.OptAffAtt(k).AutoVerif And Not COMMUN.iniLoadForm Then
            VerifAuto()
        End If

        ' The validate, apply and AUTOCALCUL_ON images show only when AutoVerif is off, and
        ' imgAUTOCALCUL_OFF shows only when it is on. Exactly one of the two autocalc images is
        ' therefore visible.
        imgVALIDER.Visible = Not CMN_PTQ_ATT.OptAffAtt(k).AutoVerif
        imgAPPLIQUER.Visible = Not CMN_PTQ_ATT.OptAffAtt(k).AutoVerif

        imgAUTOCALCUL_ON.Visible = Not CMN_PTQ_ATT.OptAffAtt(k).AutoVerif
        imgAUTOCALCUL_OFF.Visible = CMN_PTQ_ATT.OptAffAtt(k).AutoVerif
        ' Saves the flag under the key "AutoVerif" through COMMUN.wcfgInt. CShort of a VB Boolean
        ' gives -1 for True and 0 for False.
        COMMUN.wcfgInt(nprg, "AutoVerif", CShort(CMN_PTQ_ATT.OptAffAtt(k).AutoVerif))
    End Sub

    Private Sub chk_MsgDétailCollision_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_MsgDétailCollision.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_MsgRappelDispoConstr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_MsgRappelDispoConstr.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_Verif_PLA_soudable_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Verif_PLA_soudable.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' When the box is unchecked, frame 1 is shown and frame 0 is titled with wPouD. When it is
    ''' checked, frame 1 is hidden, the title is blank, and the side-0 upper and lower jarret values
    ''' are passed to side 1.
    ''' </summary>
    Private Sub chk_sym_jar_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_sym_jar.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim iFRAME As Boolean

        iFRAME = chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Unchecked
        frmJAR(1).Visible = iFRAME
        frmJAR(0).Text = IIf(iFRAME, wPouD, "")

        If chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked Then
            JarCopieCmb01(cmbJarretSup_TYP(0), cmbJarretSup_TYP(1))
            JarCopieTxt01(txtJarretSup_Lng(0), txtJarretSup_Lng(1))
            ' The height fields are crossed: side 0 hFIN goes with side 1 hDEB, and side 0 hDEB
            ' goes with side 1 hFIN.
            JarCopieTxt01(txtJARSUP_hFIN(0), txtJARSUP_hDEB(1))
            JarCopieTxt01(txtJARSUP_hDEB(0), txtJARSUP_hFIN(1))
            ' The section index is copied directly. The side-1 label is then rebuilt from it, and
            ' METAL.OnChange_Sec receives the side-1 minus and plus images.
            JarSup_Sec(1) = JarSup_Sec(0)
            SEC_JarSup(1).Text = LibelléSection(JarSup_Sec(0), True, 1, 1, False, -1)
            METAL.OnChange_Sec(JarSup_Sec(1), imgJARSUP_SEC_Moins(1), imgJARSUP_SEC_Plus(1), False)

            JarCopieCmb01(cmbJarretInf_TYP(0), cmbJarretInf_TYP(1))
            JarCopieTxt01(txtJarretInf_Lng(0), txtJarretInf_Lng(1))
            JarCopieTxt01(txtJARINF_hFIN(0), txtJARINF_hDEB(1))
            JarCopieTxt01(txtJARINF_hDEB(0), txtJARINF_hFIN(1))
            JarInf_Sec(1) = JarInf_Sec(0)
            SEC_JarINF(1).Text = LibelléSection(JarInf_Sec(0), True, 1, 1, False, -1)
            METAL.OnChange_Sec(JarInf_Sec(1), imgJARINF_SEC_Moins(1), imgJARINF_SEC_Plus(1), False)
            ' VerifAuto runs only in the checked branch, so unchecking the box changes visibility
            ' and nothing else.
            VerifAuto()
        End If
    End Sub

    Private Sub chk_Sym_RBE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Sym_RBE.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim iFRAME As Boolean
        Dim K As Short

        iFRAME = chk_Sym_RBE.CheckState = System.Windows.Forms.CheckState.Unchecked
        frmRBE(1).Visible = iFRAME
        frmRBE(0).Text = IIf(iFRAME, wPouD, "")

        If chk_Sym_RBE.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' With Step 2, K takes only the values 0 and 2, so the pairs (0,1) and (2,3) are
            ' handled. Each txtRBE_* array and cmbRBE_mat therefore needs at least four elements.
            For K = 0 To 2 Step 2
                RBECopieTxt01(txtRBE_e(K), txtRBE_e(K + 1))
                RBECopieTxt01(txtRBE_h(K), txtRBE_h(K + 1))
                RBECopieTxt01(txtRBE_lng(K), txtRBE_lng(K + 1))
                RBECopieCmb01(cmbRBE_mat(K), cmbRBE_mat(K + 1))
            Next K
            VerifAuto()
        End If
    End Sub

    Private Sub chk_Sym_RenAile_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Sym_RenAile.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim iFRAME As Boolean

        iFRAME = chk_Sym_RenAile.CheckState = System.Windows.Forms.CheckState.Unchecked
        frmRenAile(1).Visible = iFRAME
        frmRenAile(0).Text = IIf(iFRAME, wPouD, "")

        ' Both the upper and lower wing sets, each with its material combo, are passed from index
        ' 0 to index 1.
        If chk_Sym_RenAile.CheckState = System.Windows.Forms.CheckState.Checked Then
            RenAileCopieCmb01(cmbRenAileSup(0), cmbRenAileSup(1))
            RenAileCopieTxt01(txtRenAileSup_E(0), txtRenAileSup_E(1))
            RenAileCopieTxt01(txtRenAileSup_B(0), txtRenAileSup_B(1))
            RenAileCopieTxt01(txtRenAileSup_L(0), txtRenAileSup_L(1))
            RenAileCopieCmb01(cmb_RenAileSup_mat(0), cmb_RenAileSup_mat(1))
            RenAileCopieCmb01(cmbRenAileInf(0), cmbRenAileInf(1))
            RenAileCopieTxt01(txtRenAileInf_E(0), txtRenAileInf_E(1))
            RenAileCopieTxt01(txtRenAileInf_B(0), txtRenAileInf_B(1))
            RenAileCopieTxt01(txtRenAileInf_L(0), txtRenAileInf_L(1))
            RenAileCopieCmb01(cmb_RenAileInf_mat(0), cmb_RenAileInf_mat(1))


            VerifAuto()
        End If
    End Sub

    Private Sub chk_SupprBouCollision_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_SupprBouCollision.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub chk_VerifSecRDM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles chk_VerifSecRDM.CheckStateChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmb_RenAileSup_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_RenAileSup_mat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' GetIndex gives the sender's position in the control array. Only a change on index 0 is
        ' pushed to index 1; a change made directly on index 1 stays independent.
        Dim k As Short = cmb_RenAileSup_mat.GetIndex(eventSender)
        If k = 0 Then
            RenAileCopieCmb01(cmb_RenAileSup_mat(0), cmb_RenAileSup_mat(1))
        End If
        VerifAuto()
    End Sub

    Private Sub cmb_RenAileinf_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_RenAileInf_mat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As Short = cmb_RenAileInf_mat.GetIndex(eventSender)
        If k = 0 Then
            RenAileCopieCmb01(cmb_RenAileInf_mat(0), cmb_RenAileInf_mat(1))
        End If
        VerifAuto()
    End Sub

    Private Sub cmbART91_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbART91.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbBOU_RepartMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_RepartMode.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
        ' Bou_IniSaisie runs after VerifAuto, so the visibility it sets follows the mode just
        ' selected.
        Bou_IniSaisie()
    End Sub

    ''' <summary>
    ''' Visibility depends on two things: ModifBOU and the repartition mode. When ModifBOU is False,
    ''' every entry control is hidden and only lvwBOU shows. SelectedIndex is cast straight to
    ''' e07_Bou_RepartMode, so the combo's item order must match the enum values. An index of -1
    ''' falls into Case Else.
    ''' </summary>
    Public Sub Bou_IniSaisie()
        Dim K As Short
        Dim ERR_ As Boolean
        Dim eBou_RepartMode As BL07_Module_EncPouPou.e07_Bou_RepartMode = cmbBOU_RepartMode.SelectedIndex
        ' ERR_ here decides whether the origin selection is offered. It is False for NbBou and
        ' DistMax and True for every other value, including DistCst, LstDist, LstX and -1.
        Select Case eBou_RepartMode
            Case BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_NbBou, BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistMax
                ERR_ = False
            Case Else
                ERR_ = True
        End Select


        lblBOU_Origine.Visible = ERR_ And ModifBOU
        cmbBOU_Origine.Visible = ERR_ And ModifBOU
        lblBOU_RepartMode.Visible = ModifBOU
        cmbBOU_RepartMode.Visible = ModifBOU

        lblBOU_dx.Visible = ModifBOU

        lblBOU_P0.Visible = ModifBOU
        ' Elements 4 and 5 of the cmbPA_* arrays belong to the bolt start point. They are never
        ' paired or passed by the PA handlers below.
        For K = 4 To 5
            cmbPA_type(K).Visible = ModifBOU
            cmbPA_PosH(K).Visible = ModifBOU
            cmbPA_PosV(K).Visible = ModifBOU
            cmbPA_num(K).Visible = ModifBOU
        Next K
        txtBOU_P0dx.Visible = ModifBOU
        urtf_dim(15).Visible = ModifBOU
        lblBOU_P1.Visible = ModifBOU
        txtBOU_P1dx.Visible = ModifBOU

        ' Resulting layout: DistMax shows txtBOU_DistMax and urtf_dim(17). DistCst shows
        ' txtBOU_Dist, urtf_dim(17) and txtBOU_nbBOU. NbBou shows txtBOU_nbBOU only. LstDist and
        ' LstX show txtBOU_LST and urtf_dim(21).
        ERR_ = ModifBOU And eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistMax
        txtBOU_DistMax.Visible = ERR_

        ERR_ = ModifBOU And (eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistCst _
                            Or eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistMax)
        urtf_dim(17).Visible = ERR_

        ERR_ = ModifBOU And (eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistCst)
        txtBOU_Dist.Visible = ERR_

        ERR_ = ModifBOU And (eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_NbBou _
                              Or eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_DistCst)
        txtBOU_nbBOU.Visible = ERR_

        ERR_ = ModifBOU And (eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_LstDist _
                              Or eBou_RepartMode = BL07_Module_EncPouPou.e07_Bou_RepartMode.a07_BouRepartMode_LstX)
        txtBOU_LST.Visible = ERR_
        urtf_dim(21).Visible = ERR_

        ' The list view and the entry controls are mutually exclusive, both governed by ModifBOU.
        lvwBOU.Visible = Not ModifBOU

    End Sub

    Private Sub cmbBOU_Origine_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_Origine.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbBouDia_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouDia.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' Keeps the up-down control's value equal to the combo index, matching the 0 to Count-1
        ' range set in the bolt-file handler.
        upDown_BoltsDiameter.Value = cmbBouDia.SelectedIndex
        VerifAuto()
    End Sub

    Private Sub cmbBouCls_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouCls.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    ''' <summary>
    ''' Builds the path from COMMUN.dprg, the combo text and ".BLB". If VB.Dir finds no such file,
    ''' nothing on the form changes.
    ''' </summary>
    Private Sub cmbBouFic_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouFic.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim vbou As Single
        Dim vBlsET As METAL.Tclas()
        Dim wNOMFIC As String
        Dim wNSIG As Short
        Dim wN As Single
        Dim K As Short
        Dim vstring As String = ""

        vBlsET = New METAL.Tclas(12) {}
        wNOMFIC = COMMUN.dprg & cmbBouFic.Text & ".BLB"
        If VB.Dir(wNOMFIC) > "" Then
            ' After this call the handler reads its results from wNSIG (number of classes), vBlsET
            ' (1-based, sized for indices 0 to 12) and wN.
            METAL.LoadFicBou(wNOMFIC, wN, vstring, vstring, wNSIG, vBlsET, METAL.nbou, METAL.bou, wN)

            With cmbBouCls
                ' The current class value, or BouCls_ini when nothing is selected, is captured
                ' before Items.Clear, then reselected if a loaded class matches it. Items start at
                ' 0 while vBlsET is read from 1, hence K - 1. For example, a match on vBlsET(3)
                ' selects item 2.
                If .SelectedIndex = -1 Then
                    vbou = BouCls_ini
                Else
                    vbou = COMMUN.cmb_val(cmbBouCls)
                End If
                .Items.Clear()
                For K = 1 To wNSIG
                    .Items.Add(CStr(vBlsET(K).ClasBou))
                    If vbou = vBlsET(K).ClasBou Then
                        .SelectedIndex = K - 1
                        ' The tooltip shows the matching class's sig multiplied by 1000, formatted
                        ' by valPRS and followed by Unit_PRS.
                        ToolTip1.SetToolTip(cmbBouCls, valPRS(vBlsET(K).sig * 1000) & Unit_PRS())
                    End If
                Next K
                ' If no loaded class matches the remembered value, the first item is selected and
                ' its tooltip uses vBlsET(1).
                If .SelectedIndex = -1 Then
                    .SelectedIndex = 0
                    ToolTip1.SetToolTip(cmbBouCls, valPRS(vBlsET(1).sig * 1000) & Unit_PRS())
                End If
            End With
            ' Refills the diameter combo with BouDia_ini as the default, then resizes the up-down
            ' control to the new item count.
            BOLERO1.Ini_CmbBou(cmbBouDia, BouDia_ini)
            upDown_BoltsDiameter.Minimum = 0
            upDown_BoltsDiameter.Maximum = cmbBouDia.Items.Count - 1
            upDown_BoltsDiameter.Value = cmbBouDia.SelectedIndex
            ' If wN > 0, the high-resistance controls (class, friction) show and
            ' chk_Filetage_NoCis and the ordinary-bolt label hide. If wN = 0, the reverse holds. A
            ' negative wN would hide both groups.
            lblClasseAttHR.Visible = wN > 0
            cmbClasseAttHR.Visible = wN > 0
            lblFROT.Visible = wN > 0
            txtFROT.Visible = wN > 0
            cmbFROT.Visible = wN > 0

            lblOPTCAL_BOUhr.Visible = wN > 0
            chk_Filetage_NoCis.Visible = wN = 0
            lblOPTCAL_BOUordinaire.Visible = wN = 0
        End If
    End Sub

    Private Sub cmbClasseAttHR_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseAttHR.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbDirPla_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDirPla.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim vWF As String
        Dim v1 As Short
        Dim ERR_ As Boolean
        ' Besides IsInitializing, a COMMUN.iniLoadForm in progress or the selection of item 0 also
        ' stops any loading.
        If COMMUN.iniLoadForm Then Exit Sub
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub

        ' The file name is COMMUN.dSTANDARD plus the item text plus ".BLS07", because Format(7,
        ' "00") yields "07".
        vWF = COMMUN.dSTANDARD & cmbFicBLS.Items(cmbFicBLS.SelectedIndex).ToString() & ".BLS" & VB6.Format(CShort(7), "00")
        ' Get_Val runs before BL07_Load, so the form's current values are collected first.
        Get_Val()
        BL07_Load(vWF, True, False, True)


        ' The previous iniLoadForm is saved in ERR_ and forced True while the bolt groups are
        ' copied and affi_val redisplays. Code that checks iniLoadForm, such as chkAutoVerif_Click
        ' and this handler, is therefore held back. The flag is restored before the final
        ' VerifAuto.
        ERR_ = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        NbGrpBou = a07_VAL.NbGrpBou
        ' Groups are 1-based. NbGrpBou is set first, then groups 1 to a07_VAL.NbGrpBou are filled
        ' through setFrom.
        For v1 = 1 To a07_VAL.NbGrpBou
            With GrpBou(v1)
               .setFrom(a07_VAL.GrpBou(v1))
            End With
        Next v1
        affi_val()
        COMMUN.iniLoadForm = ERR_
        VerifAuto()
    End Sub

    Private Sub cmbJarretSup_Typ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbJarretSup_TYP.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As Short = cmbJarretSup_TYP.GetIndex(eventSender)
        If k = 0 Then
            JarCopieCmb01(cmbJarretSup_TYP(0), cmbJarretSup_TYP(1))
        End If
        VerifAuto()
        ' JAR_Visible runs after VerifAuto so the frames follow the new type index.
        JAR_Visible()
    End Sub

    Private Sub cmbJarretInf_Typ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbJarretInf_TYP.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As Short = cmbJarretInf_TYP.GetIndex(eventSender)
        If k = 0 Then
            JarCopieCmb01(cmbJarretInf_TYP(0), cmbJarretInf_TYP(1))
        End If
        VerifAuto()
        JAR_Visible()

    End Sub

    ''' <summary>
    ''' For each jarret combo, index 0 shows no frames, any positive index shows the dimension
    ''' frame, and index 2 also shows the section frame. The shared column labels appear when either
    ''' side needs them. For example, upper side 0 at 2 and side 1 at 1 shows both dimension frames,
    ''' only section frame 0, lblJARSUP_SEC, and the length and height labels.
    ''' </summary>
    Sub JAR_Visible()
        Dim ERR_ As Boolean
        Dim vOK As Short
        Dim v1 As Short
        Dim v2 As Short
        Dim sym As Boolean
        Dim j01 As Short
        Dim j02 As Short

        sym = chk_sym_jar.CheckState = System.Windows.Forms.CheckState.Checked

        j01 = cmbJarretSup_TYP(0).SelectedIndex()
        frmJARSUP_SEC(0).Visible = j01 = 2
        frmJARSUP_DIM(0).Visible = j01 > 0
        j02 = cmbJarretSup_TYP(1).SelectedIndex()
        frmJARSUP_SEC(1).Visible = j02 = 2
        frmJARSUP_DIM(1).Visible = j02 > 0

        v1 = cmbJarretInf_TYP(0).SelectedIndex()
        frmJARINF_SEC(0).Visible = v1 = 2
        frmJARINF_DIM(0).Visible = v1 > 0
        v2 = cmbJarretInf_TYP(1).SelectedIndex()
        frmJARINF_SEC(1).Visible = v2 = 2
        frmJARINF_DIM(1).Visible = v2 > 0

        ERR_ = j01 = 2 Or j02 = 2
        lblJARSUP_SEC.Visible = ERR_
        ERR_ = j01 > 0 Or j02 > 0
        lblJARSUP_Lng.Visible = ERR_
        lblJARSUP_h.Visible = ERR_

        ERR_ = v1 = 2 Or v2 = 2
        lblJARINF_SEC.Visible = ERR_
        ERR_ = v1 > 0 Or v2 > 0
        lblJARINF_Lng.Visible = ERR_
        lblJARINF_h.Visible = ERR_
    End Sub

    Private Sub cmbLIM_GdHaut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLIM_GdHaut.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbNbFilesV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbFilesV.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
        Dim ERR_ As Boolean
        ' Only the item whose ItemData is 4 enables the inner/outer distance label and field.
        ' VerifAuto has already run at this point.
        ERR_ = COMMUN.CMB_ItemData(cmbNbFilesV) = 4
        lblFileV_dIntExt.Enabled = ERR_
        txtFileV_dIntExt.Enabled = ERR_
    End Sub

    Private Sub cmbOptGenBou_tri_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbOptGenBou_tri.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbPA_num_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPA_num.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim iPlaCaf As Short = cmbPA_num.GetIndex(eventSender)
        VerifAuto()
    End Sub
    Private Sub cmbPA_type_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPA_type.SelectedIndexChanged
        If IsInitializing Then Exit Sub


        Dim k As Short = cmbPA_type.GetIndex((eventSender))
        ' Index 0 is passed to 1 and index 2 to 3. Indices 1, 3, 4 and 5 propagate nothing.
        ' BL07_cmbPA_type_OnClick then receives the changed index before VerifAuto runs.
        Select Case k
            Case 0
                PLACopieCmb01(cmbPA_type(0), cmbPA_type(1))
            Case 2
                PLACopieCmb01(cmbPA_type(2), cmbPA_type(3))
        End Select
        BL07_cmbPA_type_OnClick(Me, k)
        VerifAuto()

    End Sub

    Private Sub cmbPA_PosH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPA_PosH.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As Short
        k = cmbPA_PosH.GetIndex((eventSender))
        ' Same pairing as the type combos: 0 to 1 and 2 to 3.
        Select Case k
            Case 0
                PLACopieCmb01(cmbPA_PosH(0), cmbPA_PosH(1))
            Case 2
                PLACopieCmb01(cmbPA_PosH(2), cmbPA_PosH(3))
        End Select
        VerifAuto()
    End Sub

    Private Sub cmbPA_PosV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPA_PosV.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim iChamp As Short
        iChamp = cmbPA_PosV.GetIndex((eventSender))
        ' Vertical positions follow the same 0→1 and 2→3 pairing before verification.
        Select Case iChamp
            Case 0
                PLACopieCmb01(cmbPA_PosV(0), cmbPA_PosV(1))
            Case 2
                PLACopieCmb01(cmbPA_PosV(2), cmbPA_PosV(3))
        End Select
        VerifAuto()


    End Sub


    Private Sub cmbPLAmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPlaMat.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim k As Short = cmbPlaMat.GetIndex((eventSender))

        ' Only a change on index 0 is passed to the index-1 material combo, as with the other
        ' paired combos.
        If k = 0 Then
            PLACopieCmb01(cmbPlaMat(0), cmbPlaMat(1))
        End If

        VerifAuto()

    End Sub

End Class
