' Declares a Windows Forms dialog with a combo box, labels and check boxes, along with private
' fields for two METAL.t_section values. The constructor sets IsInitializing to True while
' InitializeComponent builds the controls.
#Region "BL02 - Attache"

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL02
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents lblPOTEAU_sec As System.Windows.Forms.Label
    Public WithEvents cmdSECTION_POTEAU As System.Windows.Forms.Label
    Friend WithEvents lblTIG_PRE_NoShear As System.Windows.Forms.Label
    Friend WithEvents chkTIG_PRE_NoShear As System.Windows.Forms.CheckBox
    Friend WithEvents chk_BCH_NoVerif_DIM As System.Windows.Forms.CheckBox
    Friend WithEvents URTF_ROT As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Setting the flag before InitializeComponent means any code that reads it while the
        ' controls are created sees True; it is cleared once setup finishes.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' The container is disposed only when it was created, which avoids a null reference.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
#End Region

    Const attTYP As Short = 2
    Const nprg As String = "ML_ATT02"
    Dim iniSS As Boolean
    Dim enc As Boolean

    Dim BCH_sec_tmp As METAL.t_section
    Dim sec_tmp_poteau As METAL.t_section

    Dim IsInitializing As Boolean
End Class
#End Region
