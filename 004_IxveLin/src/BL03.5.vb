' Event handlers of the BL03 form route user edits into one recalculation path: most text, numeric
' and combo changes call VerifAuto, which reads the inputs through LireValeurs and, when they are
' usable, runs BL03_calcul and then redess. Handlers do nothing while IsInitializing or
' iniLoadForm is set, so controls filled by code do not start repeated recalculations. Button and
' image clicks pass a command keyword to xcmd. Choosing an entry in cmbFicBLS loads a stored file,
' shows its values with iniLoadForm raised, then recalculates once.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class BL03
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Calls OnChange_Sec with C_Sec and its minus and plus images, then runs the cmb_ConnecTyp click
  ''' handler with empty event args, so that handler's work is redone after the section change.
  ''' </summary>
  Public Sub OnChgCSec()
    OnChange_Sec(C_Sec, imgC_SEC_moins, imgC_SEC_plus, False)
    cmb_ConnecTyp_ClickEvent(cmb_ConnecTyp, New System.EventArgs())
  End Sub

  ''' <summary>
  ''' Three checks must pass in order: the form is not loading, option 3 of OptAffAtt has AutoVerif
  ''' on, and LireValeurs returns True. If any fails, the method returns without calculating or
  ''' redrawing.
  ''' </summary>
  Public Sub VerifAuto()
    Dim V_OK As Boolean

    If iniLoadForm Then Exit Sub
    If Not CMN_PTQ_ATT.OptAffAtt(3).AutoVerif Then Exit Sub

    V_OK = LireValeurs()
    If Not V_OK Then Exit Sub

    ' BL03_calcul runs before redess, so the redraw follows the values just read.
    BL03_calcul()
    redess()
  End Sub

  Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
    ' OuvreOnglet is set before the modal dialog opens. ShowDialog blocks until the dialog closes,
    ' so Ini_lblOptEd refreshes the label only after the settings may have changed.
    OuvreOnglet = 2
    Cfg_Ed.ShowDialog()

    Ini_lblOptEd(Me, True)

  End Sub


  Private Sub txt_C_Dz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_C_Dz.TextChanged
    ' Text changes raised while controls are being initialized are ignored. Each text handler
    ' below uses this same guard followed by VerifAuto.
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txtDistH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDistH.TextChanged
    If IsInitializing Then Exit Sub
    Dim Index As Short = txtDistH.GetIndex(eventSender)
    VerifAuto()
  End Sub

  Private Sub txtDY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDY.TextChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txtGRUG_Haut_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGRUG_Haut.TextChanged
    If IsInitializing Then Exit Sub
    Dim Index As Short = txtGRUG_Haut.GetIndex(eventSender)
    VerifAuto()
  End Sub

  Private Sub txtGRUG_Long_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGRUG_Long.TextChanged
    If IsInitializing Then Exit Sub
    Dim Index As Short = txtGRUG_Long.GetIndex(eventSender)
    VerifAuto()
  End Sub

  Private Sub txtJEU_POU_AME_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJEU_POU_AME.TextChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txtPINCE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPINCE.TextChanged
    If IsInitializing Then Exit Sub
    Dim Index As Short = txtPINCE.GetIndex(eventSender)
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

  Private Sub txtTRUSQ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTRUSQ.TextChanged
    If IsInitializing Then Exit Sub
    Dim Index As Short = txtTRUSQ.GetIndex(eventSender)
    VerifAuto()
  End Sub

  Private Sub imgCmbRdm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCmbRdm.Click
    ' Image and button clicks send a fixed command keyword to xcmd, which does the work.
    xcmd("TAB_CMB")
  End Sub

  Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
    xcmd("EFFORTS")

  End Sub

  Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
    xcmd("EXPORT_VISION")
  End Sub

  Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
    xcmd("TAB_ATT")
  End Sub

  Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
    Dim storeLoadForm As Boolean
    Dim LstFic As String
    Dim V As Boolean

    If IsInitializing Or iniLoadForm Then Exit Sub
    ' Selecting index 0 does nothing, so only the entries after it load a file.
    If cmbFicBLS.SelectedIndex = 0 Then Exit Sub

    ' The path joins dSTANDARD, the selected item text, ".BLS" and the number 3 formatted as "00".
    ' For example, an item "ABC" gives dSTANDARD & "ABC.BLS03".
    LstFic = dSTANDARD & cmbFicBLS.Items(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(CShort(3), "00")

    V = LireValeurs()

    BL03_Load(LstFic, True, False, True)

    ' The flag is raised while affi_val writes the loaded values into the controls. VerifAuto
    ' exits whenever iniLoadForm is True, so none of the change events fired during that fill
    ' recalculate. The previous value is restored afterwards so an outer load still keeps its own
    ' flag.
    storeLoadForm = iniLoadForm
    iniLoadForm = True
    affi_val()
    iniLoadForm = storeLoadForm
    ' One recalculation covers all the values just displayed.
    VerifAuto()
  End Sub

  Private Sub _txtNbrBou_0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtNbrBou_0.ValueChanged
    ' Numeric fields also check iniLoadForm, so values set during a load do not reach VerifAuto.
    If IsInitializing Or iniLoadForm Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub _txtNbrBou_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtNbrBou_1.ValueChanged
    If IsInitializing Or iniLoadForm Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txt_C_lng_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_C_lng.ValueChanged
    If IsInitializing Or iniLoadForm Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txt_ProfilesCollisionTolerance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ProfilesCollisionTolerance.TextChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub cmd_BOLT_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BOLT_12.Click
    ' The bolt buttons differ only in the number passed in the BOLTS command.
    xcmd("BOLTS=12")
  End Sub

  Private Sub cmd_BOLT_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BOLT_14.Click
    xcmd("BOLTS=14")
  End Sub

  Private Sub cmb_CorniereAilePorteur_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_CorniereAilePorteur.SelectedIndexChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub cmb_Connec_PosElt2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Connec_PosElt2.SelectedIndexChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub


  ''' <summary>
  ''' Changes to either chapter reference field also start a recalculation.
  ''' </summary>
  Private Sub txtRepChapitre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.TextChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

  Private Sub txtRepChapitr2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.TextChanged
    If IsInitializing Then Exit Sub
    VerifAuto()
  End Sub

End Class
