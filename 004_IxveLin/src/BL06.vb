' Declares a partial Windows Forms form whose constructor builds the designer controls and then
' clears IsInitializing, while Dispose releases the designer component container before disposing
' the base form. Besides the control fields, it holds form-level state: four METAL.t_section
' values, initial Single and Short values, an iniSS flag, and a fixed array of METAL.Tbou entries
' with a Short counter.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL06
	Inherits System.Windows.Forms.Form

#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        ' Cleared only after InitializeComponent returns, so IsInitializing stays True for the
        ' whole time the designer controls are being built.
        IsInitializing = False
    End Sub
    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_Verif_Dmax As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Verif_Dmax As System.Windows.Forms.Label
#End Region

	Const attTYP As Short = 6
	Const nprg As String = "ML_ATT06"
	
	Dim PLe_sec, POU_sec, PLa_sec, PLi_sec As METAL.t_section
	
	Dim BouCls_ini As Single
	Dim BouDiaAme_ini As Short
	Dim BouDiaAil_ini As Short
	
	Dim iniSS As Boolean
	
	Dim nbou As Short
	''' <summary>
	''' Visual Basic array bounds are inclusive, so bou holds 21 entries, indices 0 through 20.
	''' </summary>
	Dim bou(20) As METAL.Tbou
	
	Dim IsInitializing As Boolean = True
	
End Class
