' Part of the BL10 form: it copies the form's entries into the att10 record and shared globals,
' runs BL10_calcul without a report engine and redraws the result. Per-diagonal controls come in
' zero-based control arrays whose index d maps to att10.diag(d + 1). Almost every edit handler
' returns at once while IsInitializing is set, and otherwise ends in VerifAuto, the single path
' that reads, calculates and redraws. VerifAuto does nothing while iniLoadForm is set or the
' form's auto-check option is off. The section plus/minus buttons only build command strings for
' xcmd, and OnChgPSec and OnChgDSec react once a section has changed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Imports System.Drawing.Printing
Imports System.Object
Imports RTFENGINECOMLib

#Region "rem"
#End Region

Partial Friend Class BL10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every field into att10 and the globals it reads, in two passes over the diagonals:
    ''' the first pass sets material, section, orientation and angle, the second the clevis, gusset
    ''' and bolt values. It sets its result to True and then runs BL10_calcul with a Nothing engine,
    ''' so the values are calculated as soon as they are read.
    ''' </summary>
    Private Function LireValeurs() As Boolean
        ' Only slots 1 to Diag_nbre are used, matching the 1-based diag(i); slot 0 stays empty.
        Dim angle(3) As Single
        Dim i As Short
        A10_Elev_PGOU_ini = (chk_PGOU_ini.CheckState = CheckState.Checked)

        ' The angle text goes through Get_ROT and then R2D before it is stored, and the same
        ' conversion is applied to each diagonal angle.
        Dim Prim_angle As Single = R2D(RTF_module.Get_ROT(txtPRIM_ANGLE.Text))
        ' SelectedIndex is zero-based, so the first combo entry means one diagonal; for example,
        ' index 2 gives 3 diagonals.
        Dim Diag_nbre As Short = cmbNbreDiag.SelectedIndex + 1

        '° Info Generales
        Etude = txtTitre_Etude.Text
        BOLERO1.TitreStructure = txtTitre_Structure.Text
        BOLERO1.TitreAttache = txtTitre_Attache.Text
        ' Recup_RepPage receives the form itself and reads the page and chapter fields from it.
        Recup_RepPage(Me)

        '° Info Specifiques   
        att10.PGOU_NoVerifPince = (chk_PGOU_NoPince.CheckState = CheckState.Checked)
        att10.SBAR_NoVerif = (chk_SBAR_NoVerif.CheckState = CheckState.Checked)

        att10.NoVerif_EpChp = (chk_NoVerif_EpChp.CheckState = CheckState.Checked)
        att10.DeformationGenante = (chk_DeformationGenante.CheckState = CheckState.Checked)
        att10.FiletageNoCis = (chk_FiletageNoCis.CheckState = CheckState.Checked)

        ' cmb_val reads the value shown in the combo, unlike CMB_ItemData and CmbMat_numat, which
        ' read a material number behind the entry.
        att10.BouClasse.ClasBou = cmb_val(cmbClasseBou)

        ';    Angles ;  Section ; Matériaux ---------------------------------------------
        att10.P_numat = CMB_ItemData(cmbP_MAT)
        att10.PGOU_numat_ini = CmbMat_numat(cmbMAT)

        att10.GOU_e = Get_DIM(txtGOU_POT_EP.Text, True, False)
        att10.PGOU_dx_avant = Get_DIM(txtPGOU_dx_avant.Text, False, False)
        att10.PGOU_dx_arriere = Get_DIM(txtPGOU_dx_arriere.Text, False, False)
        att10.PGOU_PostTrait_LstBord = Lst2bit(txt_PGOU_SupprBord_Lst.Text)
        att10.PGOU_PostTrait = cmb_PGOU_PostTrait.SelectedIndex
        ';----
        att10.PWLD.matnu = CmbMat_numat(cmb_PWELD_mat)
        att10.PWLD.a_ini = Get_DIM(txt_PWELD_a.Text, True, False)

        att10.WLD_numat = CmbMat_numat(cmbQsoud)

        For i = 1 To Diag_nbre
            ' Diagonal i takes its angle from text box i - 1; with two diagonals, boxes 0 and 1
            ' fill angle(1) and angle(2).
            angle(i) = R2D(RTF_module.Get_ROT(txtDIAG_ANGLE(i - 1).Text))
        Next i
        '=================================GENERAL=====================================
        att10.prim_angle = Prim_angle
        att10.nbre_diag = Diag_nbre
        ' prim_sec is the current primary section, which the section navigation keeps up to date
        ' before this is read.
        att10.sec_ini = prim_sec
        att10.prim_tourne = chkP_tourne.CheckState = CheckState.Checked
        att10.prim_angle = Prim_angle
        ' Angle

        Dim d As Short
        ' First pass: d is the zero-based control index of diagonal i.
        For i = 1 To Diag_nbre
            d = i - 1
            att10.diag(i).numat = CMB_ItemData(cmbD_MAT(d))
            att10.diag(i).tourne = (chkD_TOURNE(d).CheckState = CheckState.Checked)

            att10.diag(i).sec_ini = diag_sec(i)
            ' A diagonal after the first whose section form is Q takes diagonal 1's section
            ' instead, so only diagonal 1 can set a Q section.
            If att10.diag(i).sec_ini.pro.typ = e_SectionForm.Q And i > 1 Then
                att10.diag(i).sec_ini = att10.diag(1).sec_ini
            End If
            att10.diag(i).angle = angle(i)
            ' Diagonal 1 has no copy flag, so chk_CopieDiag1 is read only at indices 1 and 2.
            If i > 1 Then att10.diag(i).CopieDiag1 = (chk_CopieDiag1(d).CheckState = CheckState.Checked)
        Next i

        ' att10.nbre_diag was set from Diag_nbre above, so this pass covers the same diagonals as
        ' the first.
        For i = 1 To att10.nbre_diag
            d = i - 1
            att10.diag(i).gchp.debord = Get_DIM(txtPGOU_Débord(d).Text, False, False)

            att10.diag(i).gchp.BouDiaIni = cmb_val(cmbDiaBou(d))

            att10.diag(i).gchp.Bou_NX = cmb_val(cmbBOU_NX(d))
            att10.diag(i).gchp.Bou_dx_ini = Get_DIM(txtBOU_DX(d).Text, True, False)
            att10.diag(i).gchp.Bou_NY = cmb_val(cmbBOU_NY(d))
            att10.diag(i).gchp.Bou_dy_ini = Get_DIM(txtBOU_DY(d).Text, True, False)
            att10.diag(i).gchp.Bou_Pince1_ini = Get_DIM(txtBOU_P1(d).Text, True, False)
            att10.diag(i).gchp.Bou_Pince2_ini = Get_DIM(txtBOU_P2(d).Text, True, False)
            att10.diag(i).gchp.Gou_B_ini = Get_DIM(txtGOU_B(d).Text, False, False)
            att10.diag(i).gchp.Gou_H_ini = Get_DIM(txtGOU_H(d).Text, False, False)
            att10.diag(i).gchp.Gou_E_ini = Get_DIM(txtGOU_E(d).Text, False, False)
            att10.diag(i).gchp.Gou_Nb = cmb_val(cmbGOU_NB(d))
            att10.diag(i).gchp.Gou_Pos = cmb_val(cmbGOU_POS(d))
            att10.diag(i).gchp.Gou_Coin = Get_DIM(txtGOU_COIN(d).Text, False, False)
            att10.diag(i).gchp.Chp_B_ini = Get_DIM(txtCHP_B(d).Text, False, False)
            att10.diag(i).gchp.Chp_H_ini = Get_DIM(txtCHP_H(d).Text, False, False)
            att10.diag(i).gchp.Chp_E_ini = Get_DIM(txtCHP_E(d).Text, False, False)
            att10.diag(i).gchp.Chp_Asoud_ini = Get_DIM(txtSoud_Chp_Tub(d).Text, True, False)
            att10.diag(i).gchp.Gou_Asoud_ini = Get_DIM(txtSoud_Gou_Chp(d).Text, True, False)
            att10.diag(i).gchp.jeu_prim = Get_DIM(txtJEU_POT(d).Text, False, False)
            att10.diag(i).gchp.Jeu_Chape = Get_DIM(txtJEU_CHP(d).Text, False, False)
            att10.diag(i).gchp.GOU_numat = CmbMat_numat(cmbDGOU_MAT(d))

            att10.diag(i).gchp.Gou_Pen = (chkGOU_PEN(d).CheckState = CheckState.Checked)
            ' The length is read whether or not the penetration box is checked; GOU_PEN_Click only
            ' changes whether the field can be edited.
            att10.diag(i).gchp.Pen_L_ini = Get_DIM(LNG_PEN(d).Text, True, False)
        Next i
        LireValeurs = True

        Dim null_gr As GrRtfDocumentEngine = Nothing

        BL10_calcul(null_gr)

    End Function
    ''' <summary>
    ''' Toggles the three "no check" boxes as a group. While they change, iniLoadForm is forced True
    ''' so any VerifAuto they trigger returns early, and one check runs once the old flag is
    ''' restored.
    ''' </summary>
    Private Sub lbl_NoVerif_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_NoVerif.Click
        Dim iniLoadForm_sav As Boolean
        With Me
            iniLoadForm_sav = iniLoadForm
            iniLoadForm = True
            ' With Unchecked = 0 and Checked = 1, the product is 1 only when all three are
            ' checked, giving b = 0 (clear all); if any is unchecked the product is 0 and b = 1
            ' (check all).
            Dim b As Short = 1 - CShort(.chk_SBAR_NoVerif.CheckState) * CShort(.chk_PGOU_NoPince.CheckState) * CShort(.chk_NoVerif_EpChp.CheckState)
            .chk_SBAR_NoVerif.CheckState = b
            .chk_PGOU_NoPince.CheckState = b
            .chk_NoVerif_EpChp.CheckState = b
            iniLoadForm = iniLoadForm_sav
            .VerifAuto()
        End With
    End Sub
    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        With Me
            ' OuvreOnglet must be set before ShowDialog so the settings dialog opens with the
            ' right page; the label is refreshed after the modal dialog closes.
            OuvreOnglet = 2
            Cfg_Ed.ShowDialog()
            Ini_lblOptEd(Me, True)
        End With
    End Sub
    ''' <summary>
    ''' Keeps the three SSDiag controls on the same page, so switching page for one diagonal
    ''' switches it for the others.
    ''' </summary>
    Private Sub SSDiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSDiag.SelectedIndexChanged

        Dim Index As Short = SSDiag.GetIndex(eventSender)
        ' Static, so the hashtable keeps the last page per control index across calls; a missing
        ' key reads as Nothing, which becomes 0.
        Static temp As Hashtable = New Hashtable()
        Dim DerniereValeurCmbNDiag As Short = temp(Index)
        Dim A10_PREMIER_NDIAG As Short
        Dim NDIAG_CMB As Short

        NDIAG_CMB = SSDiag(Index).SelectedIndex

        ' Setting the other controls' SelectedIndex can raise this same handler for them; each
        ' nested call copies the same index again.
        For A10_PREMIER_NDIAG = 0 To 2
            SSDiag(A10_PREMIER_NDIAG).SelectedIndex = NDIAG_CMB
        Next A10_PREMIER_NDIAG

        temp(Index) = SSDiag(Index).SelectedIndex
    End Sub
    Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        ' Maps the main tab to a diagonal number and redraws only when that number changes.
        Static DerniereValeurSSTAB1 As Short = SSTab1.SelectedIndex
        Dim nudiag As Short = SSTab1.SelectedIndex - 1
        ' Tab 0 gives -1 and any tab past 4 gives more than 3; both fall back to 0. For example,
        ' tab 2 gives diagonal number 1.
        If nudiag < 0 Or nudiag > 3 Then nudiag = 0
        ' allum_nudiag is the shared value redess uses, and comparing first avoids a redraw when
        ' the number is unchanged.
        If allum_nudiag <> nudiag Then
            allum_nudiag = nudiag
            redess()
        End If
        DerniereValeurSSTAB1 = SSTab1.SelectedIndex
    End Sub
    Private Sub txtCHP_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCHP_E.TextChanged
        ' IsInitializing is set while the form builds its controls; text set at that time must not
        ' start a calculation.
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtCHP_E.GetIndex(eventSender)
        With txtCHP_E(Index)
            ' Only an edit in the first diagonal's box (Index 0) passes all three boxes to
            ' CopyTXT; edits in boxes 1 and 2 go straight to VerifAuto.
            If Index = 0 Then Me.CopyTXT(txtCHP_E(CShort(0)), txtCHP_E(CShort(1)), txtCHP_E(CShort(2)))
            VerifAuto()
        End With
    End Sub
    Private Sub txtDIAG_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDIAG_ANGLE.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtDIAG_ANGLE.GetIndex(eventSender)
        With txtDIAG_ANGLE(Index)

            VerifAuto()
        End With
    End Sub
    Private Sub txtGOU_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOU_E.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtGOU_E.GetIndex(eventSender)
        With txtGOU_E(Index)
            If Index = 0 Then Me.CopyTXT(txtGOU_E(CShort(0)), txtGOU_E(CShort(1)), txtGOU_E(CShort(2)))
            VerifAuto()
        End With
    End Sub
    Private Sub txtGOU_POT_EP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOU_POT_EP.TextChanged
        If IsInitializing Then Exit Sub
        With txtGOU_POT_EP

            VerifAuto()
        End With
    End Sub
    Private Sub txt_PWELD_a_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PWELD_a.TextChanged
        If IsInitializing Then Exit Sub
        With txt_PWELD_a

            VerifAuto()
        End With
    End Sub
    Private Sub txtPGOU_Débord_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_Débord.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtPGOU_Débord.GetIndex(eventSender)
        With txtPGOU_Débord(Index)
            If Index = 0 Then Me.CopyTXT(txtPGOU_Débord(CShort(0)), txtPGOU_Débord(CShort(1)), txtPGOU_Débord(CShort(2)))
            VerifAuto()
        End With
    End Sub
    Private Sub txtPGOU_dx_arriere_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_dx_arriere.TextChanged
        If IsInitializing Then Exit Sub
        With txtPGOU_dx_arriere

            VerifAuto()
        End With
    End Sub
    Private Sub txtPGOU_dx_avant_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPGOU_dx_avant.TextChanged
        If IsInitializing Then Exit Sub
        With txtPGOU_dx_avant

            VerifAuto()
        End With
    End Sub
    Private Sub txtPRIM_ANGLE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRIM_ANGLE.TextChanged
        If IsInitializing Then Exit Sub
        With txtPRIM_ANGLE

            VerifAuto()
        End With
    End Sub
    ''' <summary>
    ''' DerButtonMouse is the last button pressed, recorded elsewhere; right click sends
    ''' "PSEC_PREM", left click "PSEC_PREC", and any other button leaves the suffix empty, giving
    ''' "PSEC_".
    ''' </summary>
    Private Sub imgpSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
        Dim suff As String = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : suff = "PREM"
            Case e_MouseButton.LEFT : suff = "PREC"
        End Select
        xcmd("PSEC_" & suff)
    End Sub
    Private Sub imgpSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
        Dim suff As String = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : suff = "DERN"
            Case e_MouseButton.LEFT : suff = "SUIV"
        End Select
        xcmd("PSEC_" & suff)
    End Sub
    Private Sub imgDSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Moins.Click
        Dim Index As Short = imgDSEC_Moins.GetIndex(eventSender)
        Dim suff As String = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : suff = "PREM"
            Case e_MouseButton.LEFT : suff = "PREC"
        End Select
        ' + binds tighter than &, so Index + 1 is added first: a right click on control 1 sends
        ' "D2SEC_PREM", naming the 1-based diagonal.
        xcmd("D" & Index + 1 & "SEC_" & suff)
    End Sub
    Private Sub imgDSEC_plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDSEC_Plus.Click
        Dim Index As Short = imgDSEC_Plus.GetIndex(eventSender)
        Dim suff As String = ""
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : suff = "DERN"
            Case e_MouseButton.LEFT : suff = "SUIV"
        End Select
        xcmd("D" & Index + 1 & "SEC_" & suff)
    End Sub
    ''' <summary>
    ''' Runs after the primary section changes, to adjust the rotate box, the material list and the
    ''' plus/minus buttons, then recheck.
    ''' </summary>
    Public Sub OnChgPSec()
        With Me
            .chkP_tourne.Visible = ((prim_sec.pro.typ = e_SectionForm.K And prim_sec.pro.b <> prim_sec.pro.h) Or prim_sec.pro.typ = e_SectionForm.I)


            OnChg_Sec_Mat(cmbP_MAT, prim_sec.nuprf)
            OnChange_Sec(prim_sec, .imgPSEC_Moins, .imgPSEC_PLUS, False)


            .VerifAuto()
        End With
    End Sub
    ''' <summary>
    ''' nudiag is 1-based: it indexes diag_sec directly, and nudiag - 1 picks the matching control.
    ''' </summary>
    Public Sub OnChgDSec(ByRef nudiag As Short)
        With Me
            Dim d As Integer = nudiag


            ' Unlike the primary, a diagonal's rotate box appears only for a K section with b
            ' different from h, not for I.
            .chkD_TOURNE(nudiag - 1).Visible = (diag_sec(d).pro.typ = e_SectionForm.K And diag_sec(d).pro.b <> diag_sec(d).pro.h)


            OnChg_Sec_Mat(.cmbD_MAT(nudiag - 1), diag_sec(d).nuprf)

            OnChange_Sec(diag_sec(nudiag), .imgDSEC_Moins(nudiag - 1), .imgDSEC_Plus(nudiag - 1), False)

            .VerifAuto()
        End With
    End Sub

    ''' <summary>
    ''' When LockML is set, plus is disabled and minus hidden, and the method stops before icons and
    ''' tooltips are loaded.
    ''' </summary>
    Public Sub ini_plus_moins(ByRef img_PLUS As PictureBox, ByRef img_Moins As PictureBox)

        If LockML Then
            img_PLUS.Enabled = False
            img_Moins.Visible = False
            Exit Sub
        End If

        With img_PLUS
            .Image = ICO.imgPETIT_PLUS.Image
            ToolTip1.SetToolTip(img_PLUS, msgout(-333, "", "", ""))
        End With
        With img_Moins
            .Image = ICO.imgPETIT_MOINS.Image
            ToolTip1.SetToolTip(img_Moins, msgout(-332, "", "", ""))

        End With

    End Sub
    ''' <summary>
    ''' The single calculation path for the form's edit handlers. It stops while the form is loading
    ''' (iniLoadForm) or when automatic checking is off in OptAffAtt(10), then reads the fields,
    ''' calculates with no report engine and redraws.
    ''' </summary>
    Public Sub VerifAuto()
        If iniLoadForm Or OptAffAtt(10).AutoVerif = False Then Exit Sub
        ' LireValeurs runs BL10_calcul itself, so the calculation here runs a second time on the
        ' same values before redess.
        If LireValeurs() = False Then Exit Sub
        Dim null_gr As GrRtfDocumentEngine = Nothing


        BL10_calcul(null_gr)


        redess()
    End Sub
    Private Sub txtRepChapitr2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.TextChanged
        If IsInitializing Then Exit Sub
        With txtRepChapitr2
            VerifAuto()
        End With
    End Sub
    Private Sub txtRepChapitre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.TextChanged
        If IsInitializing Then Exit Sub
        With txtRepChapitre
            VerifAuto()
        End With
    End Sub
    Private Sub txtTitre_Attache_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Attache.TextChanged
        If IsInitializing Then Exit Sub
        With txtTitre_Attache

            VerifAuto()
        End With
    End Sub
    Private Sub txtTitre_Etude_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.TextChanged
        If IsInitializing Then Exit Sub
        With txtTitre_Etude

            VerifAuto()
        End With
    End Sub
    Private Sub txtTitre_Structure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.TextChanged
        If IsInitializing Then Exit Sub
        With txtTitre_Structure

            VerifAuto()
        End With
    End Sub

    ''' <summary>
    ''' i is the zero-based diagonal index. A checked box enables the length field and its label and
    ''' renames the clevis label "Bouchon"; unchecked gives "Chape".
    ''' </summary>
    Public Sub GOU_PEN_Click(ByRef i As Short)
        With Me
            Dim plu As Boolean = (.chkGOU_PEN(i).CheckState = CheckState.Checked)
            .lblLNG_PEN(i).Enabled = plu
            .LNG_PEN(i).Enabled = plu
            .lblChp_diag(i).Text = IIf(plu, "Bouchon", "Chape")
            .VerifAuto()
        End With
    End Sub
    Private Sub chkGOU_PEN_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkGOU_PEN.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = chkGOU_PEN.GetIndex(eventSender)
        With chkGOU_PEN(Index)
            ' Index 0 passes all three boxes to CopyCHK before its own label update; GOU_PEN_Click
            ' already calls VerifAuto, so a change here checks twice.
            If Index = 0 Then CopyCHK(Me.chkGOU_PEN(CShort(0)), Me.chkGOU_PEN(CShort(1)), Me.chkGOU_PEN(CShort(2)))
            GOU_PEN_Click(Index)
            VerifAuto()
        End With
    End Sub
    Private Sub cmbBOU_NX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_NX.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbBOU_NX.GetIndex(eventSender)
        ' Index 0 passes all three combos to CopyCMB before its own spacing field is enabled.
        If Index = 0 Then Me.CopyCMB(Me.cmbBOU_NX(CShort(0)), Me.cmbBOU_NX(CShort(1)), Me.cmbBOU_NX(CShort(2)))

        With cmbBOU_NX(Index)
            ' Option Strict Off lets the item text convert straight to Short; a non-numeric entry
            ' would make this conversion fail.
            Dim Sns_Vsn As Short = VB6.GetItemString(cmbBOU_NX(Index), .SelectedIndex)


            ' The X spacing can be edited only when the combo shows 2.
            txtBOU_DX(Index).Enabled = (Sns_Vsn = 2)


        End With
        VerifAuto()
    End Sub
    Private Sub cmbBOU_NY_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_NY.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbBOU_NY.GetIndex(eventSender)
        If Index = 0 Then Me.CopyCMB(Me.cmbBOU_NY(CShort(0)), Me.cmbBOU_NY(CShort(1)), Me.cmbBOU_NY(CShort(2)))

        ' Same rule as cmbBOU_NX, except the value is read through cmb_val: the Y spacing can be
        ' edited only when the combo shows 2.
        txtBOU_DY(Index).Enabled = (cmb_val(cmbBOU_NY(Index)) = 2)
        VerifAuto()
    End Sub
    Private Sub cmbDGOU_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDGOU_MAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbDGOU_MAT.GetIndex(eventSender)
        ' As with the other diagonal combos, only a change in the first one passes all three to
        ' CopyCMB.
        If Index = 0 Then Me.CopyCMB(Me.cmbDGOU_MAT(CShort(0)), Me.cmbDGOU_MAT(CShort(1)), Me.cmbDGOU_MAT(CShort(2)))

        VerifAuto()
    End Sub
    Private Sub cmbDiaBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDiaBou.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbDiaBou.GetIndex(eventSender)
        ' Index 0 passes all three bolt-diameter combos to CopyCMB, like the other per-diagonal
        ' combos, before the recheck.
        If Index = 0 Then Me.CopyCMB(Me.cmbDiaBou(CShort(0)), Me.cmbDiaBou(CShort(1)), Me.cmbDiaBou(CShort(2)))

        With cmbDiaBou(Index)

            VerifAuto()
        End With
    End Sub

End Class
