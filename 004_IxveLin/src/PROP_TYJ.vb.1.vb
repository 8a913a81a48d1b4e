Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PROP_TYJ
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The debugger steps over this designer code instead of stopping inside it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' Must stay the first statement: the base Form has to exist before InitializeComponent
		' adds controls to it.
		MyBase.New()
		'Appel requis par le concepteur.
		InitializeComponent()
		' Cleared only after InitializeComponent returns, so any event handler that reads
		' IsInitializing sees True while the designer is still setting checked states, texts and
		' selected indexes, and False once the form is fully built.
		Me.IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call; on the finalizer path other managed
		' objects may already be gone, so the container is left alone.
		If Disposing Then
			' Nothing in this file assigns components, so it is checked for Nothing before it is
			' disposed, which avoids a NullReferenceException when it was never created.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths so the base Form still releases its window handle and child controls.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region

	''' <summary>
	''' Set explicitly, so code that reads typ1 before anything assigns it sees Aucun.
	''' </summary>
	Dim typ1 As COMMUN.e_JType = COMMUN.e_JType.Aucun
	''' <summary>
	''' VB runs field initializers right after MyBase.New and before the rest of the constructor, so
	''' this True is already in place when InitializeComponent starts raising control events.
	''' </summary>
	Dim IsInitializing As Boolean = True

End Class
