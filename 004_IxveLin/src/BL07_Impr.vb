' Declares part of a Windows Forms dialog: a tooltip, check boxes, a label, two picture boxes and
' a group box. The constructor raises a flag while InitializeComponent builds these controls, and
' Dispose releases the component container before the base form cleans up.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL07_Impr
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets handlers bind to these check boxes through Handles clauses.
	''' </summary>
	Public WithEvents chk_tabbou3_col_n1reduit As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_reduc As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou3_colGRP As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou3_colNUM As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_n1f2 As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_n1f1 As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_n1f0 As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_n1 As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_XPiv As System.Windows.Forms.CheckBox
	Public WithEvents chk_tabbou3_col_TYPE As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou3_Notas As System.Windows.Forms.CheckBox
	Public WithEvents lbl_tabbou_TracSUP As System.Windows.Forms.Label
	Public WithEvents imgTABBOU3_maxi As System.Windows.Forms.PictureBox
	Public WithEvents imgTABBOU3_mini As System.Windows.Forms.PictureBox
	Public WithEvents _frmDétails_5 As System.Windows.Forms.GroupBox
	''' <summary>
	''' These two are Friend, so only code in the same assembly can reach them.
	''' </summary>
	Friend WithEvents chk_tabbou2_col_MZcal As System.Windows.Forms.CheckBox
	Friend WithEvents chk_tabbou3_col_MZcal As System.Windows.Forms.CheckBox

	Const attTYP As Short = 7
	Const nprg As String = "ML_ATT07"
	Dim iniSS As Boolean
	Dim IsInitializing As Boolean
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' IsInitializing stays True for the whole InitializeComponent call, so handlers that test
		' it can ignore events raised while initial values are set.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False on the finalizer path, where managed components must not be touched.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both cases so the form's own resources are always released.
		MyBase.Dispose(Disposing)
	End Sub
#End Region 
End Class
