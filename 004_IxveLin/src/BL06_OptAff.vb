' Declares fields of a partial Windows Forms form: a tooltip, the standard open, save, font, color
' and print dialogs, a short and a string constant, and flags for initialization and a mouse
' button.
#Region "Option d'affichage"
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL06_OptAff
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' These dialog fields are public, so code outside the form can reach them directly.
	''' </summary>
	Public dOpen As System.Windows.Forms.OpenFileDialog
	Public dSave As System.Windows.Forms.SaveFileDialog
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public dPrint As System.Windows.Forms.PrintDialog
#End Region 
	'---------------------------- 
	Const attTYP As Short = 6
	Const nprg As String = "ML_ATT06"
	'----------------------------
	Dim iniSS As Boolean

	''' <summary>
	''' Holds one value of the CONSTANT.e_MouseButton enumeration.
	''' </summary>
	Dim derButton As CONSTANT.e_MouseButton
	Dim IsInitializing As Boolean

End Class
#End Region
