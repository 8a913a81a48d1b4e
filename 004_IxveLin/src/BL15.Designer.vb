<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL15
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
#End Region
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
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
	Public WithEvents _cmbPointZ_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPointX_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtNZ_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtEZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtNZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtDZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtEX_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtNX_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDX_3 As System.Windows.Forms.TextBox
	Public WithEvents _cmbAlignZ_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbAlignX_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPointZ_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPointX_3 As System.Windows.Forms.ComboBox
	Public WithEvents _txtEZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNZ_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtEX_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNX_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtDX_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbAlignZ_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbAlignX_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPointZ_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPointX_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmbModeCalcul As System.Windows.Forms.ComboBox
	Public WithEvents cmbBOU_nbgrp As System.Windows.Forms.ComboBox
	Public WithEvents txtEFF_Mx As System.Windows.Forms.TextBox
	Public WithEvents txtEFF_Mz As System.Windows.Forms.TextBox
	Public WithEvents txtEff_Ny As System.Windows.Forms.TextBox
	'**************************************************************
	' VARIABLES LOCALES
	'**************************************************************
	Private Const attTYP As Short = 15
    Private Const nprg As String = "ML_ATT15"
	Private IsInitializing As Boolean	 'VARIABLE D'ETAT POUR EVITER EVENNEMENTS POUR CERTAINES PROCEDURES
End Class
