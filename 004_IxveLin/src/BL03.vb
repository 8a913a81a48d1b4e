' Designer-side part of a Windows Forms form that declares its controls, the designer component
' container and a few module-level fields. IsInitializing is True only while InitializeComponent
' builds the controls, and Dispose releases the designer container before the base form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports IxveLin.General
Imports IxveLin.Constantes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL03
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' The flag stays True throughout InitializeComponent, when setting control properties can
		' already raise events to WithEvents handlers.
		IsInitializing = True
		'This call is required by the Windows Form Designer.
        InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on explicit disposal, not from finalization;
		' components stays Nothing if the designer created no component needing it.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents cmdC_SECTION As System.Windows.Forms.Label
    Public WithEvents imgEDIT_MAT As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_4 As System.Windows.Forms.Label
    Friend WithEvents txt_C_lng As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmd_BOLT_12 As System.Windows.Forms.Button
    Friend WithEvents cmd_BOLT_14 As System.Windows.Forms.Button
    Friend WithEvents lbl_CorniereAilePorteur As System.Windows.Forms.Label
    Friend WithEvents lbl_Connec_PosElt2 As System.Windows.Forms.Label
#End Region
	
	''' <summary>
	''' The D suffix makes 3 a Double literal, converted to Short for the constant.
	''' </summary>
	Const attTYP As Short = 3D ' chaque feuillet des attaches CE222 bis a un indice 3
	
	Const nprg As String = "ML_ATT03"
	
    Dim iniSS As Boolean

    Dim S_sec As METAL.t_section
    Dim P_SEC As METAL.t_section
    Dim C_Sec As METAL.t_section

    Dim InitVal_Connec As Boolean

    Dim IsInitializing As Boolean

End Class
