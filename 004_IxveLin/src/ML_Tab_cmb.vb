' Designer-generated partial form that declares its menu items, separators and tooltip, and
' disposes its component container along with the form. The constructor raises IsInitializing
' while InitializeComponent builds the controls, so code reading the flag can tell designer setup
' apart from later user actions.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class ML_Tab_cmb
	Inherits System.Windows.Forms.Form

	'Form remplace la méthode Dispose pour nettoyer la liste des composants.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The container is released only on an explicit Dispose, not during finalization; the
		' Nothing check covers a form whose container was never assigned.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both cases so the form releases its own handle and child controls.
		MyBase.Dispose(Disposing)
	End Sub

	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer

	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses bind each menu item's events; ToolTip1 above has no event
	''' binding.
	''' </summary>
	Public WithEvents mnuAJCMB As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGen_Nul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuCmb_CM66 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGen_RecupCmbAuto As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGen_CmbEx As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGen_CmbNewmark As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGen_Nul2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuGCmbRDM As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuSelec_Cmb2CasELU As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnusSEL_COLOR As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents _mnuSEL_C_0 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnusALL_COLOR As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents _mnuALL_C_0 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSELEC_Copy As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSelec_ImperfectionsColumns As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuOptions_DFOPOT As System.Windows.Forms.ToolStripMenuItem

	Dim ExitSub As Boolean
	Dim DerCmb As Short 'Dernier combo ouvert
	Private IsInitializing As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' The flag is raised first because property assignments inside InitializeComponent can
		' already fire events on WithEvents controls.
		IsInitializing = True
		InitializeComponent()
		' The flag is cleared only after every control exists, so any event raised later sees
		' False.
		IsInitializing = False
	End Sub
End Class
