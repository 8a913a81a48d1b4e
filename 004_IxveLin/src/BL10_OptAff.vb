' Declares the controls of an options form: a group box of checkboxes and labels on a tab page,
' further combo boxes and checkboxes, and the common file, font, color and print dialogs, plus
' three constants and two flags. The constructor brackets InitializeComponent with IsInitializing,
' and Dispose releases the components container before the base form cleans up.
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL10_OptAff
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-control components; it can be Nothing, which Dispose checks before using
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dOpen As System.Windows.Forms.OpenFileDialog
    Public dSave As System.Windows.Forms.SaveFileDialog
    Public dFont As System.Windows.Forms.FontDialog
    Public dColor As System.Windows.Forms.ColorDialog
    Public dPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events, and Public
    ''' makes the controls reachable from code outside the form.
    ''' </summary>
    Public WithEvents chkElev_MskTX_P As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_MskTX_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_mskPLA_P As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_mskPLA_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_WELD_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_WELD_P As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_AffSec_P As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_AffSec_S As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_NuDiag As System.Windows.Forms.CheckBox
    Public WithEvents lblElev_MskTX As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_masquer As System.Windows.Forms.Label
    Public WithEvents lblElev_MskPIECES As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_S__AFFICHER As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_P__AFFICHER As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_Soudures As System.Windows.Forms.Label
    Public WithEvents lbl_ELEV_AFFICHER As System.Windows.Forms.Label
    Public WithEvents lblElev_AffSec As System.Windows.Forms.Label
    Public WithEvents lblELEV_Num As System.Windows.Forms.Label
    Public WithEvents frmELEV As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab2_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chk_PGOU_ini As System.Windows.Forms.CheckBox
    Public WithEvents cmbTXT_PWLD As System.Windows.Forms.ComboBox
    Public WithEvents chkElevPBou_Trous As System.Windows.Forms.CheckBox
    Public WithEvents chkElevPBou_Axes As System.Windows.Forms.CheckBox
    Public WithEvents cmbTXTGOU_COIN As System.Windows.Forms.ComboBox
    Public WithEvents cmbTXTGOU_BOU As System.Windows.Forms.ComboBox

    Const index0 As Short = 3
    Const attTYP As Short = 10
    Const nprg As String = "ML_ATT10"

    Dim iniSS As Boolean
    Dim IsInitializing As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' IsInitializing is True only while InitializeComponent runs here, so handlers of events
        ' raised as controls receive their initial values can recognize that state.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are disposed only on an explicit Dispose, when Disposing is True;
        ' during finalization they may already have been collected.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths and last, so the base Form releases its window handle and child
        ' controls after the container.
        MyBase.Dispose(Disposing)
    End Sub

End Class
