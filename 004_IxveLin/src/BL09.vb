' Declares the designer-generated half of a Windows Forms form: its constructor, its disposal, its
' control fields and a few constants and state fields. Option Strict Off, set on this line,
' permits implicit narrowing conversions and late binding throughout the file. The constructor
' sets IsInitializing to True before InitializeComponent builds the controls and clears it
' afterwards, so the flag reads True only during that build. Controls are public WithEvents
' fields, which lets Handles clauses in the class attach to their events. Dispose releases the
' components container before handing off to the base form.
Option Strict Off
Option Explicit On

#Disable Warning BC42105 ' Function doesn't return a value on all code paths

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class BL09
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Raised before InitializeComponent because setting initial control values there can fire
        ' change events, and code reading the flag can skip work until construction ends.
        IsInitializing = True
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        IsInitializing = False
    End Sub
    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where other managed objects must not be
        ' touched, so components is released only on an explicit Dispose.
        If Disposing Then
            ' components stays Nothing when the designer created no container-owned component,
            ' hence the check.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is released whether Disposing is True or False.
        MyBase.Dispose(Disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
    Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
    Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
    Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
    Public WithEvents cmdPOUsec As System.Windows.Forms.Label
    Public WithEvents lblPOUSEC As System.Windows.Forms.Label
    Public WithEvents lblPOUMat As System.Windows.Forms.Label
    Public WithEvents lblPOUrev As System.Windows.Forms.Label
    Public WithEvents cmbPOUmat As System.Windows.Forms.ComboBox
    Public WithEvents cmbPOUrev As System.Windows.Forms.ComboBox
    Public WithEvents chk_tourne As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmbQsoud As System.Windows.Forms.ComboBox
    Public WithEvents txtAsoud As System.Windows.Forms.TextBox
    Public WithEvents txtEPL As System.Windows.Forms.TextBox
    Public WithEvents txtBrdC_DIA As System.Windows.Forms.TextBox
    Public WithEvents _URTF_DIM_3 As System.Windows.Forms.Label
    Public WithEvents lblBrdC_DIAM As System.Windows.Forms.Label
    Public WithEvents frmBrdC As System.Windows.Forms.GroupBox
    Public WithEvents txtBrdR_B As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A NumericUpDown rather than a TextBox limits this count to numeric entry between the
    ''' control's Minimum and Maximum.
    ''' </summary>
    Public WithEvents txtBrdR_NBBOU As System.Windows.Forms.NumericUpDown
    Public WithEvents txtBrdC_NBBOU As System.Windows.Forms.NumericUpDown
#End Region

    Const attTYP As Short = 9
    Private Const nprg As String = "ML_ATT09"

    Private POU_sec As METAL.t_section
    Private BouCls_ini As Single

    Private BouDia_ini As Short

    Private iniSS As Boolean
    ''' <summary>
    ''' Defaults to False and is True only between the two assignments in New.
    ''' </summary>
    Private IsInitializing As Boolean
End Class
