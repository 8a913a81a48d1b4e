' Holds the designer-managed part of a Windows Forms dialog: the control fields, the constructor
' that builds them and the disposal override. The controls are mostly text boxes and combo boxes
' in parallel X and Z sets, each with suffixes 1 to 3, plus two symmetry check boxes and two
' buttons. The constructor keeps IsInitializing True only while InitializeComponent runs, so code
' can tell setup-time control events from user edits.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL16
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Set before the controls are built, because change events raised while
		' InitializeComponent assigns initial values happen with this flag already True.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' From here on, every control event comes from later changes, not from construction.
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True for an explicit Dispose call and False for finalization; managed
		' components are released only in the first case.
		If Disposing Then
			' The Nothing check lets disposal finish without an exception when no container was
			' ever assigned.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs whatever Disposing is, so the base form always releases its own resources.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets handlers bind to this field with Handles clauses.
	''' </summary>
	Public WithEvents cmdVERIF_TIG As System.Windows.Forms.Button
	Public WithEvents cmdVERIF_BOU As System.Windows.Forms.Button
	''' <summary>
	''' The _1 to _3 suffix marks one control per index within each X or Z group.
	''' </summary>
	Public WithEvents _txt_Z_2 As System.Windows.Forms.TextBox
	Public WithEvents _txt_Z_3 As System.Windows.Forms.TextBox
	Public WithEvents _txt_Z_1 As System.Windows.Forms.TextBox
	Public WithEvents _txt_X_2 As System.Windows.Forms.TextBox
	Public WithEvents _txt_X_3 As System.Windows.Forms.TextBox
	Public WithEvents _txt_X_1 As System.Windows.Forms.TextBox
	Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
	Public WithEvents chk_symZ As System.Windows.Forms.CheckBox
	Public WithEvents chk_SymX As System.Windows.Forms.CheckBox
	Public WithEvents _txtEZ_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtDZ_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtEX_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtNX_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtDX_2 As System.Windows.Forms.TextBox
	Public WithEvents _cmbAlignZ_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbAlignX_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtNZ_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtEZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtNZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtDZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtEX_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtNX_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDX_3 As System.Windows.Forms.TextBox
	Public WithEvents _cmbAlignZ_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbAlignX_3 As System.Windows.Forms.ComboBox
	Public WithEvents _txtEZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtEX_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNX_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtDX_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbAlignZ_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbAlignX_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmbBOU_nbgrp As System.Windows.Forms.ComboBox
	Public WithEvents txtEFF_My As System.Windows.Forms.TextBox
	Public WithEvents txtEFF_Tz As System.Windows.Forms.TextBox
	Public WithEvents txtEff_Tx As System.Windows.Forms.TextBox
	Public WithEvents txtBOU_DIA As System.Windows.Forms.TextBox
	Public WithEvents _URTF_EFP_1 As System.Windows.Forms.Label
#End Region 
	
	' VARIABLES LOCALES
	
	' PARAMETRES DE L'ATTACHE
	
	Const attTYP As Short = 16
	
	''' <summary>
	''' Defaults to False, so it reads True only inside the constructor's setup window.
	''' </summary>
	Private IsInitializing As Boolean
	
End Class
