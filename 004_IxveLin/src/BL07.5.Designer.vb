Partial Friend Class BL07
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "

#End Region
    Public WithEvents txtRenAileInf_B As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRenAileInf_E As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRenAileInf_L As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRenAileSup_B As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRenAileSup_E As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtRenAileSup_L As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSecDy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtWLDf_a As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtWLDw_a As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
