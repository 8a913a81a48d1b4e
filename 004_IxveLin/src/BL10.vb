' Declares part of a Windows Forms form holding a tooltip, a combo box, one section value, an
' array of sections and three Boolean flags.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL10
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Requis par la Création de Windows Form
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents cmbP_MAT As System.Windows.Forms.ComboBox
#End Region

	Const attTYP As Short = 10
	Private prim_sec As METAL.t_section
	''' <summary>
	''' No bounds are given, so the array stays Nothing until it is sized.
	''' </summary>
	Private diag_sec() As METAL.t_section
	Dim LockML As Boolean
	Dim iniSS As Boolean
	Private IsInitializing As Boolean
End Class
