' Declares the controls of a Windows Forms dialog: check boxes, combo boxes, labels, group boxes,
' a tab page, and file, font, color and print dialogs. The constructor raises IsInitializing for
' the duration of InitializeComponent. Dispose releases the component container before handing off
' to the base form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL04_OptAff
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	''' <summary>
	''' These tool tip and dialog fields lack WithEvents, so no Handles clause in the class can
	''' attach to their events.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dOpen As System.Windows.Forms.OpenFileDialog
	Public dSave As System.Windows.Forms.SaveFileDialog
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public dPrint As System.Windows.Forms.PrintDialog
	''' <summary>
	''' WithEvents lets event handlers elsewhere in the partial class bind to these controls through
	''' Handles clauses.
	''' </summary>
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_BAR_texts As System.Windows.Forms.Label
    Public WithEvents chkElev_AffSec_P As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_AffSec_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_NuDiag As System.Windows.Forms.CheckBox
    Public WithEvents lblElev_AffSec As System.Windows.Forms.Label
    Public WithEvents lblELEV_Num As System.Windows.Forms.Label
	Public WithEvents frmELEV_aff As System.Windows.Forms.GroupBox
    Public WithEvents chkElev_mskPLA_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_mskPLA_P As System.Windows.Forms.CheckBox
    Public WithEvents lblElev_MskPIECES As System.Windows.Forms.Label
	Public WithEvents frmELEV_MSK As System.Windows.Forms.GroupBox
    Public WithEvents chkElev_Soud As System.Windows.Forms.CheckBox
    Public WithEvents chkBAR_TxTrv As System.Windows.Forms.CheckBox
    Public WithEvents chkBOU_Dist As System.Windows.Forms.CheckBox
    Public WithEvents chkBOU_lib As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab2_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chk_GOU_LinBloc As System.Windows.Forms.CheckBox
    Public WithEvents cmbTXT_PWLD As System.Windows.Forms.ComboBox
    Public WithEvents chk_PGOU_ini As System.Windows.Forms.CheckBox
    Public WithEvents chkElevPBou_Trous As System.Windows.Forms.CheckBox
    Public WithEvents chkElevPBou_Axes As System.Windows.Forms.CheckBox
    Public WithEvents cmbTXTGOU_COIN As System.Windows.Forms.ComboBox
    Public WithEvents cmbTXTGOU_BOU As System.Windows.Forms.ComboBox
	Friend WithEvents lblALL_frmELEV_aff As System.Windows.Forms.Label
	Friend WithEvents lblALL_frmELEV_MSK As System.Windows.Forms.Label

    'OptAff Code --------------------------------------------------
    Private Const index0 As Short = 3
    Private Const attTYP As Short = 4
	Const nprg As String = "ML_ATT04"
    Dim iniSS As Boolean

    ''' <summary>
    ''' True only while InitializeComponent runs, so code triggered during that call can tell
    ''' designer setup apart from user actions.
    ''' </summary>
    Private IsInitializing As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Set before the designer call because setting control properties there can raise change
        ' events.
        IsInitializing = True
		'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Cleared afterwards, so later events are treated as normal interaction.
        IsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, which is the only case where managed
        ' components are released here.
        If Disposing Then
            ' The container can be Nothing when no component needed one, so it is checked before
            ' use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on every path, so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
