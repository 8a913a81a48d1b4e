' A Windows Forms form whose constructor prepares a four-element diag_sec array and then builds
' the controls with InitializeComponent. IsInitializing is held true for exactly the span of that
' call, so any code that reads the flag can tell setup apart from user edits. Dispose releases the
' components container before handing off to the base form. The remaining members are the form's
' controls, declared WithEvents so handlers can attach to them through Handles clauses. They
' include title text boxes, two tab controls' pages, primary-section inputs for angle, material,
' weld and offsets, and a set of bolt-layout inputs.
Partial Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' ReDim with an upper bound of 3 creates indices 0 to 3, so four elements. It replaces any
		' earlier array and drops its contents. It runs before InitializeComponent, so the array
		' already exists while controls are being created.
		ReDim diag_sec(3)
		' The flag is set before InitializeComponent because setting control properties there can
		' raise change events. Code that checks IsInitializing can then skip work during that
		' phase.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Clearing the flag only after InitializeComponent returns means events raised from here
		' on are treated as real changes.
		IsInitializing = False
	End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is true on an explicit Dispose call and false on the finalizer path. Managed
        ' components are touched only in the first case.
        If Disposing Then
            ' The components container may never have been created, so it is checked for Nothing
            ' before use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the value of Disposing, so the form's own handle and
        ' resources are always released.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents fields can be reassigned at run time. Each new assignment moves any
    ''' Handles-clause handlers to the new control.
    ''' </summary>
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
    Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
    Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
    Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _URTF_ROT_0 As System.Windows.Forms.Label
    Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
    Public WithEvents lblP_Mat As System.Windows.Forms.Label
    Public WithEvents lblPrim_Angle As System.Windows.Forms.Label
    Public WithEvents cmdP_SEC As System.Windows.Forms.Label
    Public WithEvents lblPRIM_SECTION As System.Windows.Forms.Label
    Public WithEvents chkP_tourne As System.Windows.Forms.CheckBox
    Public WithEvents txtPRIM_ANGLE As System.Windows.Forms.TextBox
    Public WithEvents _SSTabPRIM_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _URTF_DIM_0 As System.Windows.Forms.Label
    Public WithEvents lblGOU_POT_MAT As System.Windows.Forms.Label
    Public WithEvents lblGOU_POT_EP As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_PWELD_a_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_PWELD_mat_0 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_21 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_20 As System.Windows.Forms.Label
    Public WithEvents lblPGOU_dx_arriere As System.Windows.Forms.Label
    Public WithEvents lblPGOU_dx_avant As System.Windows.Forms.Label
    Public WithEvents lblPGOU_Décalages As System.Windows.Forms.Label
    Public WithEvents lbl_PGOU_PostTrait As System.Windows.Forms.Label
    Public WithEvents txtGOU_POT_EP As System.Windows.Forms.TextBox
    Public WithEvents cmbMAT As System.Windows.Forms.ComboBox
    Public WithEvents txt_PWELD_a As System.Windows.Forms.TextBox
    Public WithEvents cmb_PWELD_mat As System.Windows.Forms.ComboBox
    Public WithEvents txtPGOU_dx_arriere As System.Windows.Forms.TextBox
    Public WithEvents txtPGOU_dx_avant As System.Windows.Forms.TextBox
    Public WithEvents cmb_PGOU_PostTrait As System.Windows.Forms.ComboBox
    Public WithEvents txt_PGOU_SupprBord_Lst As System.Windows.Forms.TextBox
    Public WithEvents _SSTabPRIM_TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SSTabPRIM is a separate TabControl from the one that owns the _SSTab1_ pages. Its two pages
    ''' are declared just above it.
    ''' </summary>
    Public WithEvents SSTabPRIM As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _chk_CopieDiag1_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk_CopieDiag1_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cmdCopierToutDiag_2 As System.Windows.Forms.Button
    Public WithEvents _cmdCopierToutDiag_1 As System.Windows.Forms.Button
    Public WithEvents cmbNbreDiag As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents cmbClasseBou As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBOU_NX_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtBOU_DX_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtBOU_DY_0 As System.Windows.Forms.TextBox
    Public WithEvents _cmbBOU_NY_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtBOU_P1_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtBOU_P2_0 As System.Windows.Forms.TextBox
    Public WithEvents _cmbDiaBou_0 As System.Windows.Forms.ComboBox
    Public WithEvents _URTF_DIM_6 As System.Windows.Forms.Label
    Public WithEvents _lblBOU_NB_0 As System.Windows.Forms.Label
    Public WithEvents _lblBOU_DIST_0 As System.Windows.Forms.Label
    Public WithEvents _lblBOU_SUIVANT_X_0 As System.Windows.Forms.Label
    Public WithEvents _lblDispoBou_0 As System.Windows.Forms.Label
    Public WithEvents _lblBOU_SUIVANT_Y_0 As System.Windows.Forms.Label
    Public WithEvents _lblBOU_PINCE1_0 As System.Windows.Forms.Label
    Public WithEvents _lblPINCE2_0 As System.Windows.Forms.Label
#End Region
End Class
