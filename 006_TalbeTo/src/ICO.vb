Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class ICO
    Inherits System.Windows.Forms.Form
#Region "Déclarations Cadre Recap"
#Region "Control Arrays"
#Region "  - frm"
    'GroupBox
#End Region
#Region "  - lbl"
    'Label
#End Region
#Region "  - txt"
    'TxtBox
#End Region
#Region "  - cmb"
    'ComboBox
#End Region
#Region "  - chk"
    'CheckBox
#End Region
#Region "  - cmd"
    'Button
#End Region
#Region "  - img"

#End Region
#End Region
#Region "Divers"
#End Region
#Region "img"
#End Region
#End Region
End Class
