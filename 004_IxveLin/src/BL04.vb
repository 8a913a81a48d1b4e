' Holds the designer-declared members of a Windows form: a tooltip, labels, two combo boxes for
' block-shearing checks on the gusset and the angles, a constant, and private state fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports METAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class BL04
	Inherits System.Windows.Forms.Form
	
	'-------------------------------------------------------------------------------
	'BL04
	'
	'Options avancées boulons + choix de 0 à 3 diagonales
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	''' <summary>
	''' Declared WithEvents so that form methods can attach to this combo box's events with Handles
	''' clauses.
	''' </summary>
	Friend WithEvents cmb_Verif_BlockShearing_Gusset As System.Windows.Forms.ComboBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cmb_Verif_BlockShearing_Angles As System.Windows.Forms.ComboBox
	
	Const attTYP As Short = 4
	
	''' <summary>
	''' These Boolean fields start as False until the form's code sets them.
	''' </summary>
	Dim iniSS As Boolean
	Dim prim_sec As t_section
	Dim LockML As Boolean
	Dim IsInitializing As Boolean
End Class
