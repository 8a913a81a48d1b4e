Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class BL07_OptAff
	Inherits System.Windows.Forms.Form

    '----- Gestion des OPTIONS D°AFFICHAGE du BLOC NOTES----------
	Const attTYP As Short = 7
    Dim iniSS As Boolean
    ''' <summary>
    ''' True only while InitializeComponent runs inside New. Event handlers can test it to ignore
    ''' changes made by the designer code rather than by the user.
    ''' </summary>
    Dim IsInitializing As Boolean

#Region "Windows Form Designer generated code "
	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this constructor, so a breakpoint here may
	''' not stop when Just My Code is enabled.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Set before InitializeComponent because the designer code assigns Checked, Text and
		' SelectedIndex values, and those assignments raise the same events as user clicks through
		' the WithEvents handlers.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Cleared only after every control exists and holds its initial value. From here on, any
		' change event comes from code run after construction or from the user.
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when the call comes from the finalizer. Other managed objects may
		' already be finalized then, so the component container is only touched on an explicit
		' Dispose.
		If Disposing Then
			' The container can be Nothing when no component on the form needed one, so it is
			' checked before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Always called, on both paths, so the base form can release its window handle even when
		' the finalizer is running.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dOpen As System.Windows.Forms.OpenFileDialog
    Public dSave As System.Windows.Forms.SaveFileDialog
    Public dFont As System.Windows.Forms.FontDialog
    Public dColor As System.Windows.Forms.ColorDialog
    Public dPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents lblALL_frm_Elev_Masquer As System.Windows.Forms.Label
#End Region 
End Class
