<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_UTI_ED
#Region "Code généré par le Concepteur Windows Form "
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkRECAP_colBOU As System.Windows.Forms.CheckBox
    Public WithEvents chkRECAP_colSEC As System.Windows.Forms.CheckBox
    Public WithEvents chkRECAP_colTYP As System.Windows.Forms.CheckBox
    Public WithEvents chkRECAP_colCAL As System.Windows.Forms.CheckBox
    Public WithEvents chkRECAP_colGRP As System.Windows.Forms.CheckBox
    Public WithEvents chkRECAP_TriType As System.Windows.Forms.CheckBox
    Public WithEvents _frmOpt_1 As System.Windows.Forms.GroupBox
    Public WithEvents chk_RTF As System.Windows.Forms.CheckBox
    Public WithEvents cmdOPT_RTF As System.Windows.Forms.Button
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents cmd_Détails As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents frmOpt As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    'REMARQUE : la procédure suivante est requise pour le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOPT_RTF = New System.Windows.Forms.Button()
        Me._frmOpt_1 = New System.Windows.Forms.GroupBox()
        Me.chkRECAP_colBOU = New System.Windows.Forms.CheckBox()
        Me.chkRECAP_colSEC = New System.Windows.Forms.CheckBox()
        Me.chkRECAP_colTYP = New System.Windows.Forms.CheckBox()
        Me.chkRECAP_colCAL = New System.Windows.Forms.CheckBox()
        Me.chkRECAP_colGRP = New System.Windows.Forms.CheckBox()
        Me.chkRECAP_TriType = New System.Windows.Forms.CheckBox()
        Me.chk_RTF = New System.Windows.Forms.CheckBox()
        Me.lblOptEd = New System.Windows.Forms.Label()
        Me.imgEXCEL = New System.Windows.Forms.PictureBox()
        Me.imgMINI = New System.Windows.Forms.PictureBox()
        Me.imgMAXI = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.imgEDIT = New System.Windows.Forms.PictureBox()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.cmd_Détails = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.frmOpt = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.frmRECAP = New System.Windows.Forms.GroupBox()
        Me.cmbDrawPortal = New System.Windows.Forms.ComboBox()
        Me.lblDrawPortal = New System.Windows.Forms.Label()
        Me._cmd_Détails_0 = New System.Windows.Forms.Button()
        Me.chk_Lieux = New System.Windows.Forms.CheckBox()
        Me.chkUTI_DecCAS = New System.Windows.Forms.CheckBox()
        Me.chkUTI_LstCmbRdm = New System.Windows.Forms.CheckBox()
        Me.chkASS = New System.Windows.Forms.CheckBox()
        Me.chkMTRBOU = New System.Windows.Forms.CheckBox()
        Me.chkMTRPLA = New System.Windows.Forms.CheckBox()
        Me.imgPDF = New System.Windows.Forms.PictureBox()
        Me._frmOpt_1.SuspendLayout()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmd_Détails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmRECAP.SuspendLayout()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOPT_RTF
        '
        Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
        Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPT_RTF.Location = New System.Drawing.Point(224, 5)
        Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
        Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPT_RTF.Size = New System.Drawing.Size(41, 21)
        Me.cmdOPT_RTF.TabIndex = 7
        Me.cmdOPT_RTF.Text = "RTF"
        Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
        Me.cmdOPT_RTF.UseVisualStyleBackColor = False
        '
        '_frmOpt_1
        '
        Me._frmOpt_1.BackColor = System.Drawing.Color.Transparent
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_colBOU)
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_colSEC)
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_colTYP)
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_colCAL)
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_colGRP)
        Me._frmOpt_1.Controls.Add(Me.chkRECAP_TriType)
        Me._frmOpt_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmOpt_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmOpt.SetIndex(Me._frmOpt_1, CType(1, Short))
        Me._frmOpt_1.Location = New System.Drawing.Point(272, 35)
        Me._frmOpt_1.Name = "_frmOpt_1"
        Me._frmOpt_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmOpt_1.Size = New System.Drawing.Size(249, 146)
        Me._frmOpt_1.TabIndex = 13
        Me._frmOpt_1.TabStop = False
        Me._frmOpt_1.Text = "Détails 'Récapitulatif des attaches'"
        '
        'chkRECAP_colBOU
        '
        Me.chkRECAP_colBOU.AutoSize = True
        Me.chkRECAP_colBOU.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_colBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_colBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_colBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_colBOU.Location = New System.Drawing.Point(8, 108)
        Me.chkRECAP_colBOU.Name = "chkRECAP_colBOU"
        Me.chkRECAP_colBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_colBOU.Size = New System.Drawing.Size(152, 18)
        Me.chkRECAP_colBOU.TabIndex = 19
        Me.chkRECAP_colBOU.Text = "colonne ""#-613#""''Boulons"
        Me.chkRECAP_colBOU.UseVisualStyleBackColor = False
        '
        'chkRECAP_colSEC
        '
        Me.chkRECAP_colSEC.AutoSize = True
        Me.chkRECAP_colSEC.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_colSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_colSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_colSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_colSEC.Location = New System.Drawing.Point(8, 90)
        Me.chkRECAP_colSEC.Name = "chkRECAP_colSEC"
        Me.chkRECAP_colSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_colSEC.Size = New System.Drawing.Size(145, 18)
        Me.chkRECAP_colSEC.TabIndex = 18
        Me.chkRECAP_colSEC.Text = "colonne ""#-852#""''pièces"
        Me.chkRECAP_colSEC.UseVisualStyleBackColor = False
        '
        'chkRECAP_colTYP
        '
        Me.chkRECAP_colTYP.AutoSize = True
        Me.chkRECAP_colTYP.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_colTYP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_colTYP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_colTYP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_colTYP.Location = New System.Drawing.Point(8, 56)
        Me.chkRECAP_colTYP.Name = "chkRECAP_colTYP"
        Me.chkRECAP_colTYP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_colTYP.Size = New System.Drawing.Size(102, 18)
        Me.chkRECAP_colTYP.TabIndex = 17
        Me.chkRECAP_colTYP.Text = "colonne ""types"""
        Me.chkRECAP_colTYP.UseVisualStyleBackColor = False
        '
        'chkRECAP_colCAL
        '
        Me.chkRECAP_colCAL.AutoSize = True
        Me.chkRECAP_colCAL.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_colCAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_colCAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_colCAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_colCAL.Location = New System.Drawing.Point(8, 75)
        Me.chkRECAP_colCAL.Name = "chkRECAP_colCAL"
        Me.chkRECAP_colCAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_colCAL.Size = New System.Drawing.Size(110, 18)
        Me.chkRECAP_colCAL.TabIndex = 16
        Me.chkRECAP_colCAL.Text = "colonnes ""Calcul"""
        Me.chkRECAP_colCAL.UseVisualStyleBackColor = False
        '
        'chkRECAP_colGRP
        '
        Me.chkRECAP_colGRP.AutoSize = True
        Me.chkRECAP_colGRP.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_colGRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_colGRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_colGRP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_colGRP.Location = New System.Drawing.Point(8, 32)
        Me.chkRECAP_colGRP.Name = "chkRECAP_colGRP"
        Me.chkRECAP_colGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_colGRP.Size = New System.Drawing.Size(115, 18)
        Me.chkRECAP_colGRP.TabIndex = 15
        Me.chkRECAP_colGRP.Text = "colonne ""groupes"""
        Me.chkRECAP_colGRP.UseVisualStyleBackColor = False
        '
        'chkRECAP_TriType
        '
        Me.chkRECAP_TriType.AutoSize = True
        Me.chkRECAP_TriType.BackColor = System.Drawing.Color.Transparent
        Me.chkRECAP_TriType.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRECAP_TriType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRECAP_TriType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRECAP_TriType.Location = New System.Drawing.Point(8, 16)
        Me.chkRECAP_TriType.Name = "chkRECAP_TriType"
        Me.chkRECAP_TriType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRECAP_TriType.Size = New System.Drawing.Size(78, 18)
        Me.chkRECAP_TriType.TabIndex = 14
        Me.chkRECAP_TriType.Text = "tri par type"
        Me.chkRECAP_TriType.UseVisualStyleBackColor = False
        '
        'chk_RTF
        '
        Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
        Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_RTF.Location = New System.Drawing.Point(211, 10)
        Me.chk_RTF.Name = "chk_RTF"
        Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
        Me.chk_RTF.TabIndex = 8
        Me.chk_RTF.UseVisualStyleBackColor = False
        '
        'lblOptEd
        '
        Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
        Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptEd.Location = New System.Drawing.Point(209, 184)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptEd.Size = New System.Drawing.Size(57, 17)
        Me.lblOptEd.TabIndex = 6
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(217, 4)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(25, 25)
        Me.imgEXCEL.TabIndex = 14
        Me.imgEXCEL.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 4)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 15
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 16
        Me.imgMAXI.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 17
        Me.imgQUIT.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(40, 4)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 18
        Me.imgEDIT.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(72, 4)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 19
        Me.imgIMPR.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(104, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 20
        Me.imgAIDE.TabStop = False
        '
        'frmRECAP
        '
        Me.frmRECAP.Controls.Add(Me.cmbDrawPortal)
        Me.frmRECAP.Controls.Add(Me.lblDrawPortal)
        Me.frmRECAP.Controls.Add(Me._cmd_Détails_0)
        Me.frmRECAP.Controls.Add(Me.chk_Lieux)
        Me.frmRECAP.Controls.Add(Me.chkUTI_DecCAS)
        Me.frmRECAP.Controls.Add(Me.chkUTI_LstCmbRdm)
        Me.frmRECAP.Controls.Add(Me.chkASS)
        Me.frmRECAP.Controls.Add(Me.chkMTRBOU)
        Me.frmRECAP.Controls.Add(Me.chkMTRPLA)
        Me.frmRECAP.Location = New System.Drawing.Point(3, 35)
        Me.frmRECAP.Name = "frmRECAP"
        Me.frmRECAP.Size = New System.Drawing.Size(263, 146)
        Me.frmRECAP.TabIndex = 23
        Me.frmRECAP.TabStop = False
        Me.frmRECAP.Text = "Récapitulatifs"
        '
        'cmbDrawPortal
        '
        Me.cmbDrawPortal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrawPortal.FormattingEnabled = True
        Me.cmbDrawPortal.Location = New System.Drawing.Point(134, 17)
        Me.cmbDrawPortal.Name = "cmbDrawPortal"
        Me.cmbDrawPortal.Size = New System.Drawing.Size(113, 22)
        Me.cmbDrawPortal.TabIndex = 23
        '
        'lblDrawPortal
        '
        Me.lblDrawPortal.AutoSize = True
        Me.lblDrawPortal.Location = New System.Drawing.Point(10, 17)
        Me.lblDrawPortal.Name = "lblDrawPortal"
        Me.lblDrawPortal.Size = New System.Drawing.Size(167, 14)
        Me.lblDrawPortal.TabIndex = 22
        Me.lblDrawPortal.Text = "#-945# #-552#''drawing''portal"
        '
        '_cmd_Détails_0
        '
        Me._cmd_Détails_0.BackColor = System.Drawing.Color.Transparent
        Me._cmd_Détails_0.CausesValidation = False
        Me._cmd_Détails_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd_Détails_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmd_Détails_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd_Détails_0.Location = New System.Drawing.Point(213, 41)
        Me._cmd_Détails_0.Name = "_cmd_Détails_0"
        Me._cmd_Détails_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd_Détails_0.Size = New System.Drawing.Size(35, 17)
        Me._cmd_Détails_0.TabIndex = 21
        Me._cmd_Détails_0.TabStop = False
        Me._cmd_Détails_0.Tag = "1"
        Me._cmd_Détails_0.Text = "---"
        Me._cmd_Détails_0.UseVisualStyleBackColor = False
        '
        'chk_Lieux
        '
        Me.chk_Lieux.AutoSize = True
        Me.chk_Lieux.BackColor = System.Drawing.Color.Transparent
        Me.chk_Lieux.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Lieux.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Lieux.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Lieux.Location = New System.Drawing.Point(7, 57)
        Me.chk_Lieux.Name = "chk_Lieux"
        Me.chk_Lieux.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Lieux.Size = New System.Drawing.Size(135, 18)
        Me.chk_Lieux.TabIndex = 20
        Me.chk_Lieux.Text = "#-652#''élts connectés"
        Me.chk_Lieux.UseVisualStyleBackColor = False
        '
        'chkUTI_DecCAS
        '
        Me.chkUTI_DecCAS.AutoSize = True
        Me.chkUTI_DecCAS.BackColor = System.Drawing.Color.Transparent
        Me.chkUTI_DecCAS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUTI_DecCAS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUTI_DecCAS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUTI_DecCAS.Location = New System.Drawing.Point(7, 105)
        Me.chkUTI_DecCAS.Name = "chkUTI_DecCAS"
        Me.chkUTI_DecCAS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUTI_DecCAS.Size = New System.Drawing.Size(167, 18)
        Me.chkUTI_DecCAS.TabIndex = 19
        Me.chkUTI_DecCAS.Text = "Déclaration des chargements"
        Me.chkUTI_DecCAS.UseVisualStyleBackColor = False
        '
        'chkUTI_LstCmbRdm
        '
        Me.chkUTI_LstCmbRdm.AutoSize = True
        Me.chkUTI_LstCmbRdm.BackColor = System.Drawing.Color.Transparent
        Me.chkUTI_LstCmbRdm.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUTI_LstCmbRdm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUTI_LstCmbRdm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUTI_LstCmbRdm.Location = New System.Drawing.Point(7, 123)
        Me.chkUTI_LstCmbRdm.Name = "chkUTI_LstCmbRdm"
        Me.chkUTI_LstCmbRdm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUTI_LstCmbRdm.Size = New System.Drawing.Size(207, 18)
        Me.chkUTI_LstCmbRdm.TabIndex = 18
        Me.chkUTI_LstCmbRdm.Text = "Combinaisons RDM pour Attaches CM"
        Me.chkUTI_LstCmbRdm.UseVisualStyleBackColor = False
        '
        'chkASS
        '
        Me.chkASS.AutoSize = True
        Me.chkASS.BackColor = System.Drawing.Color.Transparent
        Me.chkASS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkASS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkASS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkASS.Location = New System.Drawing.Point(7, 41)
        Me.chkASS.Name = "chkASS"
        Me.chkASS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkASS.Size = New System.Drawing.Size(151, 18)
        Me.chkASS.TabIndex = 17
        Me.chkASS.Text = "Récapitulatif des attaches"
        Me.chkASS.UseVisualStyleBackColor = False
        '
        'chkMTRBOU
        '
        Me.chkMTRBOU.AutoSize = True
        Me.chkMTRBOU.BackColor = System.Drawing.Color.Transparent
        Me.chkMTRBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMTRBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMTRBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMTRBOU.Location = New System.Drawing.Point(7, 74)
        Me.chkMTRBOU.Name = "chkMTRBOU"
        Me.chkMTRBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMTRBOU.Size = New System.Drawing.Size(183, 18)
        Me.chkMTRBOU.TabIndex = 16
        Me.chkMTRBOU.Text = "#-837# - #-613#''métré - boulons"
        Me.chkMTRBOU.UseVisualStyleBackColor = False
        '
        'chkMTRPLA
        '
        Me.chkMTRPLA.AutoSize = True
        Me.chkMTRPLA.BackColor = System.Drawing.Color.Transparent
        Me.chkMTRPLA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMTRPLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMTRPLA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMTRPLA.Location = New System.Drawing.Point(7, 90)
        Me.chkMTRPLA.Name = "chkMTRPLA"
        Me.chkMTRPLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMTRPLA.Size = New System.Drawing.Size(170, 18)
        Me.chkMTRPLA.TabIndex = 15
        Me.chkMTRPLA.Text = "#-837# - #-852#''métré pièces"
        Me.chkMTRPLA.UseVisualStyleBackColor = False
        '
        'imgPDF
        '
        Me.imgPDF.Location = New System.Drawing.Point(291, 4)
        Me.imgPDF.Name = "imgPDF"
        Me.imgPDF.Size = New System.Drawing.Size(39, 16)
        Me.imgPDF.TabIndex = 24
        Me.imgPDF.TabStop = False
        '
        'BL_UTI_ED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(526, 211)
        Me.ControlBox = False
        Me.Controls.Add(Me.imgPDF)
        Me.Controls.Add(Me.frmRECAP)
        Me.Controls.Add(Me._frmOpt_1)
        Me.Controls.Add(Me.chk_RTF)
        Me.Controls.Add(Me.cmdOPT_RTF)
        Me.Controls.Add(Me.lblOptEd)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgAIDE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(204, 233)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL_UTI_ED"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "UTI_OPT_ED_1"
        Me.Text = "Edition des attaches affichées"
        Me._frmOpt_1.ResumeLayout(False)
        Me._frmOpt_1.PerformLayout()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmd_Détails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmRECAP.ResumeLayout(False)
        Me.frmRECAP.PerformLayout()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmRECAP As GroupBox
    Friend WithEvents cmbDrawPortal As ComboBox
    Friend WithEvents lblDrawPortal As Label
    Public WithEvents _cmd_Détails_0 As Button
    Public WithEvents chk_Lieux As CheckBox
    Public WithEvents chkUTI_DecCAS As CheckBox
    Public WithEvents chkUTI_LstCmbRdm As CheckBox
    Public WithEvents chkASS As CheckBox
    Public WithEvents chkMTRBOU As CheckBox
    Public WithEvents chkMTRPLA As CheckBox
    Friend WithEvents imgPDF As PictureBox
#End Region
End Class
