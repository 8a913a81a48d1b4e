Partial Friend Class BL04
    Inherits System.Windows.Forms.Form

    Private diag_sec(3) As METAL.t_section

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
    Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
    Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
    Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lblPRIM_SECTION As System.Windows.Forms.Label
    Public WithEvents cmdP_SEC As System.Windows.Forms.Label
    Public WithEvents lblPrim_Angle As System.Windows.Forms.Label
    Public WithEvents lblPrim_Mat As System.Windows.Forms.Label
    Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
    Public WithEvents txtPRIM_ANGLE As System.Windows.Forms.TextBox
    Public WithEvents cmbP_MAT As System.Windows.Forms.ComboBox
    Public WithEvents chkPSEC_Tourne As System.Windows.Forms.CheckBox
    Public WithEvents _SSMain_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txtP2PINCE2 As System.Windows.Forms.TextBox
    Public WithEvents txtP2ECART As System.Windows.Forms.TextBox
    Public WithEvents txtP2PINCE1 As System.Windows.Forms.TextBox
    Public WithEvents txtPTRUSQ As System.Windows.Forms.TextBox
    Public WithEvents cmbPTRUSQ As System.Windows.Forms.ComboBox
    Public WithEvents cmbPQUALITE As System.Windows.Forms.ComboBox
    Public WithEvents txtP1PINCE2 As System.Windows.Forms.TextBox
    Public WithEvents txtP1ECART As System.Windows.Forms.TextBox
    Public WithEvents txtP1PINCE1 As System.Windows.Forms.TextBox
    Public WithEvents cmbPDIA As System.Windows.Forms.ComboBox
    Public WithEvents lblPnBOU As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_19 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_18 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_17 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As Label
    Public WithEvents _blblTrusq_3 As Label
    Public WithEvents lblPQualité As Label
    Public WithEvents lblPPince2 As Label
    Public WithEvents lblPEcart As Label
    Public WithEvents lblPNombre As Label
    Public WithEvents lblPPince1 As Label
    Public WithEvents lblPDIA As Label
    Public WithEvents _SSMain_TabPage1 As TabPage
    Public WithEvents _lblG_Mat_2 As Label
    Public WithEvents lblEpGousset As Label
    Public WithEvents _URTF_DIM_3 As Label
    Public WithEvents lblPGOU_Décalages As Label
    Public WithEvents lblPGOU_dx_avant As Label
    Public WithEvents lblPGOU_dx_arriere As Label
    Public WithEvents _URTF_DIM_20 As Label
    Public WithEvents _URTF_DIM_21 As Label
    Public WithEvents lbl_PGOU_PostTrait As Label
    Public WithEvents cmbG_MAT As ComboBox
    Public WithEvents txtPGOU_E As TextBox
    Public WithEvents txtPGOU_dx_avant As TextBox
    Public WithEvents txtPGOU_dx_arriere As TextBox
    Public WithEvents txt_PGOU_SupprBord_Lst As TextBox
    Public WithEvents cmb_PGOU_PostTrait As ComboBox
    Public WithEvents txt_WELD_a As TextBox
End Class
