' Copies drawing and display options from the form's checkboxes, combo boxes and text boxes into
' the OptAffAtt entries of connection types, then redraws. exe first reads every control into
' locals. It then walks the type range, and for each type that exists and is selected it writes
' only the options whose paired chg_ checkbox allows it, and passes the entry to
' BL_GRAPH.OptAffAtt_Wcfg. If a layout value of the current type ATT_typ really changed, the view
' is rezoomed instead of simply redrawn. GetBLN lets an Indeterminate checkbox leave a stored
' value untouched, and the Activated handler restores tab pages only once, guarded by iniSS.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class PROP_TYJ
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Stays False until the first Activated event has restored the tab pages; later activations
	''' see True and skip that restore.
	''' </summary>
	Dim iniSS As Boolean

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Each option pairs a chg_ checkbox, which decides whether exe copies the option into the
	''' entries, with a text box or combo box that holds its value.
	''' </summary>
	Public WithEvents chg_LngCotaCourt As System.Windows.Forms.CheckBox
    Public WithEvents txt_LngCotaCourt As System.Windows.Forms.TextBox
    Public WithEvents txt_COTA_size As System.Windows.Forms.TextBox
    Public WithEvents chg_COTA_size As System.Windows.Forms.CheckBox
    Public WithEvents chg_ModeDessin As System.Windows.Forms.CheckBox
    Public WithEvents chg_NbErr As System.Windows.Forms.CheckBox
    Public WithEvents cmb_ModeDessin As System.Windows.Forms.ComboBox
    Public WithEvents chg_AffCota As System.Windows.Forms.CheckBox
    Public WithEvents chg_AffNota As System.Windows.Forms.CheckBox
#End Region 
	
	''' <summary>
	''' funload is only read. When it is True the form closes after the redraw; otherwise the form
	''' stays open, so the same code can apply settings with or without leaving the form.
	''' </summary>
	Private Sub exe(Optional ByRef funload As Boolean = False)
		Dim chk_COTA_size As Boolean
		Dim str_COTA_size As String
        Dim chk_PosPla, chk_MargeG, chk_MargeD, chk_MargeS, chk_MargeI As Boolean
        Dim chk_DisPla As Boolean
        Dim chk_ElevP_axe, chk_ElevS_axe, chk_ElevP_Lcach, chk_ElevS_Lcach As Boolean
        Dim chk_NbErr, chk_ElevP_NomSec, chk_ElevS_NomSec, chk_ElevP_Bar, chk_ElevS_Bar, chk_ModeDessin As Boolean
		Dim chk_LngCotaCourt As Boolean

        Dim VPLA_Pos As Short
        Dim VPLA_Dis_ini As Single
        Dim MargeG_ini, MargeD_ini As Single

        Dim MargeI_ini, MargeS_ini As Single
        Dim Elev_mskBAR_P, Elev_mskBAR_S, ElevP_LigneCaché, ElevS_LigneCaché As Boolean
        Dim Elev_NomSec_P, Elev_NomSec_S, Elev_Axe_P, Elev_Axe_S As Boolean
        Dim Aff_NbErr As Short
        Dim ModeDessin As Short
        Dim cota_csize, LngCotaCourt As Single


        Dim chk_Notas_LinesDist As Boolean
        Dim Notas_Interligne As Single

        Dim chk_Pers_Lcach, chk_Pers_PouAxe As Boolean
        Dim chk_Pers_Csize As Boolean
        Dim Pers_Lcach, Pers_PouAxe As Boolean
        Dim Pers_Csize As Single

        Dim chk_Pers_RepereXYZ As Boolean

        Dim Pers_RepereXYZ As Boolean

        Dim chk_PersRotV, chk_PersRotH As Boolean
        Dim PersRotV, PersRotH As Single

        Dim chk_Vpla_bouCOTH, chk_Vpla_plaCOTH As Boolean
        Dim chk_Vpla_bouCOTv, chk_Vpla_plaCOTv As Boolean
        Dim Vpla_plaCOTh, Vpla_plaCOTv As Boolean
        Dim Vpla_bouCOTh, Vpla_bouCOTv As Boolean

        Dim change1 As Boolean
        Dim chk_AFF_AutoVal, AFF_AutoVal As Boolean
        Dim chk_AFF_AutoLoad, AFF_AutoLoad As Boolean
        Dim chk_AFF_AutoSave, AFF_AutoSave As Boolean
        Dim chk_PRO_AutoVal, PRO_AutoVal As Boolean

        Dim BarP_amorceINI, BarS_amorceINI As Single

        Dim chk_BarP_amorce, chk_BarS_amorce As Boolean
        Dim chk_DXF_Scale, chk_DXF_Csize As Boolean
        Dim DXF_Scale, DXF_Csize As Single
        Dim Elev_Eclatée As Boolean
        Dim Elev_Eclatée_DistP As Single
        Dim Elev_Eclatée_DistS As Single
        Dim Typ As COMMUN.e_JType


        ' All values are read before the loop, whether or not their checkbox is ticked, so each
        ' control is parsed once however many types get updated.
        chk_COTA_size = (chg_COTA_size.CheckState = System.Windows.Forms.CheckState.Checked)
        str_COTA_size = txt_COTA_size.Text

        ' VB names are not case-sensitive, so Cota_Csize here is the cota_csize local declared
        ' above.
        Cota_Csize = cmn_ml_jv.caltxt(str_COTA_size, True, False)
        chk_PosPla = (chg_PosPla.CheckState = System.Windows.Forms.CheckState.Checked)
        ' The combo index is shifted down by two: index 0 gives -2, index 2 gives 0, and no
        ' selection (-1) gives -3.
        VPLA_Pos = cmbPosPla.SelectedIndex - 2
        chk_DisPla = (chg_DisPla.CheckState = System.Windows.Forms.CheckState.Checked)

        ' VPLA_Dis_ini gets its value only through this call, and the margin calls below work the
        ' same way for their locals; exe assigns none of these locals anywhere else.
        COMMUN.Recu_DIMdef(txtDisPla, VPLA_Dis_ini, False, False)
        chk_MargeG = (chg_MargeG.CheckState = System.Windows.Forms.CheckState.Checked)

        COMMUN.Recu_DIMdef(txtMargeG, MargeG_ini, False, False)
        chk_MargeD = (chg_MargeD.CheckState = System.Windows.Forms.CheckState.Checked)

        COMMUN.Recu_DIMdef(txtMargeD, MargeD_ini, False, False)
        chk_MargeS = (chg_MargeS.CheckState = System.Windows.Forms.CheckState.Checked)
        COMMUN.Recu_DIMdef(txtMargeS, MargeS_ini, False, False)
        chk_MargeI = (chg_MargeI.CheckState = System.Windows.Forms.CheckState.Checked)
        COMMUN.Recu_DIMdef(txtMargeI, MargeI_ini, False, False)

        chk_ElevP_axe = (chg_ElevP_axe.CheckState = System.Windows.Forms.CheckState.Checked)
        ' For these two-choice combo boxes, only index 1 yields True; index 0 and no selection
        ' (-1) both yield False.
        Elev_Axe_P = cmbElevP_axe.SelectedIndex = 1
        chk_ElevS_axe = (chg_ElevS_axe.CheckState = System.Windows.Forms.CheckState.Checked)
        Elev_Axe_S = cmbElevS_axe.SelectedIndex = 1


        chk_ElevP_Lcach = (chg_ElevP_Lcach.CheckState = System.Windows.Forms.CheckState.Checked)
        ElevP_LigneCaché = cmbElevP_Lcach.SelectedIndex = 1
        chk_ElevS_Lcach = (chg_ElevS_Lcach.CheckState = System.Windows.Forms.CheckState.Checked)
        ElevS_LigneCaché = cmbElevS_Lcach.SelectedIndex = 1


        chk_NbErr = (chg_NbErr.CheckState = System.Windows.Forms.CheckState.Checked)
        ' The parsed number goes into a Short through an implicit conversion, which Option Strict
        ' Off allows; a value outside -32768..32767 would throw at this line.
        Aff_NbErr = cmn_ml_jv.caltxt(txtNbErr.Text, True, False)

        chk_ElevP_NomSec = (chg_ElevP_NomSec.CheckState = System.Windows.Forms.CheckState.Checked)
        Elev_NomSec_P = cmbElevP_NomSec.SelectedIndex = 1
        chk_ElevS_NomSec = (chg_ElevS_NomSec.CheckState = System.Windows.Forms.CheckState.Checked)
        Elev_NomSec_S = cmbElevS_NomSec.SelectedIndex = 1
        chk_ElevP_Bar = (chg_ElevP_Bar.CheckState = System.Windows.Forms.CheckState.Checked)
        Elev_mskBAR_P = cmbElevP_Bar.SelectedIndex = 1

        chk_ElevS_Bar = (chg_ElevS_Bar.CheckState = System.Windows.Forms.CheckState.Checked)
        Elev_mskBAR_S = cmbElevS_Bar.SelectedIndex = 1

        chk_ModeDessin = (chg_ModeDessin.CheckState = System.Windows.Forms.CheckState.Checked)

        ' The raw index is kept, so no selection stores -1 when the option is applied.
        ModeDessin = cmb_ModeDessin.SelectedIndex

        chk_LngCotaCourt = (chg_LngCotaCourt.CheckState = System.Windows.Forms.CheckState.Checked)
        ' Lengths such as this one, the bar values and the exploded-view distances are read with
        ' RTF_module.Get_DIM; plain numbers use cmn_ml_jv.caltxt.
        LngCotaCourt = RTF_module.Get_DIM(txt_LngCotaCourt.Text, False, False)
        chk_Notas_LinesDist = (chg_Notas_LinesDist.CheckState = System.Windows.Forms.CheckState.Checked)
        Notas_Interligne = cmn_ml_jv.caltxt(txt_Notas_Interligne, True, False)

        chk_Pers_Lcach = (chg_Pers_Lcach.CheckState = System.Windows.Forms.CheckState.Checked)
        Pers_Lcach = cmbPers_Lcach.SelectedIndex = 1
        chk_Pers_PouAxe = (chg_Pers_PouAxe.CheckState = System.Windows.Forms.CheckState.Checked)
        Pers_PouAxe = cmbPers_PouAxe.SelectedIndex = 1
        chk_Pers_Csize = (chg_Pers_Csize.CheckState = System.Windows.Forms.CheckState.Checked)
        Pers_Csize = cmn_ml_jv.caltxt(txt_Pers_Csize.Text, True, False)

        If Pers_Csize <= 0 Then Pers_Csize = 1

        chk_Pers_RepereXYZ = (chg_Pers_RepereXYZ.CheckState = System.Windows.Forms.CheckState.Checked)
        Pers_RepereXYZ = cmbPers_RepereXYZ.SelectedIndex = 1

        chk_PersRotV = (chg_PersRotV.CheckState = System.Windows.Forms.CheckState.Checked)
        PersRotV = cmn_ml_jv.caltxt(txtPersRotV.Text, True, False)
        chk_PersRotH = (chg_PersRotH.CheckState = System.Windows.Forms.CheckState.Checked)
        PersRotH = cmn_ml_jv.caltxt(txtPersRotH.Text, True, False)

        chk_Vpla_plaCOTh = (chg_VPLA_plaCotH.CheckState = System.Windows.Forms.CheckState.Checked)
        Vpla_plaCOTh = cmbVPLA_plaCOTh.SelectedIndex = 1
        chk_Vpla_plaCOTv = (chg_VPLA_plaCotV.CheckState = System.Windows.Forms.CheckState.Checked)
        Vpla_plaCOTv = cmbVPLA_plaCOTv.SelectedIndex = 1
        chk_Vpla_bouCOTh = (chg_VPLA_bouCotH.CheckState = System.Windows.Forms.CheckState.Checked)
        Vpla_bouCOTh = cmbVPLA_bouCOTh.SelectedIndex = 1
        chk_Vpla_bouCOTv = (chg_VPLA_bouCotV.CheckState = System.Windows.Forms.CheckState.Checked)
        Vpla_bouCOTv = cmbVPLA_bouCOTv.SelectedIndex = 1

        chk_AFF_AutoVal = (chg_AFF_AutoVal.CheckState = System.Windows.Forms.CheckState.Checked)
        AFF_AutoVal = cmb_AFF_AutoVal.SelectedIndex = 1
        chk_AFF_AutoLoad = (chg_AFF_AutoLoad.CheckState = System.Windows.Forms.CheckState.Checked)
        AFF_AutoLoad = cmb_AFF_AutoLoad.SelectedIndex = 1
        chk_AFF_AutoSave = (chg_AFF_AutoSave.CheckState = System.Windows.Forms.CheckState.Checked)
        AFF_AutoSave = cmb_AFF_AutoSave.SelectedIndex = 1
        chk_PRO_AutoVal = (chg_PRO_AutoVal.CheckState = System.Windows.Forms.CheckState.Checked)
        PRO_AutoVal = cmb_PRO_AutoVal.SelectedIndex = 1

        chk_BarP_amorce = (chg_BarP_amorce.CheckState = System.Windows.Forms.CheckState.Checked)
        BarP_amorceINI = RTF_module.Get_DIM(txt_BarP_amorce.Text, True, False)
        chk_BarS_amorce = (chg_BarS_amorce.CheckState = System.Windows.Forms.CheckState.Checked)
        BarS_amorceINI = RTF_module.Get_DIM(txt_BarS_amorce.Text, True, False)

        chk_DXF_Scale = (chg_DXF_Scale.CheckState = System.Windows.Forms.CheckState.Checked)
        DXF_Scale = cmn_ml_jv.caltxt(txt_DXF_Scale.Text, True, False)
        chk_DXF_Csize = (chg_DXF_Csize.CheckState = System.Windows.Forms.CheckState.Checked)
        DXF_Csize = cmn_ml_jv.caltxt(txt_DXF_Csize.Text, True, False)
        Elev_Eclatée = cmb_VueEclatée.SelectedIndex = 1
        Elev_Eclatée_DistP = RTF_module.Get_DIM(txt_VueEclatée_distP.Text, False, False)
        Elev_Eclatée_DistS = RTF_module.Get_DIM(txt_VueEclatée_distS.Text, False, False)
        ' The drawing title is set only for typ1. It does not depend on any checkbox or on the
        ' selection loop, and nothing happens when typ1 is Aucun.
        If typ1 <> COMMUN.e_JType.Aucun Then OptAffAtt(typ1).TitreDessin = cmb_DrawTitle.Text

        For Typ = COMMUN.e_JType.enc To COMMUN.e_JType.LimiteEntreAttEnc
            ' The loop applies the options to every connection type from enc to LimiteEntreAttEnc
            ' (30, the last slot of OptAffAtt, as in the Load) that exists and is selected. And does
            ' not short-circuit, so COMMUN.Selec(Typ) is evaluated even for types that do not exist.
            If OptAffAtt(Typ).exist And COMMUN.Selec(Typ) Then
                ' GetBLN writes through its ByRef argument, so the entry's field is set to the
                ' checkbox state unless the box is Indeterminate, in which case the stored value
                ' is kept.
                GetBLN(chg_AffCota, OptAffAtt(Typ).AffCota)
                GetBLN(chg_AffNota, OptAffAtt(Typ).notas)
                If chk_Notas_LinesDist Then OptAffAtt(Typ).Notas_Interligne = Notas_Interligne
                GetBLN(chg_AffAxe, OptAffAtt(Typ).Axe)
                GetBLN(chg_AffSoud, OptAffAtt(Typ).Gen_Wld)
                If chk_ModeDessin Then OptAffAtt(Typ).ModeDessin = ModeDessin
                If chk_COTA_size Then OptAffAtt(Typ).Cota_Csize = Cota_Csize
                If chk_AFF_AutoVal Then OptAffAtt(Typ).AutoAff = AFF_AutoVal
                ' Here CheckState is tested as a Boolean, which Option Strict Off allows:
                ' Unchecked (0) skips the write, while both Checked and Indeterminate apply it.
                ' The same holds for the AutoLoad, PRO_AutoVal and LngCotaCourt lines.
                If chg_AFF_AutoSave.CheckState Then OptAffAtt(Typ).AutoSave = AFF_AutoSave
                If chg_AFF_AutoLoad.CheckState Then OptAffAtt(Typ).AutoLoad = AFF_AutoLoad
                If chg_PRO_AutoVal.CheckState Then OptAffAtt(Typ).AutoVerif = PRO_AutoVal

                ' The stored value is compared before it is assigned, so change1 becomes True only
                ' when a layout value of ATT_typ really differs. For example, typing a margin of
                ' 10 over a stored 10 leaves change1 False and gives a plain redraw instead of a
                ' rezoom.
                If chk_PosPla And OptAffAtt(Typ).VPLA_Pos <> VPLA_Pos Then
                    OptAffAtt(Typ).VPLA_Pos = VPLA_Pos
                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_DisPla And OptAffAtt(Typ).VPLA_Dis_ini <> VPLA_Dis_ini Then
                    OptAffAtt(Typ).VPLA_Dis_ini = VPLA_Dis_ini
                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_MargeG And OptAffAtt(Typ).MargeG_ini <> MargeG_ini Then
                    OptAffAtt(Typ).MargeG_ini = MargeG_ini
                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_MargeD And OptAffAtt(Typ).MargeD_ini <> MargeD_ini Then
                    OptAffAtt(Typ).MargeD_ini = MargeD_ini
                    If Typ = ATT_typ Then change1 = True
                End If

                If chk_MargeS And OptAffAtt(Typ).MargeS_ini <> MargeS_ini Then
                    OptAffAtt(Typ).MargeS_ini = MargeS_ini
                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_MargeI And OptAffAtt(Typ).MargeI_ini <> MargeI_ini Then
                    OptAffAtt(Typ).MargeI_ini = MargeI_ini
                    If Typ = ATT_typ Then change1 = True
                End If

                ' Options that do not affect layout are assigned without comparison and never set
                ' change1.
                If chk_NbErr Then OptAffAtt(Typ).Aff_NbErr = Aff_NbErr
                If chg_LngCotaCourt.CheckState Then OptAffAtt(Typ).LngCotaCourt = LngCotaCourt


                If chk_BarP_amorce And OptAffAtt(Typ).BarP_amorceINI <> BarP_amorceINI Then
                    OptAffAtt(Typ).BarP_amorceINI = BarP_amorceINI

                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_BarS_amorce And OptAffAtt(Typ).BarS_amorceINI <> BarS_amorceINI Then
                    OptAffAtt(Typ).BarS_amorceINI = BarS_amorceINI

                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_DXF_Scale Then OptAffAtt(Typ).DXF_Scale = DXF_Scale
                If chk_DXF_Csize Then OptAffAtt(Typ).DXF_CSize = DXF_Csize

                If chk_ElevP_axe Then OptAffAtt(Typ).Elev_Axe_P = Elev_Axe_P
                If chk_ElevS_axe Then OptAffAtt(Typ).Elev_Axe_S = Elev_Axe_S
                If chk_ElevP_Lcach Then OptAffAtt(Typ).ElevP_LigneCaché = ElevP_LigneCaché
                If chk_ElevS_Lcach Then OptAffAtt(Typ).ElevS_LigneCaché = ElevS_LigneCaché

                If chk_ElevP_NomSec Then OptAffAtt(Typ).Elev_NomSec_P = Elev_NomSec_P
                If chk_ElevS_NomSec Then OptAffAtt(Typ).Elev_NomSec_S = Elev_NomSec_S

                ' The mask flag is stored inverted: combo index 1 stores False and any other
                ' index, including no selection, stores True.
                If chk_ElevP_Bar Then OptAffAtt(Typ).Elev_mskBAR_P = Not Elev_mskBAR_P
                If chk_ElevS_Bar Then OptAffAtt(Typ).Elev_mskBAR_S = Not Elev_mskBAR_S

                ' These three lines compare against Checked explicitly, so only a Checked box
                ' applies its value; Indeterminate skips it.
                If chg_VueEclatée.CheckState = System.Windows.Forms.CheckState.Checked Then OptAffAtt(Typ).Elev_Eclatée = Elev_Eclatée
                If chg_VueEclatée_distP.CheckState = System.Windows.Forms.CheckState.Checked Then OptAffAtt(Typ).Elev_Eclatée_DistP = Elev_Eclatée_DistP
                If chg_VueEclatée_distS.CheckState = System.Windows.Forms.CheckState.Checked Then OptAffAtt(Typ).Elev_Eclatée_DistS = Elev_Eclatée_DistS

                If chk_Pers_Lcach Then OptAffAtt(Typ).Pers_LigneCaché = Pers_Lcach

                ' Like the layout values, a rotation change on ATT_typ also sets change1 and
                ' forces a rezoom.
                If chk_PersRotV And OptAffAtt(Typ).Pers_RotV <> PersRotV Then
                    OptAffAtt(Typ).Pers_RotV = PersRotV
                    If Typ = ATT_typ Then change1 = True
                End If
                If chk_PersRotH And OptAffAtt(Typ).Pers_RotH <> PersRotH Then
                    OptAffAtt(Typ).Pers_RotH = PersRotH
                    If Typ = ATT_typ Then change1 = True
                End If

                ' The global view rotation is refreshed from the ATT_typ entry after any update.
                ' It therefore follows the stored values even when the rotation checkboxes are
                ' unchecked, and types other than ATT_typ never touch it.
                If Typ = ATT_typ Then
                    G3D_rot_v = OptAffAtt(Typ).Pers_RotV
                    G3D_rot_h = OptAffAtt(Typ).Pers_RotH
                End If


                If chk_Pers_RepereXYZ Then OptAffAtt(Typ).Pers_RepereXYZ = Pers_RepereXYZ

                If chk_Vpla_plaCOTh Then OptAffAtt(Typ).VPLA_pla_CotH = Vpla_plaCOTh
                If chk_Vpla_plaCOTv Then OptAffAtt(Typ).VPLA_pla_CotV = Vpla_plaCOTv
                If chk_Vpla_bouCOTh Then OptAffAtt(Typ).VPLA_bou_CotH = Vpla_bouCOTh
                If chk_Vpla_bouCOTv Then OptAffAtt(Typ).VPLA_bou_cotV = Vpla_bouCOTv

                ' This runs once for each processed type, after all of its fields are assigned, so
                ' it sees the entry's final values.
                BL_GRAPH.OptAffAtt_Wcfg(Typ)
            End If
        Next Typ
        ' Both branches pick the same refresh: GRAPH.cmdZoom(0, False) when a layout value of
        ' ATT_typ changed, else BL_GRAPH.redess(). They differ only in closing the form after the
        ' redraw.
        If funload Then
            If change1 Then
                GRAPH.cmdZoom(0, False)
            Else
                BL_GRAPH.redess()
            End If
            Me.Close()
        Else
            If change1 Then
                GRAPH.cmdZoom(0, False)
            Else
                BL_GRAPH.redess()
            End If
        End If
	End Sub
	
    ''' <summary>
    ''' The Indeterminate state means "leave as is": b keeps its value. Otherwise b becomes True for
    ''' Checked and False for Unchecked, and the ByRef parameter carries the result back to the
    ''' caller's field.
    ''' </summary>
    Public Sub GetBLN(ByRef chk As CheckBox, ByRef b As Boolean)

        If chk.CheckState = System.Windows.Forms.CheckState.Indeterminate Then Exit Sub
        b = (chk.CheckState = System.Windows.Forms.CheckState.Checked)

    End Sub

    ''' <summary>
    ''' With no selection (-1), b is left unchanged. Otherwise the index is narrowed to Byte, so an
    ''' index above 255 would overflow.
    ''' </summary>
    Public Sub GetCMBb(ByRef cmb As ComboBox, ByRef b As Byte)
        If cmb.SelectedIndex = -1 Then Exit Sub
        b = cmb.SelectedIndex
    End Sub
    ''' <summary>
    ''' Activated fires each time the form regains focus; iniSS limits the tab restore to the first
    ''' activation. SSTab2 is restored with -1 and SSTab1 with COMMUN.OuvreOnglet.
    ''' </summary>
    Private Sub PROP_TYJ_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not iniSS Then
            System_Renamed.SSTab_LastTab(Me, SSTab2, False, -1)
            System_Renamed.SSTab_LastTab(Me, SSTab1, False, COMMUN.OuvreOnglet)
            iniSS = True
        End If
    End Sub

    Private Sub PROP_TYJ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Escape key arrives as character code 27, which equals the Keys.Escape value it is
        ' compared with below.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape runs the QUITTER command.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
        ' The key code is converted back to a character and written into the event, so the key
        ' passes through unchanged unless KeyAscii is 0, which marks it as handled.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
