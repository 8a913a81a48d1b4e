' Declares the designer half of a partial Windows Form: the check boxes, labels and group boxes it
' holds as WithEvents fields, two private Boolean flags, and two Friend fields, Style of type
' Rubric and the Boolean ok. The constructor builds the controls through InitializeComponent.
' Dispose releases the designer's component container before handing off to the base Form.
Option Explicit On

Imports TalbeTo.RTF_module
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MX_RubricStyle
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets methods in this class attach to these controls' events through a Handles
  ''' clause. Friend access lets any code in the assembly read or change the controls directly.
  ''' </summary>
  Friend WithEvents chk_colGRP_tauxCMBname As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colBAR_tauxCMBdetail As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colBAR_tauxCMBname As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colSTR_DIR0 As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colSTR_DIR2 As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colSTR_DIR1 As System.Windows.Forms.CheckBox
  Friend WithEvents frm_COLcas0 As System.Windows.Forms.GroupBox
  Friend WithEvents lbl_colCAS_nu As System.Windows.Forms.Label
  Friend WithEvents lbl_colCAS_detail As System.Windows.Forms.Label
  Friend WithEvents lbl_colCAS_name As System.Windows.Forms.Label
  Friend WithEvents frm_COLcas1 As System.Windows.Forms.GroupBox
  Friend WithEvents chk_colCAS1_nu As System.Windows.Forms.CheckBox
    Friend WithEvents chk_colCAS1_title As System.Windows.Forms.CheckBox
    Friend WithEvents chk_colCAS1_name As System.Windows.Forms.CheckBox
  Friend WithEvents lbl_colCAS_NameDetail As System.Windows.Forms.Label
  Friend WithEvents chk_colCAS0_NameDetail As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colCAS1_NameDetail As System.Windows.Forms.CheckBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents chk_colBAR_noe1_yg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colBAR_noe0_yg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colBAR_noe1_xg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colBAR_noe0_xg As System.Windows.Forms.CheckBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents chk_colGRP_noe1_yg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colGRP_noe1_xg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colGRP_noe0_yg As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colGRP_noe0_xg As System.Windows.Forms.CheckBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents chk_colNIV_H As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colNIV_YMIN As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colNIV_nu As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colNIV_yl As System.Windows.Forms.CheckBox
  Friend WithEvents chk_colNIV_YG As System.Windows.Forms.CheckBox
  Friend WithEvents frm_COLniv As System.Windows.Forms.GroupBox
  Friend WithEvents chk_NIV_lstNOE As System.Windows.Forms.CheckBox
  Friend WithEvents chk_NIV_POUgrp As System.Windows.Forms.CheckBox
  Friend WithEvents chk_NIV_POUbar As System.Windows.Forms.CheckBox
  Friend WithEvents lbl_NIV_pou As System.Windows.Forms.Label
  Friend WithEvents lbl_NIV_pot As System.Windows.Forms.Label
  Friend WithEvents chk_NIV_POTgrp As System.Windows.Forms.CheckBox
  Friend WithEvents chk_NIV_POTbar As System.Windows.Forms.CheckBox
  Friend WithEvents chk_NIV_POUgrpname As System.Windows.Forms.CheckBox
  Friend WithEvents chk_NIV_POUsec As System.Windows.Forms.CheckBox

#Region "Membres privés"
  ''' <summary>
  ''' Both flags start as False when the form is created, since Boolean fields default to False.
  ''' </summary>
  Private IsInitializing As Boolean
  Private ExitSub As Boolean
#End Region
#Region "Membres publics"

  ''' <summary>
  ''' Friend fields are reachable from anywhere in the assembly, so Style and ok can be set or read
  ''' from outside the form without going through properties.
  ''' </summary>
  Friend Style As Rubric
  Friend ok As Boolean
#End Region

  ''' <summary>
  ''' Every control field stays Nothing until InitializeComponent returns, so no code should touch
  ''' the controls before this call completes.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is still disposed even if releasing the
        ' container throws.
        Try
            ' The container is disposed only when disposing is True, which is an explicit Dispose
            ' call. On the finalizer path, other managed objects are left alone. The Nothing check
            ' covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last, so the base Form frees its window handle and its own resources after
            ' the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
