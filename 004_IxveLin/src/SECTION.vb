' Declares the controls and private state of a Windows Forms dialog, together with its
' construction and disposal. The controls include a tab control, tab pages, picture boxes, combo
' boxes, check boxes, a rich text box, a list box, text boxes, group boxes and labels. The
' constructor raises IsInitializing only while InitializeComponent runs. Dispose releases the
' components container before handing off to the base form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class SECTION
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Unlike the other controls, ToolTip1 is declared without WithEvents, so no handler can be
	''' attached to it through a Handles clause.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents imgSEC As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
	Public WithEvents cmbACIER As System.Windows.Forms.ComboBox
	Public WithEvents ED_txt As System.Windows.Forms.ListBox
	Public WithEvents imgImprEC3 As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblFORMAT As System.Windows.Forms.Label
	Public WithEvents lblOPT_Note As System.Windows.Forms.Label
	Public WithEvents lblOPT_Dessin As System.Windows.Forms.Label
	Public WithEvents cmbFORMATnoteEC3 As System.Windows.Forms.ComboBox
	Public WithEvents chkEd_Parois As System.Windows.Forms.CheckBox
	Public WithEvents chkEd_Nx As System.Windows.Forms.CheckBox
	Public WithEvents chkEd_My As System.Windows.Forms.CheckBox
	Public WithEvents chkEd_Vz As System.Windows.Forms.CheckBox
	Public WithEvents chkG_axe As System.Windows.Forms.CheckBox
	Public WithEvents chkEd_Mz As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmb_SectionForm As System.Windows.Forms.ComboBox
	Public WithEvents txtHA As System.Windows.Forms.TextBox
	Public WithEvents txtHT As System.Windows.Forms.TextBox
	Public WithEvents txtES As System.Windows.Forms.TextBox
	Public WithEvents txtEA As System.Windows.Forms.TextBox
	Public WithEvents txtHS As System.Windows.Forms.TextBox
	Public WithEvents txtR As System.Windows.Forms.TextBox
	Public WithEvents _UNITE_SECTION_5 As System.Windows.Forms.Label
	Public WithEvents _UNITE_SECTION_4 As System.Windows.Forms.Label
	Public WithEvents _UNITE_SECTION_3 As System.Windows.Forms.Label
	Public WithEvents _UNITE_SECTION_2 As System.Windows.Forms.Label
	Public WithEvents _UNITE_SECTION_1 As System.Windows.Forms.Label
	Public WithEvents lblV5 As System.Windows.Forms.Label
	Public WithEvents lblV4 As System.Windows.Forms.Label
	Public WithEvents lblV3 As System.Windows.Forms.Label
	Public WithEvents lblV2 As System.Windows.Forms.Label
	Public WithEvents lblV1 As System.Windows.Forms.Label
	Public WithEvents frmSec As System.Windows.Forms.GroupBox
	Public WithEvents txtDxSEC As System.Windows.Forms.TextBox
	Public WithEvents cmbGAM As System.Windows.Forms.ComboBox
	Public WithEvents cmbREF As System.Windows.Forms.ComboBox
	Public WithEvents lblMAT As System.Windows.Forms.Label
	Public WithEvents _UNITE_SECTION_0 As System.Windows.Forms.Label
	Public WithEvents lblDxSEC As System.Windows.Forms.Label
	Public WithEvents lblEntetGam As System.Windows.Forms.Label
	Public WithEvents lblEnteteRef As System.Windows.Forms.Label
	Public WithEvents frmPROF As System.Windows.Forms.GroupBox
	''' <summary>
	''' These last four fields are Friend rather than Public, so they are reachable only from within
	''' the same assembly.
	''' </summary>
	Friend WithEvents imgFILTER As System.Windows.Forms.PictureBox
	Friend WithEvents URTF_DIM_dw As System.Windows.Forms.Label
	Friend WithEvents txt_dw As System.Windows.Forms.Label
	Friend WithEvents lbl_dw As System.Windows.Forms.Label
#End Region

	''' <summary>
	''' Class-level Dim fields are Private. The Booleans start as False and the numeric fields start
	''' at 0 until some code assigns them.
	''' </summary>
	Dim iniclé As Boolean
	Dim ExitSub As Boolean
	Dim Apercu As Boolean
	Dim iniSS As Boolean
	Dim FormatNote As Short
	Dim Ed_My As Boolean
	Dim Ed_Parois As Boolean
	Dim Ed_Nx As Boolean
	Dim Ed_Vz As Boolean
	Dim Ed_Mz As Boolean
	Dim colSEC As Integer
	Dim G_axe As Boolean 'Option de dessin axe "G" ou "Y"

	Dim Apercu_Elt_Connec As Boolean

	Dim jeu_ames_sec_prim As Single

	''' <summary>
	''' These enum-typed fields start at the enum member whose value is zero until they are
	''' assigned.
	''' </summary>
	Dim Typ_Elt_Connec As METAL.e_typ_elt_connec
	Dim Pos_Elt_connec As METAL.e_pos_elt_connec
	Dim SectionForm As METAL.e_SectionForm
	''' <summary>
	''' The only Public state field, so code outside the form can set or read it; it holds 0 until
	''' assigned.
	''' </summary>
	Public numat As Short
	Private IsInitializing As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' WithEvents handlers can fire while InitializeComponent sets control properties. The flag
		' is True for exactly that span, so handlers can tell those calls apart from later user
		' actions.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' After this line, every event reaching the handlers comes from normal use of the form.
		IsInitializing = False
	End Sub

	'Form remplace la méthode Dispose pour nettoyer la liste des composants.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so managed components are released
		' only then and not during finalization.
		If Disposing Then
			' The container may never have been created, so it is checked for Nothing before it is
			' disposed.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both cases, so the form's own resources are always released.
		MyBase.Dispose(Disposing)
	End Sub

End Class
