Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class RTF_Options
	Inherits System.Windows.Forms.Form
	'=========================================================
	' RTF_Options
	' 28/08/2002  changé listes de caracteres en Liste de string --> LoadList
	'    ajouté listes de tailles différentes en courrier et roman, hdd
	'============================================================
	
	'*************************
	'*   CONSTANTES RTLINE    *
	'*************************
	'*   .StartX (x0)        *
	'*   .StartY (y0)        *
	'*   .EndX (x1)          *
	'*   .EndY 1y0)          *
	'*   .FontN              *
	'*   .Bold               *
	'*   .Ital               *
	'*   .Stroke             *
	'*   .Undel              *
	'*   .PolTaill           *
	'*   .PolColor           *
	'*   .FondColor          *
	'*   .Justif             *
	'*   .interHaut          *
	'*   .interBas           *
	'*   .interLign          *
	'*   .interParag         *
	'*   .LineHorientZero    *
	'*************************
	'***************************************************************
	' pour mleSTA et mleCAL:
	'*************************
	'*   CONSTANTES RTF TABLE*
	'*************************
	'*   .RowVert            *
	'*   .RowTopBor          *
	'*   .RowLeftBor         *
	'*   .RowRightBor        *
	'*   .RowBotBor          *
	'*   .RowHaut            *
	'*   .RowBas             *
	'*   .Aligning           *
	'*   .Gauche             *
	'*   .Droit              *
	'*   .MargLeft           (valable pour la cellule 0)      *
	'*   .MargUp             (valable pour la cellule 0)      *
	'*   .MargRight          (valable pour la cellule 0)      *
	'*   .MargDown           (valable pour la cellule 0)      *
	'*   .Start              *
	'*   .Width              *
	'*   .CellutourCol       (nunreau Tableau cellule)        *
	'*   .CellutourLeft      (Nu lig 1 ere cellule)           *
	'*   .Clutour            (NuLigne cellule              )  *
	'*************************
	Private ExitSub As Boolean
	''' <summary>
	''' Starts False until assigned.
	''' </summary>
	Dim iniSS As Boolean
	''' <summary>
	''' Class-level Dim fields are Private and start at 0 until assigned. As Short, each is limited
	''' to -32768 to 32767.
	''' </summary>
	Dim nuROT, nuvol, nudim4, nudim, nuDIMba As Short
	Dim nuDIS, nudim3, nuSEC, nuDEP As Short
	Dim nuPNT, nuEFP As Short
	Dim nuEFS, nuEFL As Short
	Dim nuMOM, nuVLV, nuPRU As Short
	Dim nuPDS, nuPRSba, nuPRS, nuSRF As Short
	Dim nuPRX As Short
	Dim nuVIT As Short
	Dim nuTX, nuDBI As Short
	Dim nuDEN As Short
	''' <summary>
	''' MAXTYPU is an upper bound, not a count, so lstU gets MAXTYPU + 1 = 26 rows, indices 0 to 25.
	''' </summary>
	Const MAXTYPU As Short = 25
	''' <summary>
	''' Also an upper bound: each unit type has room for maxu + 1 = 16 entries, indices 0 to 15.
	''' </summary>
	Const maxu As Short = 15
	''' <summary>
	''' VB array bounds are inclusive, so this holds 26 by 16 entries. The unit combos run only from
	''' 0 to 24, so row 25 has no matching _cmbLstUnit_n.
	''' </summary>
	Dim lstU(MAXTYPU, maxu) As t_tabunit
	''' <summary>
	''' True only while the constructor runs InitializeComponent, and False at every other time.
	''' </summary>
	Private IsInitializing As Boolean

#Region "Code généré par le Concepteur Windows Form"
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Set before InitializeComponent so that handlers fired while the designer code sets
		' initial values can check it and return early. Changes to a combo selection or a check
		' state raise such events.
		IsInitializing = True
		InitializeComponent()
		' Cleared only after InitializeComponent returns without throwing.
		IsInitializing = False
	End Sub

	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False on the finalizer path, where other managed objects may already be
		' finalized. So components is disposed only on an explicit Dispose.
		If Disposing Then
			' Guards the case where components was never created.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both the disposing and finalizer paths, so the form's own
		' resources are released either way.
		MyBase.Dispose(Disposing)
	End Sub

	''' <summary>
	''' Container the designer uses for components. Dispose releases everything in it together with
	''' the form, and may find it Nothing.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txtBottomMargin As System.Windows.Forms.TextBox
	Public WithEvents txtTopMargin As System.Windows.Forms.TextBox
	Public WithEvents txtRightMargin As System.Windows.Forms.TextBox
	Public WithEvents txtLeftMargin As System.Windows.Forms.TextBox
	Public WithEvents lblBottomMargin As System.Windows.Forms.Label
	Public WithEvents lblTopMargin As System.Windows.Forms.Label
	Public WithEvents lblRightMargin As System.Windows.Forms.Label
	Public WithEvents lblLeftMargin As System.Windows.Forms.Label
	Public WithEvents frmMARGINS As System.Windows.Forms.GroupBox
	Public WithEvents cmbCentralFooter As System.Windows.Forms.ComboBox
	Public WithEvents cmbRightFooter As System.Windows.Forms.ComboBox
	Public WithEvents cmbLeftFooter As System.Windows.Forms.ComboBox
	Public WithEvents lblRightFooter As System.Windows.Forms.Label
	Public WithEvents lbCentralFooter As System.Windows.Forms.Label
	Public WithEvents lbLeftFooter As System.Windows.Forms.Label
	Public WithEvents frmPiedPage As System.Windows.Forms.GroupBox
	Public WithEvents cmbLogo As System.Windows.Forms.ComboBox
	Public WithEvents cmbCentralHeader As System.Windows.Forms.ComboBox
	Public WithEvents cmbLeftHeader As System.Windows.Forms.ComboBox
	Public WithEvents cmbRightHeader As System.Windows.Forms.ComboBox
	Public WithEvents lblLOGO As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblCentralHeader As System.Windows.Forms.Label
	Public WithEvents lblLeftHeader As System.Windows.Forms.Label
	Public WithEvents lblRightHeader As System.Windows.Forms.Label
	Public WithEvents frmTetePage As System.Windows.Forms.GroupBox
	Public WithEvents cmbPapier_Orientation As System.Windows.Forms.ComboBox
	Friend WithEvents cmb_Notations As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Notations As System.Windows.Forms.Label
	Friend WithEvents cmdWhereDLLrtf As System.Windows.Forms.Button
	Friend WithEvents lbl_UseStreamWriterForFileSaves As System.Windows.Forms.Label
	Friend WithEvents lbl_Disable_StreamWriter As System.Windows.Forms.Label
	Friend WithEvents cmb_UnitFile As System.Windows.Forms.ComboBox
#End Region
End Class
