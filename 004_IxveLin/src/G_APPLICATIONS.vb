' Partial definition of a Windows Forms form: it holds the designer-managed fields for a menu, a
' tooltip and open/save dialogs, plus the form's own working state. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before the
' base form's cleanup. The remaining fields hold column slots, a fixed-size item table and sort
' settings for the form's other members to share.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class G_APPLICATIONS
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' The flag brackets InitializeComponent, so it reads True only while designer setup runs;
		' if InitializeComponent throws, the flag is left True.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True for an explicit Dispose call, so the container's components are
		' released only then and not during finalization; the Nothing check covers a form whose
		' designer created no components.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form's cleanup runs whether or not the container was disposed.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuFicNouveau As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFicOuvrir As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuOuvrirSTD As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEnreg As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEnregSous As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFicNul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuAjAssGtc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjAppGtc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjAssUser As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjAppUser As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjNul As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjAide As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjOptAff As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjNot As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjOptTab As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjOptDoc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjFtr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjOptExe As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjOptWWW As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjFicCmb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjTpl As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAj As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInsAss As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInsApp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInsAssStd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInsAppStd As System.Windows.Forms.ToolStripMenuItem
	Public diaOpen As System.Windows.Forms.OpenFileDialog
	Public diaSave As System.Windows.Forms.SaveFileDialog
	Private WithEvents _mnuDer_0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuREFRESH As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExec_NoAskPara As System.Windows.Forms.ToolStripMenuItem
#End Region
	Private flagmnuder As Short
	Private Filtre_SousAss As String
	''' <summary>
	''' These Byte fields can only hold values from 0 to 255.
	''' </summary>
	Private Col_Ordre As Byte
	Private Col_type As Byte
	Private Col_Nom As Byte
	Private Col_Titre As Byte
	Private Col_Obj As Byte
	Private Col_Ico As Byte
	Private Col_Dir As Byte
	Private col_DATE As Byte
	Private col_TIME As Byte
	Private NbLink As Short
	Private IsInitializing As Boolean
	Const MAXMAC As Short = 50
	''' <summary>
	''' VB array bounds are inclusive, so this table has MAXMAC + 1 = 51 slots, indexed 0 to 50.
	''' </summary>
	Dim AppItm(MAXMAC) As t_Applic_Item
	Dim NumMacro As Short
	Dim NMac As Short
	Dim TitApplic As String
	Private modif As Short
	''' <summary>
	''' With the inclusive bound, this array holds 11 entries, indexed 0 to 10.
	''' </summary>
	Dim nuder(10) As Short

	Dim dirapplic As String
	Dim xmouse As Single
	Dim ymouse As Single
	''' <summary>
	''' The SortOrder enum value Ascending (1) is stored in a Short, which works here because Option
	''' Strict Off allows the implicit conversion.
	''' </summary>
	Private SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
	Private LastSortColumn As Short
End Class
