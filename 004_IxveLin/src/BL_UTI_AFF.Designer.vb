<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_UTI_AFF
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents chg_N As System.Windows.Forms.CheckBox
    Public WithEvents chg_NumApp As System.Windows.Forms.CheckBox
    Public WithEvents frmNOE As System.Windows.Forms.GroupBox
    Public WithEvents chg_ATT_GRP_index As System.Windows.Forms.CheckBox
    Public WithEvents chg_bou_lng As System.Windows.Forms.CheckBox
    Public WithEvents chg_sec_nbr As System.Windows.Forms.CheckBox
    Public WithEvents chg_sec_mat As System.Windows.Forms.CheckBox
    Public WithEvents chg_sec_lng As System.Windows.Forms.CheckBox
    Public WithEvents cmbAffSec As System.Windows.Forms.ComboBox
    Public WithEvents chg_LstBou As System.Windows.Forms.CheckBox
    Public WithEvents cmb_ATT_Fill As System.Windows.Forms.ComboBox
    Public WithEvents cmbTXTRV As System.Windows.Forms.ComboBox
    Public WithEvents chg_ATT_NUM As System.Windows.Forms.CheckBox
    Public WithEvents chg_ATT_NUMGRP As System.Windows.Forms.CheckBox
    Public WithEvents chg_AttAff As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblTXTRV As System.Windows.Forms.Label
    Public WithEvents frmATT As System.Windows.Forms.GroupBox
    Public WithEvents chg_AttTabDon As System.Windows.Forms.CheckBox
    Public WithEvents cmdAttTabDon As System.Windows.Forms.Button
    Public WithEvents chg_AffNomPrf As System.Windows.Forms.CheckBox
    Public WithEvents chg_G As System.Windows.Forms.CheckBox
    Public WithEvents chg_B As System.Windows.Forms.CheckBox
    Public WithEvents frmBAR As System.Windows.Forms.GroupBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgTRAITS As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmNOE = New System.Windows.Forms.GroupBox
        Me.lblALL_frmNOE = New System.Windows.Forms.Label
        Me.chg_N = New System.Windows.Forms.CheckBox
        Me.chg_NumApp = New System.Windows.Forms.CheckBox
        Me.frmATT = New System.Windows.Forms.GroupBox
        Me.chg_ATT_GRP_index = New System.Windows.Forms.CheckBox
        Me.chg_bou_lng = New System.Windows.Forms.CheckBox
        Me.chg_sec_nbr = New System.Windows.Forms.CheckBox
        Me.chg_sec_mat = New System.Windows.Forms.CheckBox
        Me.chg_sec_lng = New System.Windows.Forms.CheckBox
        Me.cmbAffSec = New System.Windows.Forms.ComboBox
        Me.chg_LstBou = New System.Windows.Forms.CheckBox
        Me.cmb_ATT_Fill = New System.Windows.Forms.ComboBox
        Me.cmbTXTRV = New System.Windows.Forms.ComboBox
        Me.chg_ATT_NUM = New System.Windows.Forms.CheckBox
        Me.chg_ATT_NUMGRP = New System.Windows.Forms.CheckBox
        Me.chg_AttAff = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTXTRV = New System.Windows.Forms.Label
        Me.chg_AttTabDon = New System.Windows.Forms.CheckBox
        Me.cmdAttTabDon = New System.Windows.Forms.Button
        Me.frmBAR = New System.Windows.Forms.GroupBox
        Me.lblALL_frmBAR = New System.Windows.Forms.Label
        Me.chk_Disp_FictiveBeams = New System.Windows.Forms.CheckBox
        Me.chg_AffNomPrf = New System.Windows.Forms.CheckBox
        Me.chg_G = New System.Windows.Forms.CheckBox
        Me.chg_B = New System.Windows.Forms.CheckBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgTRAITS = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgPENBAR = New System.Windows.Forms.PictureBox
        Me.imgFNTBAR = New System.Windows.Forms.PictureBox
        Me.imgFNTNOE = New System.Windows.Forms.PictureBox
        Me.imgPENATT = New System.Windows.Forms.PictureBox
        Me.imgFNTatt = New System.Windows.Forms.PictureBox
        Me.frmNOE.SuspendLayout()
        Me.frmATT.SuspendLayout()
        Me.frmBAR.SuspendLayout()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRAITS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPENBAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFNTBAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFNTNOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPENATT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFNTatt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmNOE
        '
        Me.frmNOE.BackColor = System.Drawing.Color.Transparent
        Me.frmNOE.Controls.Add(Me.imgFNTNOE)
        Me.frmNOE.Controls.Add(Me.lblALL_frmNOE)
        Me.frmNOE.Controls.Add(Me.chg_N)
        Me.frmNOE.Controls.Add(Me.chg_NumApp)
        Me.frmNOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmNOE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmNOE.Location = New System.Drawing.Point(9, 158)
        Me.frmNOE.Name = "frmNOE"
        Me.frmNOE.Padding = New System.Windows.Forms.Padding(0)
        Me.frmNOE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmNOE.Size = New System.Drawing.Size(169, 71)
        Me.frmNOE.TabIndex = 10
        Me.frmNOE.TabStop = False
        Me.frmNOE.Text = "#-478#''noe"
        '
        'lblALL_frmNOE
        '
        Me.lblALL_frmNOE.AutoSize = True
        Me.lblALL_frmNOE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALL_frmNOE.Location = New System.Drawing.Point(13, 16)
        Me.lblALL_frmNOE.Name = "lblALL_frmNOE"
        Me.lblALL_frmNOE.Size = New System.Drawing.Size(54, 14)
        Me.lblALL_frmNOE.TabIndex = 13
        Me.lblALL_frmNOE.Text = "Tout/Rien"
        '
        'chg_N
        '
        Me.chg_N.AutoSize = True
        Me.chg_N.BackColor = System.Drawing.Color.Transparent
        Me.chg_N.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_N.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_N.Location = New System.Drawing.Point(16, 33)
        Me.chg_N.Name = "chg_N"
        Me.chg_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_N.Size = New System.Drawing.Size(72, 18)
        Me.chg_N.TabIndex = 12
        Me.chg_N.Text = "n°noeuds"
        Me.chg_N.UseVisualStyleBackColor = False
        '
        'chg_NumApp
        '
        Me.chg_NumApp.AutoSize = True
        Me.chg_NumApp.BackColor = System.Drawing.Color.Transparent
        Me.chg_NumApp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NumApp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NumApp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NumApp.Location = New System.Drawing.Point(16, 47)
        Me.chg_NumApp.Name = "chg_NumApp"
        Me.chg_NumApp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NumApp.Size = New System.Drawing.Size(71, 18)
        Me.chg_NumApp.TabIndex = 11
        Me.chg_NumApp.Text = "n° appuis"
        Me.chg_NumApp.UseVisualStyleBackColor = False
        '
        'frmATT
        '
        Me.frmATT.BackColor = System.Drawing.Color.Transparent
        Me.frmATT.Controls.Add(Me.imgPENATT)
        Me.frmATT.Controls.Add(Me.imgFNTatt)
        Me.frmATT.Controls.Add(Me.chg_ATT_GRP_index)
        Me.frmATT.Controls.Add(Me.chg_bou_lng)
        Me.frmATT.Controls.Add(Me.chg_sec_nbr)
        Me.frmATT.Controls.Add(Me.chg_sec_mat)
        Me.frmATT.Controls.Add(Me.chg_sec_lng)
        Me.frmATT.Controls.Add(Me.cmbAffSec)
        Me.frmATT.Controls.Add(Me.chg_LstBou)
        Me.frmATT.Controls.Add(Me.cmb_ATT_Fill)
        Me.frmATT.Controls.Add(Me.cmbTXTRV)
        Me.frmATT.Controls.Add(Me.chg_ATT_NUM)
        Me.frmATT.Controls.Add(Me.chg_ATT_NUMGRP)
        Me.frmATT.Controls.Add(Me.chg_AttAff)
        Me.frmATT.Controls.Add(Me.Label4)
        Me.frmATT.Controls.Add(Me.Label3)
        Me.frmATT.Controls.Add(Me.lblTXTRV)
        Me.frmATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmATT.Location = New System.Drawing.Point(184, 40)
        Me.frmATT.Name = "frmATT"
        Me.frmATT.Padding = New System.Windows.Forms.Padding(0)
        Me.frmATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmATT.Size = New System.Drawing.Size(369, 233)
        Me.frmATT.TabIndex = 6
        Me.frmATT.TabStop = False
        Me.frmATT.Text = "#-389#''attch"
        '
        'chg_ATT_GRP_index
        '
        Me.chg_ATT_GRP_index.AutoSize = True
        Me.chg_ATT_GRP_index.BackColor = System.Drawing.Color.Transparent
        Me.chg_ATT_GRP_index.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ATT_GRP_index.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ATT_GRP_index.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ATT_GRP_index.Location = New System.Drawing.Point(8, 93)
        Me.chg_ATT_GRP_index.Name = "chg_ATT_GRP_index"
        Me.chg_ATT_GRP_index.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_ATT_GRP_index.Size = New System.Drawing.Size(52, 18)
        Me.chg_ATT_GRP_index.TabIndex = 24
        Me.chg_ATT_GRP_index.Text = "index"
        Me.chg_ATT_GRP_index.UseVisualStyleBackColor = False
        '
        'chg_bou_lng
        '
        Me.chg_bou_lng.AutoSize = True
        Me.chg_bou_lng.BackColor = System.Drawing.Color.Transparent
        Me.chg_bou_lng.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_bou_lng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_bou_lng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_bou_lng.Location = New System.Drawing.Point(32, 178)
        Me.chg_bou_lng.Name = "chg_bou_lng"
        Me.chg_bou_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_bou_lng.Size = New System.Drawing.Size(122, 18)
        Me.chg_bou_lng.TabIndex = 23
        Me.chg_bou_lng.Tag = "BOU_LNG"
        Me.chg_bou_lng.Text = "épaisseurs à serrer"
        Me.chg_bou_lng.UseVisualStyleBackColor = False
        '
        'chg_sec_nbr
        '
        Me.chg_sec_nbr.AutoSize = True
        Me.chg_sec_nbr.BackColor = System.Drawing.Color.Transparent
        Me.chg_sec_nbr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_sec_nbr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_sec_nbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_sec_nbr.Location = New System.Drawing.Point(268, 132)
        Me.chg_sec_nbr.Name = "chg_sec_nbr"
        Me.chg_sec_nbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_sec_nbr.Size = New System.Drawing.Size(68, 18)
        Me.chg_sec_nbr.TabIndex = 22
        Me.chg_sec_nbr.Tag = "SEC_NB"
        Me.chg_sec_nbr.Text = "nombres"
        Me.chg_sec_nbr.UseVisualStyleBackColor = False
        '
        'chg_sec_mat
        '
        Me.chg_sec_mat.AutoSize = True
        Me.chg_sec_mat.BackColor = System.Drawing.Color.Transparent
        Me.chg_sec_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_sec_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_sec_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_sec_mat.Location = New System.Drawing.Point(268, 114)
        Me.chg_sec_mat.Name = "chg_sec_mat"
        Me.chg_sec_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_sec_mat.Size = New System.Drawing.Size(81, 18)
        Me.chg_sec_mat.TabIndex = 21
        Me.chg_sec_mat.Tag = "SEC_MAT"
        Me.chg_sec_mat.Text = "#-549#''mat"
        Me.chg_sec_mat.UseVisualStyleBackColor = False
        '
        'chg_sec_lng
        '
        Me.chg_sec_lng.AutoSize = True
        Me.chg_sec_lng.BackColor = System.Drawing.Color.Transparent
        Me.chg_sec_lng.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_sec_lng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_sec_lng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_sec_lng.Location = New System.Drawing.Point(268, 94)
        Me.chg_sec_lng.Name = "chg_sec_lng"
        Me.chg_sec_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_sec_lng.Size = New System.Drawing.Size(88, 18)
        Me.chg_sec_lng.TabIndex = 20
        Me.chg_sec_lng.Tag = "SEC_LNG"
        Me.chg_sec_lng.Text = "#-655#''Long"
        Me.chg_sec_lng.UseVisualStyleBackColor = False
        '
        'cmbAffSec
        '
        Me.cmbAffSec.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAffSec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAffSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAffSec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAffSec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAffSec.Location = New System.Drawing.Point(261, 70)
        Me.cmbAffSec.Name = "cmbAffSec"
        Me.cmbAffSec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAffSec.Size = New System.Drawing.Size(89, 22)
        Me.cmbAffSec.TabIndex = 19
        '
        'chg_LstBou
        '
        Me.chg_LstBou.AutoSize = True
        Me.chg_LstBou.BackColor = System.Drawing.Color.Transparent
        Me.chg_LstBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_LstBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_LstBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_LstBou.Location = New System.Drawing.Point(8, 160)
        Me.chg_LstBou.Name = "chg_LstBou"
        Me.chg_LstBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_LstBou.Size = New System.Drawing.Size(82, 18)
        Me.chg_LstBou.TabIndex = 17
        Me.chg_LstBou.Text = "#-613#''bou"
        Me.chg_LstBou.UseVisualStyleBackColor = False
        '
        'cmb_ATT_Fill
        '
        Me.cmb_ATT_Fill.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_ATT_Fill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_ATT_Fill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ATT_Fill.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_ATT_Fill.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_ATT_Fill.Location = New System.Drawing.Point(112, 32)
        Me.cmb_ATT_Fill.Name = "cmb_ATT_Fill"
        Me.cmb_ATT_Fill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_ATT_Fill.Size = New System.Drawing.Size(73, 22)
        Me.cmb_ATT_Fill.TabIndex = 16
        '
        'cmbTXTRV
        '
        Me.cmbTXTRV.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTXTRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTXTRV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXTRV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXTRV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTXTRV.Location = New System.Drawing.Point(96, 136)
        Me.cmbTXTRV.Name = "cmbTXTRV"
        Me.cmbTXTRV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTXTRV.Size = New System.Drawing.Size(89, 22)
        Me.cmbTXTRV.TabIndex = 14
        '
        'chg_ATT_NUM
        '
        Me.chg_ATT_NUM.AutoSize = True
        Me.chg_ATT_NUM.BackColor = System.Drawing.Color.Transparent
        Me.chg_ATT_NUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ATT_NUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ATT_NUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ATT_NUM.Location = New System.Drawing.Point(8, 56)
        Me.chg_ATT_NUM.Name = "chg_ATT_NUM"
        Me.chg_ATT_NUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_ATT_NUM.Size = New System.Drawing.Size(68, 18)
        Me.chg_ATT_NUM.TabIndex = 9
        Me.chg_ATT_NUM.Tag = "ATT_NUM"
        Me.chg_ATT_NUM.Text = "numéros"
        Me.chg_ATT_NUM.UseVisualStyleBackColor = False
        '
        'chg_ATT_NUMGRP
        '
        Me.chg_ATT_NUMGRP.AutoSize = True
        Me.chg_ATT_NUMGRP.BackColor = System.Drawing.Color.Transparent
        Me.chg_ATT_NUMGRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ATT_NUMGRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ATT_NUMGRP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ATT_NUMGRP.Location = New System.Drawing.Point(8, 72)
        Me.chg_ATT_NUMGRP.Name = "chg_ATT_NUMGRP"
        Me.chg_ATT_NUMGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_ATT_NUMGRP.Size = New System.Drawing.Size(92, 18)
        Me.chg_ATT_NUMGRP.TabIndex = 8
        Me.chg_ATT_NUMGRP.Text = "#-441#''nugrp"
        Me.chg_ATT_NUMGRP.UseVisualStyleBackColor = False
        '
        'chg_AttAff
        '
        Me.chg_AttAff.AutoSize = True
        Me.chg_AttAff.BackColor = System.Drawing.Color.Transparent
        Me.chg_AttAff.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_AttAff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_AttAff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_AttAff.Location = New System.Drawing.Point(8, 16)
        Me.chg_AttAff.Name = "chg_AttAff"
        Me.chg_AttAff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_AttAff.Size = New System.Drawing.Size(73, 18)
        Me.chg_AttAff.TabIndex = 7
        Me.chg_AttAff.Text = "Symboles"
        Me.chg_AttAff.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(220, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(77, 14)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "#-852#''Pièces"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(37, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(68, 14)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Remplissage"
        '
        'lblTXTRV
        '
        Me.lblTXTRV.AutoSize = True
        Me.lblTXTRV.BackColor = System.Drawing.Color.Transparent
        Me.lblTXTRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTXTRV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTRV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTXTRV.Location = New System.Drawing.Point(8, 136)
        Me.lblTXTRV.Name = "lblTXTRV"
        Me.lblTXTRV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTXTRV.Size = New System.Drawing.Size(75, 14)
        Me.lblTXTRV.TabIndex = 13
        Me.lblTXTRV.Text = "taux de travail"
        '
        'chg_AttTabDon
        '
        Me.chg_AttTabDon.BackColor = System.Drawing.Color.Transparent
        Me.chg_AttTabDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_AttTabDon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_AttTabDon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_AttTabDon.Location = New System.Drawing.Point(8, 270)
        Me.chg_AttTabDon.Name = "chg_AttTabDon"
        Me.chg_AttTabDon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_AttTabDon.Size = New System.Drawing.Size(177, 17)
        Me.chg_AttTabDon.TabIndex = 5
        Me.chg_AttTabDon.Text = "#-710# attaches''Table"
        Me.chg_AttTabDon.UseVisualStyleBackColor = False
        '
        'cmdAttTabDon
        '
        Me.cmdAttTabDon.BackColor = System.Drawing.Color.Transparent
        Me.cmdAttTabDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAttTabDon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAttTabDon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAttTabDon.Location = New System.Drawing.Point(8, 293)
        Me.cmdAttTabDon.Name = "cmdAttTabDon"
        Me.cmdAttTabDon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAttTabDon.Size = New System.Drawing.Size(353, 17)
        Me.cmdAttTabDon.TabIndex = 4
        Me.cmdAttTabDon.UseVisualStyleBackColor = False
        '
        'frmBAR
        '
        Me.frmBAR.BackColor = System.Drawing.Color.Transparent
        Me.frmBAR.Controls.Add(Me.imgPENBAR)
        Me.frmBAR.Controls.Add(Me.imgFNTBAR)
        Me.frmBAR.Controls.Add(Me.lblALL_frmBAR)
        Me.frmBAR.Controls.Add(Me.chk_Disp_FictiveBeams)
        Me.frmBAR.Controls.Add(Me.chg_AffNomPrf)
        Me.frmBAR.Controls.Add(Me.chg_G)
        Me.frmBAR.Controls.Add(Me.chg_B)
        Me.frmBAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBAR.Location = New System.Drawing.Point(8, 40)
        Me.frmBAR.Name = "frmBAR"
        Me.frmBAR.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBAR.Size = New System.Drawing.Size(169, 105)
        Me.frmBAR.TabIndex = 0
        Me.frmBAR.TabStop = False
        Me.frmBAR.Text = "#-481#''bar"
        '
        'lblALL_frmBAR
        '
        Me.lblALL_frmBAR.AutoSize = True
        Me.lblALL_frmBAR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALL_frmBAR.Location = New System.Drawing.Point(14, 16)
        Me.lblALL_frmBAR.Name = "lblALL_frmBAR"
        Me.lblALL_frmBAR.Size = New System.Drawing.Size(54, 14)
        Me.lblALL_frmBAR.TabIndex = 5
        Me.lblALL_frmBAR.Text = "Tout/Rien"
        '
        'chk_Disp_FictiveBeams
        '
        Me.chk_Disp_FictiveBeams.AutoSize = True
        Me.chk_Disp_FictiveBeams.BackColor = System.Drawing.Color.Transparent
        Me.chk_Disp_FictiveBeams.Location = New System.Drawing.Point(16, 83)
        Me.chk_Disp_FictiveBeams.Name = "chk_Disp_FictiveBeams"
        Me.chk_Disp_FictiveBeams.Size = New System.Drawing.Size(63, 18)
        Me.chk_Disp_FictiveBeams.TabIndex = 4
        Me.chk_Disp_FictiveBeams.Text = "Fictives"
        Me.chk_Disp_FictiveBeams.UseVisualStyleBackColor = True
        '
        'chg_AffNomPrf
        '
        Me.chg_AffNomPrf.AutoSize = True
        Me.chg_AffNomPrf.BackColor = System.Drawing.Color.Transparent
        Me.chg_AffNomPrf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_AffNomPrf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_AffNomPrf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_AffNomPrf.Location = New System.Drawing.Point(16, 66)
        Me.chg_AffNomPrf.Name = "chg_AffNomPrf"
        Me.chg_AffNomPrf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_AffNomPrf.Size = New System.Drawing.Size(107, 18)
        Me.chg_AffNomPrf.TabIndex = 3
        Me.chg_AffNomPrf.Text = "Nom des profilés"
        Me.chg_AffNomPrf.UseVisualStyleBackColor = False
        '
        'chg_G
        '
        Me.chg_G.AutoSize = True
        Me.chg_G.BackColor = System.Drawing.Color.Transparent
        Me.chg_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_G.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_G.Location = New System.Drawing.Point(16, 50)
        Me.chg_G.Name = "chg_G"
        Me.chg_G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_G.Size = New System.Drawing.Size(92, 18)
        Me.chg_G.TabIndex = 2
        Me.chg_G.Text = "#-441#''nugrp"
        Me.chg_G.UseVisualStyleBackColor = False
        '
        'chg_B
        '
        Me.chg_B.AutoSize = True
        Me.chg_B.BackColor = System.Drawing.Color.Transparent
        Me.chg_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_B.Location = New System.Drawing.Point(16, 31)
        Me.chg_B.Name = "chg_B"
        Me.chg_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_B.Size = New System.Drawing.Size(68, 18)
        Me.chg_B.TabIndex = 1
        Me.chg_B.Text = "numéros"
        Me.chg_B.UseVisualStyleBackColor = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(432, 8)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 11
        Me.imgMAXI.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(392, 8)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 12
        Me.imgMINI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(336, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 13
        Me.imgAIDE.TabStop = False
        '
        'imgTRAITS
        '
        Me.imgTRAITS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRAITS.Location = New System.Drawing.Point(272, 8)
        Me.imgTRAITS.Name = "imgTRAITS"
        Me.imgTRAITS.Size = New System.Drawing.Size(25, 25)
        Me.imgTRAITS.TabIndex = 14
        Me.imgTRAITS.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(208, 8)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 25)
        Me.imgAUTOCALCUL_OFF.TabIndex = 15
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(184, 8)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 25)
        Me.imgAUTOCALCUL_ON.TabIndex = 16
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(96, 8)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 17
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 8)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 18
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 19
        Me.imgQUITTER.TabStop = False
        '
        'imgPENBAR
        '
        Me.imgPENBAR.Location = New System.Drawing.Point(110, 12)
        Me.imgPENBAR.Name = "imgPENBAR"
        Me.imgPENBAR.Size = New System.Drawing.Size(24, 23)
        Me.imgPENBAR.TabIndex = 153
        Me.imgPENBAR.TabStop = False
        '
        'imgFNTBAR
        '
        Me.imgFNTBAR.Location = New System.Drawing.Point(135, 12)
        Me.imgFNTBAR.Name = "imgFNTBAR"
        Me.imgFNTBAR.Size = New System.Drawing.Size(31, 26)
        Me.imgFNTBAR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgFNTBAR.TabIndex = 152
        Me.imgFNTBAR.TabStop = False
        '
        'imgFNTNOE
        '
        Me.imgFNTNOE.Location = New System.Drawing.Point(142, 12)
        Me.imgFNTNOE.Name = "imgFNTNOE"
        Me.imgFNTNOE.Size = New System.Drawing.Size(23, 28)
        Me.imgFNTNOE.TabIndex = 106
        Me.imgFNTNOE.TabStop = False
        '
        'imgPENATT
        '
        Me.imgPENATT.Location = New System.Drawing.Point(318, 14)
        Me.imgPENATT.Name = "imgPENATT"
        Me.imgPENATT.Size = New System.Drawing.Size(18, 21)
        Me.imgPENATT.TabIndex = 149
        Me.imgPENATT.TabStop = False
        '
        'imgFNTatt
        '
        Me.imgFNTatt.Location = New System.Drawing.Point(336, 14)
        Me.imgFNTatt.Name = "imgFNTatt"
        Me.imgFNTatt.Size = New System.Drawing.Size(20, 24)
        Me.imgFNTatt.TabIndex = 148
        Me.imgFNTatt.TabStop = False
        '
        'BL_UTI_AFF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(558, 332)
        Me.Controls.Add(Me.frmNOE)
        Me.Controls.Add(Me.frmATT)
        Me.Controls.Add(Me.chg_AttTabDon)
        Me.Controls.Add(Me.cmdAttTabDon)
        Me.Controls.Add(Me.frmBAR)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgTRAITS)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(499, 209)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL_UTI_AFF"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "BL_UTI_AFF1"
        Me.Text = "#-501#/#-552#''Affichage/Portiques"
        Me.frmNOE.ResumeLayout(False)
        Me.frmNOE.PerformLayout()
        Me.frmATT.ResumeLayout(False)
        Me.frmATT.PerformLayout()
        Me.frmBAR.ResumeLayout(False)
        Me.frmBAR.PerformLayout()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRAITS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPENBAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFNTBAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFNTNOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPENATT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFNTatt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chk_Disp_FictiveBeams As System.Windows.Forms.CheckBox
    Friend WithEvents lblALL_frmNOE As System.Windows.Forms.Label
    Friend WithEvents lblALL_frmBAR As System.Windows.Forms.Label
    Friend WithEvents imgPENBAR As System.Windows.Forms.PictureBox
    Friend WithEvents imgFNTBAR As System.Windows.Forms.PictureBox
    Friend WithEvents imgFNTNOE As System.Windows.Forms.PictureBox
    Friend WithEvents imgPENATT As System.Windows.Forms.PictureBox
    Friend WithEvents imgFNTatt As System.Windows.Forms.PictureBox
End Class
