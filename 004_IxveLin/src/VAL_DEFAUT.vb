' Holds the designer half of a Windows Forms dialog: fields for its labels, combo boxes, check
' boxes, text boxes and drawn lines, plus its constructor and Dispose. The constructor raises
' IsInitializing only while InitializeComponent builds the controls. Dispose frees the components
' container before the base Form cleans up. With Option Strict Off, implicit narrowing conversions
' and late binding compile here.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class VAL_DEFAUT
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents cmbFICBOU As System.Windows.Forms.ComboBox
	''' <summary>
	''' The combo boxes, check boxes and text boxes come in sets suffixed 0 to 4, so code that
	''' addresses one slot has to use the same suffix in each of these sets.
	''' </summary>
	Public WithEvents _cmbBL1_ER_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbBL1_ER_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbBL1_ER_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbBL1_ER_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbBL1_ER_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbEP_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbEP_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbEP_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbEP_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbEP_0 As System.Windows.Forms.ComboBox
	Public WithEvents _chkBEXT_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkBEXT_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkBEXT_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkBEXT_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkBEXT_4 As System.Windows.Forms.CheckBox
	Public WithEvents _txtDIA_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtDIA_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtDIA_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtDIA_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDIA_4 As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	''' <summary>
	''' LineShape comes from the Visual Basic Power Packs library, so the project needs that
	''' reference to build.
	''' </summary>
	Public WithEvents _Line2_0 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents _Line2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents _Line2_3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents _Line1_0 As Microsoft.VisualBasic.PowerPacks.LineShape
#End Region

	'-- evite que a l'ouverture chargement des ss tabs provoque la validation des controles
	Private iniSS As Boolean 'True pendant le chagement de SStab
	''' <summary>
	''' True only between the two assignments in New, so a handler that reads it can ignore events
	''' raised while InitializeComponent sets starting values.
	''' </summary>
	Private IsInitializing As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False on the finalizer path, where the components container is left alone;
		' the base Dispose runs either way.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
End Class
