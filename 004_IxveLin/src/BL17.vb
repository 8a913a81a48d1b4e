<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL17
    Inherits System.Windows.Forms.Form

    '===========================================================================
    ' IxveLin - progiciel de traitement de Notes de Calcul compatibles Robot Millennium
    '---------------------------------------------------------------------------
    '  - Classe d'Attache pour l'Annexe AN17 et l'Element Metallique EL17
    '      Semelle et âme soudées de poutre Ipe, IPE plat ou IPN
    '      sur cornière ou double cornière ou platine, avec
    '      double cordon d'angle d'épaisseur reglable
    '      (liaison de MBC à des bracons/diagonales en Double Té)
    '  Option de calcul de classe 4: profils LAF ou tôlés
    '          basé sur la modélisation d'une 1/2 aile en console
    '          et fibre neutre droite ou inclinée
    '  COMMUN.vb centralise et limite au maximum les variables
    '           publiques et les données conditionnelles lagacy (non UTF8)
    '=======================================
    ' AN17 : ATTACHES de poutres Ipe Ipn par soudure d'âme et semelles
    '=======================================
    ' Chargement des semelles par double cordon de soudure sur l'Âme seulement
    Const attTYP As String = "17"
    ''' <summary>
    ''' attTYP feeds both names, so with "17" nprg becomes "ML_ATT17" and eprg becomes "BLF17";
    ''' changing attTYP renames both at once.
    ''' </summary>
    Const nprg As String = "ML_ATT" & attTYP
    Const eprg As String = "BLF" & attTYP
    Dim msgW_failed As Boolean
    Dim fic As String      ' Nom du fichier complet Drive+Path+Name+Ext
    Dim npla As Short
    ''' <summary>
    ''' VB array bounds are upper indices, so pla(3) holds four plates (0 to 3) and PLAeff(4) holds
    ''' five (0 to 4).
    ''' </summary>
    Dim pla(3) As METAL.t_plaPRS, nPLAeff As Short, PLAeff(4) As METAL.t_plaPRS
    Dim yCDGinf, yCDGsup As Single
    Dim yANPsup, yANPinf As Single
    ''' <summary>
    ''' This starts True and is cleared only as the last step of New, so code run during
    ''' InitializeComponent or initializeImage sees True.
    ''' </summary>
    Dim IsInitializing As Boolean = True
    '=======================================================
    '   IHM - définitions a faire avant le Form_Load
    '=======================================================
    Dim iniSS As Boolean, ExitSub As Boolean

    '======================================================
    ' Partie geree par COMMON.vb
    Dim PRS_classe As Short
    Dim EFFymin As Single, EFFymax As Single
    Dim MImin As Single
    Dim fCLASSE4 As Boolean
    Dim yCDGeff As Single
    '===========================================

#Region "Windows Form Designer generated code "
	''' <summary>
	''' The order matters: controls are built first, then the section image is prepared, and only
	''' then is IsInitializing cleared.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
      ' imgSEC is declared without New, so InitializeComponent must have assigned it before it is
      ' passed on here.
      Dim controlContainer As System.Windows.Forms.Control
      controlContainer = imgSEC
      ' initializeImage takes a general Control, so the PictureBox is handed over through a
      ' Control variable.
      Call initializeImage(controlContainer)
      ' Cleared last so that control events raised while the designer code and initializeImage
      ' were running saw the form as still initializing.
      IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call; the designer components are
		' released only then, and never during finalization.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is always disposed, whichever path Disposing takes.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' ToolTip1 is declared without WithEvents, so it raises no handled events on this form.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdTOURNER As System.Windows.Forms.Button
	Public WithEvents txtV_ED As System.Windows.Forms.TextBox
	Public WithEvents txtSOUD As System.Windows.Forms.TextBox
	Public WithEvents txtTFinf As System.Windows.Forms.TextBox
	Public WithEvents txtBinf As System.Windows.Forms.TextBox
	Public WithEvents txtTW As System.Windows.Forms.TextBox
	Public WithEvents txtHW As System.Windows.Forms.TextBox
	Public WithEvents txtTFsup As System.Windows.Forms.TextBox
	Public WithEvents txtBsup As System.Windows.Forms.TextBox
	Public WithEvents cmbACIERinf As System.Windows.Forms.ComboBox
	Public WithEvents cmbACIERame As System.Windows.Forms.ComboBox
	Public WithEvents cmbACIERsup As System.Windows.Forms.ComboBox
	Public WithEvents cmbACIER As System.Windows.Forms.ComboBox
   ''' <summary>
   ''' This PictureBox is the control handed to initializeImage in New, after InitializeComponent
   ''' has run.
   ''' </summary>
   Public WithEvents imgSEC As System.Windows.Forms.PictureBox
   Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
   Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
   Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
   Public WithEvents lblOptC As System.Windows.Forms.Label
   Public WithEvents lblNOTE As System.Windows.Forms.Label
   Public WithEvents lblTAB_PAROIS_ini As System.Windows.Forms.Label
   Public WithEvents lblOptG As System.Windows.Forms.Label
   Public WithEvents lblTAB_PAROIS_eff As System.Windows.Forms.Label
   Public WithEvents lbl_IF_cls4 As System.Windows.Forms.Label
   Public WithEvents chkEN10025 As System.Windows.Forms.CheckBox
   Public WithEvents chk_ClasseAileINF As System.Windows.Forms.CheckBox
   Public WithEvents chk_FacteurForme As System.Windows.Forms.CheckBox
   Public WithEvents chk_Tj_CarPL As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbPrnScr As System.Windows.Forms.ComboBox
	Public WithEvents lbl_MarginRight As System.Windows.Forms.Label
	Public WithEvents lbl_MarginLeft As System.Windows.Forms.Label
	Public WithEvents lbl_Margins As System.Windows.Forms.Label
   Public WithEvents txt_MarginInf As System.Windows.Forms.TextBox
   Public WithEvents txt_MarginSup As System.Windows.Forms.TextBox
   Public WithEvents txt_MarginRight As System.Windows.Forms.TextBox
   Public WithEvents txt_MarginLeft As System.Windows.Forms.TextBox
   Public WithEvents lbl_MarginInf As System.Windows.Forms.Label
   Public WithEvents lbl_MarginSup As System.Windows.Forms.Label
#End Region
End Class
