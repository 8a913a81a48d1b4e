' Declares the designer-side part of a Windows Forms dialog: the labels, text boxes and combo
' boxes it exposes, some placed on a tab page, plus its construction and disposal. The constructor
' raises IsInitializing around InitializeComponent, so the flag is true only while the designer
' code builds the controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL5_att
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Set before the designer code runs so that any control event fired while properties are
		' being assigned sees the form as still initializing; it is cleared right after.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Only an explicit Dispose call releases the component container; on the finalizer path,
		' where Disposing is False, managed objects are left untouched.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form cleanup runs on both paths, after the container has been released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses bind to these controls, and Public exposes them to code
	''' outside the form.
	''' </summary>
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents lblPlaEp As System.Windows.Forms.Label
	Public WithEvents lblPLAT_MAT As System.Windows.Forms.Label
	Public WithEvents lblPLA_DIAM As System.Windows.Forms.Label
	Public WithEvents lblDEBORD_INF As System.Windows.Forms.Label
	Public WithEvents lblPLA_H As System.Windows.Forms.Label
	Public WithEvents lblDEBORD_SUP As System.Windows.Forms.Label
	Public WithEvents cmbMAT As System.Windows.Forms.ComboBox
	Public WithEvents txtPLA_B As System.Windows.Forms.TextBox
	Public WithEvents txtDEBORD_INF As System.Windows.Forms.TextBox
	Public WithEvents txtPLA_H As System.Windows.Forms.TextBox
	Public WithEvents txtDEBORD_SUP As System.Windows.Forms.TextBox
	Public WithEvents cmbEPL As System.Windows.Forms.ComboBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lblClasseBou As System.Windows.Forms.Label
	Public WithEvents lblDiaBou As System.Windows.Forms.Label
	Public WithEvents lblBRIDE_NBBOU As System.Windows.Forms.Label
	Public WithEvents cmbClasseBou As System.Windows.Forms.ComboBox
	Public WithEvents cmbDiaBou As System.Windows.Forms.ComboBox
	Public WithEvents txtBRIDE_NBBOU As System.Windows.Forms.TextBox
	Public WithEvents cmbNB_BOU_CEN As System.Windows.Forms.ComboBox
	Public WithEvents txtBOUCEN_DX As System.Windows.Forms.TextBox
	Public WithEvents cmbAligntBouV As System.Windows.Forms.ComboBox
	Public WithEvents txtBOU_DIST As System.Windows.Forms.TextBox
#End Region 
#Region "Déclarations variables de la forme"
	Private ExitSub As Boolean
	Private iniSS As Boolean
	Private Const attTYP As Short = 5
	Private Const nprg As String = "ML_ATT05"
	Private Const u_dim As Short = 1000
	''' <summary>
	''' True only inside the constructor, while InitializeComponent runs.
	''' </summary>
	Private IsInitializing As Boolean
#End Region 'Déclarations variables de la forme
End Class
