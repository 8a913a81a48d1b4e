<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XX_AJ_XCAS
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
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chg_PP As System.Windows.Forms.CheckBox
    Public WithEvents cmbDY_LSTNOM As System.Windows.Forms.ComboBox
    Public WithEvents cmbVN_LSTNOM As System.Windows.Forms.ComboBox
    Public WithEvents txtCoefPHI As System.Windows.Forms.TextBox
    Public WithEvents cmdDonSismiq As System.Windows.Forms.Button
    Public WithEvents chg_ELU As System.Windows.Forms.CheckBox
    Public WithEvents chg_RDM As System.Windows.Forms.CheckBox
    Public WithEvents chg_DY As System.Windows.Forms.CheckBox
    Public WithEvents chg_PR As System.Windows.Forms.CheckBox
    Public WithEvents chg_EX1 As System.Windows.Forms.CheckBox
    Public WithEvents chg_vn As System.Windows.Forms.CheckBox
    Public WithEvents chg_ACC As System.Windows.Forms.CheckBox
    Public WithEvents chg_SNOW As System.Windows.Forms.CheckBox
    Public WithEvents chg_PERM1 As System.Windows.Forms.CheckBox
    Public WithEvents lblELU_nb As System.Windows.Forms.Label
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents Line8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblRDM_nb As System.Windows.Forms.Label
    Public WithEvents Line7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblDY_LSTNOM As System.Windows.Forms.Label
    Public WithEvents lblPR_nb As System.Windows.Forms.Label
    Public WithEvents lblEX1_Nb As System.Windows.Forms.Label
    Public WithEvents lblWIND_LSTNOM As System.Windows.Forms.Label
    Public WithEvents Line6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblcoefPHI As System.Windows.Forms.Label
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chg_PP = New System.Windows.Forms.CheckBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.cmbDY_LSTNOM = New System.Windows.Forms.ComboBox
        Me.cmbVN_LSTNOM = New System.Windows.Forms.ComboBox
        Me.txtCoefPHI = New System.Windows.Forms.TextBox
        Me.cmdDonSismiq = New System.Windows.Forms.Button
        Me.chg_ELU = New System.Windows.Forms.CheckBox
        Me.chg_RDM = New System.Windows.Forms.CheckBox
        Me.chg_DY = New System.Windows.Forms.CheckBox
        Me.chg_PR = New System.Windows.Forms.CheckBox
        Me.chg_EX1 = New System.Windows.Forms.CheckBox
        Me.chg_vn = New System.Windows.Forms.CheckBox
        Me.chg_ACC = New System.Windows.Forms.CheckBox
        Me.chg_SNOW = New System.Windows.Forms.CheckBox
        Me.chg_PERM1 = New System.Windows.Forms.CheckBox
        Me.lblELU_nb = New System.Windows.Forms.Label
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.lblRDM_nb = New System.Windows.Forms.Label
        Me.lblDY_LSTNOM = New System.Windows.Forms.Label
        Me.lblPR_nb = New System.Windows.Forms.Label
        Me.lblEX1_Nb = New System.Windows.Forms.Label
        Me.lblWIND_LSTNOM = New System.Windows.Forms.Label
        Me.lblcoefPHI = New System.Windows.Forms.Label
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.txtEX1_nb = New System.Windows.Forms.NumericUpDown
        Me.txtPR_nb = New System.Windows.Forms.NumericUpDown
        Me.txtRDM_nb = New System.Windows.Forms.NumericUpDown
        Me.txtELU_nb = New System.Windows.Forms.NumericUpDown
        Me.CmbQtype = New System.Windows.Forms.ComboBox
        Me.lblSNOW_nb = New System.Windows.Forms.Label
        Me.txtSNOW_nb = New System.Windows.Forms.NumericUpDown
        Me.txtACC_nb = New System.Windows.Forms.NumericUpDown
        Me.lblACC_nb = New System.Windows.Forms.Label
        Me.cmbSType = New System.Windows.Forms.ComboBox
        Me.chg_TEMP = New System.Windows.Forms.CheckBox
        Me.lbl_TEMP_diff = New System.Windows.Forms.Label
        Me.lbl_TEMP_information = New System.Windows.Forms.Label
        Me.lbl_TEMP_Type = New System.Windows.Forms.Label
        Me.cmb_TEMP_Type = New System.Windows.Forms.ComboBox
        Me.txt_TEMP_diff = New System.Windows.Forms.TextBox
        Me.lblPERM1_LSTNOM = New System.Windows.Forms.Label
        Me.cmbPERM1_LSTNOM = New System.Windows.Forms.ComboBox
        Me.chg_PERM2 = New System.Windows.Forms.CheckBox
        Me.lblPERM2_LSTNOM = New System.Windows.Forms.Label
        Me.cmbPERM2_LSTNOM = New System.Windows.Forms.ComboBox
        Me.txt_ELUprefix = New System.Windows.Forms.TextBox
        Me.txt_RDMprefix = New System.Windows.Forms.TextBox
        Me.cmbAType = New System.Windows.Forms.ComboBox
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEX1_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPR_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRDM_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtELU_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSNOW_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtACC_nb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chg_PP
        '
        Me.chg_PP.AutoSize = True
        Me.chg_PP.BackColor = System.Drawing.Color.Transparent
        Me.chg_PP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PP.Location = New System.Drawing.Point(466, 36)
        Me.chg_PP.Name = "chg_PP"
        Me.chg_PP.Size = New System.Drawing.Size(40, 18)
        Me.chg_PP.TabIndex = 30
        Me.chg_PP.Text = "pp"
        Me.ToolTip1.SetToolTip(Me.chg_PP, "poids propre")
        Me.chg_PP.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1, Me.Line8, Me.Line7, Me.Line6, Me.Line5, Me.Line4, Me.Line3, Me.Line2, Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(509, 417)
        Me.ShapeContainer1.TabIndex = 35
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 501
        Me.LineShape2.Y1 = 369
        Me.LineShape2.Y2 = 369
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 10
        Me.LineShape1.X2 = 505
        Me.LineShape1.Y1 = 113
        Me.LineShape1.Y2 = 113
        '
        'Line8
        '
        Me.Line8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 3
        Me.Line8.X2 = 499
        Me.Line8.Y1 = 342
        Me.Line8.Y2 = 342
        '
        'Line7
        '
        Me.Line7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.Name = "Line7"
        Me.Line7.X1 = 4
        Me.Line7.X2 = 500
        Me.Line7.Y1 = 315
        Me.Line7.Y2 = 315
        '
        'Line6
        '
        Me.Line6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 9
        Me.Line6.X2 = 505
        Me.Line6.Y1 = 255
        Me.Line6.Y2 = 255
        '
        'Line5
        '
        Me.Line5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 8
        Me.Line5.X2 = 504
        Me.Line5.Y1 = 225
        Me.Line5.Y2 = 225
        '
        'Line4
        '
        Me.Line4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 10
        Me.Line4.X2 = 506
        Me.Line4.Y1 = 175
        Me.Line4.Y2 = 175
        '
        'Line3
        '
        Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 10
        Me.Line3.X2 = 506
        Me.Line3.Y1 = 143
        Me.Line3.Y2 = 143
        '
        'Line2
        '
        Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 9
        Me.Line2.X2 = 505
        Me.Line2.Y1 = 84
        Me.Line2.Y2 = 84
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 8
        Me.Line1.X2 = 504
        Me.Line1.Y1 = 32
        Me.Line1.Y2 = 32
        '
        'cmbDY_LSTNOM
        '
        Me.cmbDY_LSTNOM.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDY_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDY_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDY_LSTNOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDY_LSTNOM.Location = New System.Drawing.Point(302, 258)
        Me.cmbDY_LSTNOM.Name = "cmbDY_LSTNOM"
        Me.cmbDY_LSTNOM.Size = New System.Drawing.Size(201, 22)
        Me.cmbDY_LSTNOM.TabIndex = 20
        Me.cmbDY_LSTNOM.Tag = "DY_LSTNOM"
        Me.cmbDY_LSTNOM.Text = "Combo1"
        '
        'cmbVN_LSTNOM
        '
        Me.cmbVN_LSTNOM.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVN_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbVN_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVN_LSTNOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbVN_LSTNOM.Location = New System.Drawing.Point(303, 149)
        Me.cmbVN_LSTNOM.Name = "cmbVN_LSTNOM"
        Me.cmbVN_LSTNOM.Size = New System.Drawing.Size(201, 22)
        Me.cmbVN_LSTNOM.TabIndex = 15
        Me.cmbVN_LSTNOM.Tag = "VN_LSTNOM"
        Me.cmbVN_LSTNOM.Text = "Combo1"
        '
        'txtCoefPHI
        '
        Me.txtCoefPHI.AcceptsReturn = True
        Me.txtCoefPHI.BackColor = System.Drawing.SystemColors.Window
        Me.txtCoefPHI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCoefPHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoefPHI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCoefPHI.Location = New System.Drawing.Point(304, 199)
        Me.txtCoefPHI.MaxLength = 0
        Me.txtCoefPHI.Name = "txtCoefPHI"
        Me.txtCoefPHI.Size = New System.Drawing.Size(41, 20)
        Me.txtCoefPHI.TabIndex = 10
        Me.txtCoefPHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDonSismiq
        '
        Me.cmdDonSismiq.BackColor = System.Drawing.Color.Transparent
        Me.cmdDonSismiq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDonSismiq.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDonSismiq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDonSismiq.Location = New System.Drawing.Point(183, 259)
        Me.cmdDonSismiq.Name = "cmdDonSismiq"
        Me.cmdDonSismiq.Size = New System.Drawing.Size(113, 21)
        Me.cmdDonSismiq.TabIndex = 9
        Me.cmdDonSismiq.Text = "#-518#''données"
        Me.cmdDonSismiq.UseVisualStyleBackColor = False
        '
        'chg_ELU
        '
        Me.chg_ELU.AutoSize = True
        Me.chg_ELU.BackColor = System.Drawing.Color.Transparent
        Me.chg_ELU.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ELU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ELU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ELU.Location = New System.Drawing.Point(7, 345)
        Me.chg_ELU.Name = "chg_ELU"
        Me.chg_ELU.Size = New System.Drawing.Size(66, 18)
        Me.chg_ELU.TabIndex = 8
        Me.chg_ELU.Tag = "ELU"
        Me.chg_ELU.Text = "cas ELU"
        Me.chg_ELU.UseVisualStyleBackColor = False
        '
        'chg_RDM
        '
        Me.chg_RDM.AutoSize = True
        Me.chg_RDM.BackColor = System.Drawing.Color.Transparent
        Me.chg_RDM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_RDM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_RDM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_RDM.Location = New System.Drawing.Point(7, 320)
        Me.chg_RDM.Name = "chg_RDM"
        Me.chg_RDM.Size = New System.Drawing.Size(69, 18)
        Me.chg_RDM.TabIndex = 7
        Me.chg_RDM.Tag = "RDM"
        Me.chg_RDM.Text = "cas RDM"
        Me.chg_RDM.UseVisualStyleBackColor = False
        '
        'chg_DY
        '
        Me.chg_DY.AutoSize = True
        Me.chg_DY.BackColor = System.Drawing.Color.Transparent
        Me.chg_DY.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_DY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_DY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_DY.Location = New System.Drawing.Point(7, 260)
        Me.chg_DY.Name = "chg_DY"
        Me.chg_DY.Size = New System.Drawing.Size(105, 18)
        Me.chg_DY.TabIndex = 6
        Me.chg_DY.Tag = "DY"
        Me.chg_DY.Text = "#-584#''Séismes"
        Me.chg_DY.UseVisualStyleBackColor = False
        '
        'chg_PR
        '
        Me.chg_PR.AutoSize = True
        Me.chg_PR.BackColor = System.Drawing.Color.Transparent
        Me.chg_PR.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PR.Location = New System.Drawing.Point(9, 233)
        Me.chg_PR.Name = "chg_PR"
        Me.chg_PR.Size = New System.Drawing.Size(133, 18)
        Me.chg_PR.TabIndex = 5
        Me.chg_PR.Tag = "PR"
        Me.chg_PR.Text = "#-582#''Ponts roulants"
        Me.chg_PR.UseVisualStyleBackColor = False
        '
        'chg_EX1
        '
        Me.chg_EX1.AutoSize = True
        Me.chg_EX1.BackColor = System.Drawing.Color.Transparent
        Me.chg_EX1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_EX1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_EX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_EX1.Location = New System.Drawing.Point(9, 177)
        Me.chg_EX1.Name = "chg_EX1"
        Me.chg_EX1.Size = New System.Drawing.Size(124, 18)
        Me.chg_EX1.TabIndex = 4
        Me.chg_EX1.Tag = "EX1"
        Me.chg_EX1.Text = "#-580#''Exploitations"
        Me.chg_EX1.UseVisualStyleBackColor = False
        '
        'chg_vn
        '
        Me.chg_vn.AutoSize = True
        Me.chg_vn.BackColor = System.Drawing.Color.Transparent
        Me.chg_vn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_vn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_vn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_vn.Location = New System.Drawing.Point(10, 149)
        Me.chg_vn.Name = "chg_vn"
        Me.chg_vn.Size = New System.Drawing.Size(92, 18)
        Me.chg_vn.TabIndex = 3
        Me.chg_vn.Tag = "VN"
        Me.chg_vn.Text = "#-577#''Vents"
        Me.chg_vn.UseVisualStyleBackColor = False
        '
        'chg_ACC
        '
        Me.chg_ACC.AutoSize = True
        Me.chg_ACC.BackColor = System.Drawing.Color.Transparent
        Me.chg_ACC.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ACC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ACC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ACC.Location = New System.Drawing.Point(10, 118)
        Me.chg_ACC.Name = "chg_ACC"
        Me.chg_ACC.Size = New System.Drawing.Size(73, 18)
        Me.chg_ACC.TabIndex = 2
        Me.chg_ACC.Tag = "ACC"
        Me.chg_ACC.Text = "accidents"
        Me.chg_ACC.UseVisualStyleBackColor = False
        '
        'chg_SNOW
        '
        Me.chg_SNOW.AutoSize = True
        Me.chg_SNOW.BackColor = System.Drawing.Color.Transparent
        Me.chg_SNOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_SNOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_SNOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_SNOW.Location = New System.Drawing.Point(10, 87)
        Me.chg_SNOW.Name = "chg_SNOW"
        Me.chg_SNOW.Size = New System.Drawing.Size(76, 18)
        Me.chg_SNOW.TabIndex = 1
        Me.chg_SNOW.Tag = "NN"
        Me.chg_SNOW.Text = "#-560#''nn"
        Me.chg_SNOW.UseVisualStyleBackColor = False
        '
        'chg_PERM1
        '
        Me.chg_PERM1.AutoSize = True
        Me.chg_PERM1.BackColor = System.Drawing.Color.Transparent
        Me.chg_PERM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PERM1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PERM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PERM1.Location = New System.Drawing.Point(10, 36)
        Me.chg_PERM1.Name = "chg_PERM1"
        Me.chg_PERM1.Size = New System.Drawing.Size(120, 18)
        Me.chg_PERM1.TabIndex = 0
        Me.chg_PERM1.Tag = "PERM1"
        Me.chg_PERM1.Text = "Permanent principal"
        Me.chg_PERM1.UseVisualStyleBackColor = False
        '
        'lblELU_nb
        '
        Me.lblELU_nb.AutoSize = True
        Me.lblELU_nb.BackColor = System.Drawing.Color.Transparent
        Me.lblELU_nb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblELU_nb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblELU_nb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblELU_nb.Location = New System.Drawing.Point(180, 347)
        Me.lblELU_nb.Name = "lblELU_nb"
        Me.lblELU_nb.Size = New System.Drawing.Size(81, 14)
        Me.lblELU_nb.TabIndex = 29
        Me.lblELU_nb.Text = "#-473#''nombre"
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(120, 8)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(17, 17)
        Me.imgMINI.TabIndex = 31
        Me.imgMINI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(80, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 17)
        Me.imgAIDE.TabIndex = 32
        Me.imgAIDE.TabStop = False
        '
        'lblRDM_nb
        '
        Me.lblRDM_nb.AutoSize = True
        Me.lblRDM_nb.BackColor = System.Drawing.Color.Transparent
        Me.lblRDM_nb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRDM_nb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRDM_nb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRDM_nb.Location = New System.Drawing.Point(180, 320)
        Me.lblRDM_nb.Name = "lblRDM_nb"
        Me.lblRDM_nb.Size = New System.Drawing.Size(81, 14)
        Me.lblRDM_nb.TabIndex = 22
        Me.lblRDM_nb.Text = "#-473#''nombre"
        '
        'lblDY_LSTNOM
        '
        Me.lblDY_LSTNOM.AutoSize = True
        Me.lblDY_LSTNOM.BackColor = System.Drawing.Color.Transparent
        Me.lblDY_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDY_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDY_LSTNOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDY_LSTNOM.Location = New System.Drawing.Point(183, 267)
        Me.lblDY_LSTNOM.Name = "lblDY_LSTNOM"
        Me.lblDY_LSTNOM.Size = New System.Drawing.Size(72, 14)
        Me.lblDY_LSTNOM.TabIndex = 21
        Me.lblDY_LSTNOM.Text = "#-555#''Noms"
        '
        'lblPR_nb
        '
        Me.lblPR_nb.AutoSize = True
        Me.lblPR_nb.BackColor = System.Drawing.Color.Transparent
        Me.lblPR_nb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPR_nb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPR_nb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPR_nb.Location = New System.Drawing.Point(182, 234)
        Me.lblPR_nb.Name = "lblPR_nb"
        Me.lblPR_nb.Size = New System.Drawing.Size(81, 14)
        Me.lblPR_nb.TabIndex = 18
        Me.lblPR_nb.Text = "#-473#''nombre"
        '
        'lblEX1_Nb
        '
        Me.lblEX1_Nb.AutoSize = True
        Me.lblEX1_Nb.BackColor = System.Drawing.Color.Transparent
        Me.lblEX1_Nb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEX1_Nb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEX1_Nb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEX1_Nb.Location = New System.Drawing.Point(182, 180)
        Me.lblEX1_Nb.Name = "lblEX1_Nb"
        Me.lblEX1_Nb.Size = New System.Drawing.Size(81, 14)
        Me.lblEX1_Nb.TabIndex = 16
        Me.lblEX1_Nb.Text = "#-473#''nombre"
        '
        'lblWIND_LSTNOM
        '
        Me.lblWIND_LSTNOM.AutoSize = True
        Me.lblWIND_LSTNOM.BackColor = System.Drawing.Color.Transparent
        Me.lblWIND_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWIND_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWIND_LSTNOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWIND_LSTNOM.Location = New System.Drawing.Point(181, 152)
        Me.lblWIND_LSTNOM.Name = "lblWIND_LSTNOM"
        Me.lblWIND_LSTNOM.Size = New System.Drawing.Size(77, 14)
        Me.lblWIND_LSTNOM.TabIndex = 14
        Me.lblWIND_LSTNOM.Text = "#-555#''names"
        '
        'lblcoefPHI
        '
        Me.lblcoefPHI.AutoSize = True
        Me.lblcoefPHI.BackColor = System.Drawing.Color.Transparent
        Me.lblcoefPHI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblcoefPHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcoefPHI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblcoefPHI.Location = New System.Drawing.Point(182, 202)
        Me.lblcoefPHI.Name = "lblcoefPHI"
        Me.lblcoefPHI.Size = New System.Drawing.Size(120, 14)
        Me.lblcoefPHI.TabIndex = 11
        Me.lblcoefPHI.Text = "#-590#''cMassePartielle"
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 3)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(27, 27)
        Me.imgVALIDER.TabIndex = 33
        Me.imgVALIDER.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
        Me.imgQUIT.TabIndex = 34
        Me.imgQUIT.TabStop = False
        '
        'txtEX1_nb
        '
        Me.txtEX1_nb.Location = New System.Drawing.Point(304, 177)
        Me.txtEX1_nb.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtEX1_nb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEX1_nb.Name = "txtEX1_nb"
        Me.txtEX1_nb.Size = New System.Drawing.Size(57, 20)
        Me.txtEX1_nb.TabIndex = 36
        Me.txtEX1_nb.Tag = "EX1_NB"
        Me.txtEX1_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEX1_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtPR_nb
        '
        Me.txtPR_nb.Location = New System.Drawing.Point(304, 232)
        Me.txtPR_nb.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtPR_nb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPR_nb.Name = "txtPR_nb"
        Me.txtPR_nb.Size = New System.Drawing.Size(55, 20)
        Me.txtPR_nb.TabIndex = 37
        Me.txtPR_nb.Tag = "PR_NB"
        Me.txtPR_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPR_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtRDM_nb
        '
        Me.txtRDM_nb.Location = New System.Drawing.Point(302, 318)
        Me.txtRDM_nb.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtRDM_nb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRDM_nb.Name = "txtRDM_nb"
        Me.txtRDM_nb.Size = New System.Drawing.Size(55, 20)
        Me.txtRDM_nb.TabIndex = 38
        Me.txtRDM_nb.Tag = "QQ_NB"
        Me.txtRDM_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRDM_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtELU_nb
        '
        Me.txtELU_nb.Location = New System.Drawing.Point(302, 346)
        Me.txtELU_nb.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtELU_nb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtELU_nb.Name = "txtELU_nb"
        Me.txtELU_nb.Size = New System.Drawing.Size(55, 20)
        Me.txtELU_nb.TabIndex = 39
        Me.txtELU_nb.Tag = "ELU_NB"
        Me.txtELU_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtELU_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmbQtype
        '
        Me.CmbQtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbQtype.FormattingEnabled = True
        Me.CmbQtype.Location = New System.Drawing.Point(351, 199)
        Me.CmbQtype.Name = "CmbQtype"
        Me.CmbQtype.Size = New System.Drawing.Size(154, 22)
        Me.CmbQtype.TabIndex = 40
        Me.CmbQtype.Tag = "QTYPE"
        '
        'lblSNOW_nb
        '
        Me.lblSNOW_nb.AutoSize = True
        Me.lblSNOW_nb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSNOW_nb.Location = New System.Drawing.Point(183, 87)
        Me.lblSNOW_nb.Name = "lblSNOW_nb"
        Me.lblSNOW_nb.Size = New System.Drawing.Size(81, 14)
        Me.lblSNOW_nb.TabIndex = 41
        Me.lblSNOW_nb.Text = "#-473#''nombre"
        '
        'txtSNOW_nb
        '
        Me.txtSNOW_nb.Location = New System.Drawing.Point(305, 87)
        Me.txtSNOW_nb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSNOW_nb.Name = "txtSNOW_nb"
        Me.txtSNOW_nb.Size = New System.Drawing.Size(57, 20)
        Me.txtSNOW_nb.TabIndex = 42
        Me.txtSNOW_nb.Tag = "NN_nb"
        Me.txtSNOW_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSNOW_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtACC_nb
        '
        Me.txtACC_nb.Location = New System.Drawing.Point(304, 120)
        Me.txtACC_nb.Name = "txtACC_nb"
        Me.txtACC_nb.Size = New System.Drawing.Size(57, 20)
        Me.txtACC_nb.TabIndex = 43
        Me.txtACC_nb.Tag = "ACC_nb"
        Me.txtACC_nb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtACC_nb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblACC_nb
        '
        Me.lblACC_nb.AutoSize = True
        Me.lblACC_nb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACC_nb.Location = New System.Drawing.Point(183, 122)
        Me.lblACC_nb.Name = "lblACC_nb"
        Me.lblACC_nb.Size = New System.Drawing.Size(81, 14)
        Me.lblACC_nb.TabIndex = 44
        Me.lblACC_nb.Text = "#-473#''nombre"
        '
        'cmbSType
        '
        Me.cmbSType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSType.FormattingEnabled = True
        Me.cmbSType.Location = New System.Drawing.Point(364, 87)
        Me.cmbSType.Name = "cmbSType"
        Me.cmbSType.Size = New System.Drawing.Size(140, 22)
        Me.cmbSType.TabIndex = 45
        Me.cmbSType.Tag = "SType"
        '
        'chg_TEMP
        '
        Me.chg_TEMP.AutoSize = True
        Me.chg_TEMP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_TEMP.Location = New System.Drawing.Point(6, 374)
        Me.chg_TEMP.Name = "chg_TEMP"
        Me.chg_TEMP.Size = New System.Drawing.Size(128, 18)
        Me.chg_TEMP.TabIndex = 46
        Me.chg_TEMP.Tag = "TEMP"
        Me.chg_TEMP.Text = "#-1078#''temperature"
        Me.chg_TEMP.UseVisualStyleBackColor = True
        '
        'lbl_TEMP_diff
        '
        Me.lbl_TEMP_diff.AutoSize = True
        Me.lbl_TEMP_diff.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TEMP_diff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TEMP_diff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TEMP_diff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_TEMP_diff.Location = New System.Drawing.Point(180, 376)
        Me.lbl_TEMP_diff.Name = "lbl_TEMP_diff"
        Me.lbl_TEMP_diff.Size = New System.Drawing.Size(53, 14)
        Me.lbl_TEMP_diff.TabIndex = 47
        Me.lbl_TEMP_diff.Text = "écart (°c)"
        '
        'lbl_TEMP_information
        '
        Me.lbl_TEMP_information.AutoSize = True
        Me.lbl_TEMP_information.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TEMP_information.Location = New System.Drawing.Point(24, 395)
        Me.lbl_TEMP_information.Name = "lbl_TEMP_information"
        Me.lbl_TEMP_information.Size = New System.Drawing.Size(80, 14)
        Me.lbl_TEMP_information.TabIndex = 49
        Me.lbl_TEMP_information.Text = "(hors incendie)"
        '
        'lbl_TEMP_Type
        '
        Me.lbl_TEMP_Type.AutoSize = True
        Me.lbl_TEMP_Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TEMP_Type.Location = New System.Drawing.Point(180, 400)
        Me.lbl_TEMP_Type.Name = "lbl_TEMP_Type"
        Me.lbl_TEMP_Type.Size = New System.Drawing.Size(30, 14)
        Me.lbl_TEMP_Type.TabIndex = 70
        Me.lbl_TEMP_Type.Text = "Type"
        '
        'cmb_TEMP_Type
        '
        Me.cmb_TEMP_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TEMP_Type.FormattingEnabled = True
        Me.cmb_TEMP_Type.Location = New System.Drawing.Point(302, 395)
        Me.cmb_TEMP_Type.Name = "cmb_TEMP_Type"
        Me.cmb_TEMP_Type.Size = New System.Drawing.Size(138, 22)
        Me.cmb_TEMP_Type.TabIndex = 69
        Me.cmb_TEMP_Type.Tag = "TEMP_TYPE"
        '
        'txt_TEMP_diff
        '
        Me.txt_TEMP_diff.Location = New System.Drawing.Point(303, 372)
        Me.txt_TEMP_diff.Name = "txt_TEMP_diff"
        Me.txt_TEMP_diff.Size = New System.Drawing.Size(54, 20)
        Me.txt_TEMP_diff.TabIndex = 71
        Me.txt_TEMP_diff.Tag = "TEMP_DIFF"
        '
        'lblPERM1_LSTNOM
        '
        Me.lblPERM1_LSTNOM.AutoSize = True
        Me.lblPERM1_LSTNOM.BackColor = System.Drawing.Color.Transparent
        Me.lblPERM1_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPERM1_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPERM1_LSTNOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPERM1_LSTNOM.Location = New System.Drawing.Point(186, 37)
        Me.lblPERM1_LSTNOM.Name = "lblPERM1_LSTNOM"
        Me.lblPERM1_LSTNOM.Size = New System.Drawing.Size(78, 14)
        Me.lblPERM1_LSTNOM.TabIndex = 72
        Me.lblPERM1_LSTNOM.Text = "#-555#''Names"
        '
        'cmbPERM1_LSTNOM
        '
        Me.cmbPERM1_LSTNOM.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPERM1_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPERM1_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPERM1_LSTNOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPERM1_LSTNOM.Location = New System.Drawing.Point(302, 34)
        Me.cmbPERM1_LSTNOM.Name = "cmbPERM1_LSTNOM"
        Me.cmbPERM1_LSTNOM.Size = New System.Drawing.Size(158, 22)
        Me.cmbPERM1_LSTNOM.TabIndex = 73
        Me.cmbPERM1_LSTNOM.Tag = "PERM1_LSTNOM"
        Me.cmbPERM1_LSTNOM.Text = "Combo1"
        '
        'chg_PERM2
        '
        Me.chg_PERM2.AutoSize = True
        Me.chg_PERM2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PERM2.Location = New System.Drawing.Point(10, 58)
        Me.chg_PERM2.Name = "chg_PERM2"
        Me.chg_PERM2.Size = New System.Drawing.Size(137, 18)
        Me.chg_PERM2.TabIndex = 74
        Me.chg_PERM2.Tag = "PERM2"
        Me.chg_PERM2.Text = "Permanent additionnels"
        Me.chg_PERM2.UseVisualStyleBackColor = True
        '
        'lblPERM2_LSTNOM
        '
        Me.lblPERM2_LSTNOM.AutoSize = True
        Me.lblPERM2_LSTNOM.BackColor = System.Drawing.Color.Transparent
        Me.lblPERM2_LSTNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPERM2_LSTNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPERM2_LSTNOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPERM2_LSTNOM.Location = New System.Drawing.Point(183, 59)
        Me.lblPERM2_LSTNOM.Name = "lblPERM2_LSTNOM"
        Me.lblPERM2_LSTNOM.Size = New System.Drawing.Size(78, 14)
        Me.lblPERM2_LSTNOM.TabIndex = 75
        Me.lblPERM2_LSTNOM.Text = "#-555#''Names"
        '
        'cmbPERM2_LSTNOM
        '
        Me.cmbPERM2_LSTNOM.FormattingEnabled = True
        Me.cmbPERM2_LSTNOM.Location = New System.Drawing.Point(302, 58)
        Me.cmbPERM2_LSTNOM.Name = "cmbPERM2_LSTNOM"
        Me.cmbPERM2_LSTNOM.Size = New System.Drawing.Size(198, 22)
        Me.cmbPERM2_LSTNOM.TabIndex = 76
        '
        'txt_ELUprefix
        '
        Me.txt_ELUprefix.Location = New System.Drawing.Point(370, 346)
        Me.txt_ELUprefix.Name = "txt_ELUprefix"
        Me.txt_ELUprefix.Size = New System.Drawing.Size(70, 20)
        Me.txt_ELUprefix.TabIndex = 77
        Me.txt_ELUprefix.Tag = "ELUprefix"
        '
        'txt_RDMprefix
        '
        Me.txt_RDMprefix.Location = New System.Drawing.Point(370, 320)
        Me.txt_RDMprefix.Name = "txt_RDMprefix"
        Me.txt_RDMprefix.Size = New System.Drawing.Size(70, 20)
        Me.txt_RDMprefix.TabIndex = 78
        Me.txt_RDMprefix.Tag = "RDMprefix"
        '
        'cmbAType
        '
        Me.cmbAType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAType.FormattingEnabled = True
        Me.cmbAType.Location = New System.Drawing.Point(366, 118)
        Me.cmbAType.Name = "cmbAType"
        Me.cmbAType.Size = New System.Drawing.Size(138, 22)
        Me.cmbAType.TabIndex = 79
        Me.cmbAType.Tag = "AccType"
        '
        'XX_AJ_XCAS
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(509, 417)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbAType)
        Me.Controls.Add(Me.txt_RDMprefix)
        Me.Controls.Add(Me.txt_ELUprefix)
        Me.Controls.Add(Me.cmbPERM2_LSTNOM)
        Me.Controls.Add(Me.lblPERM2_LSTNOM)
        Me.Controls.Add(Me.chg_PERM2)
        Me.Controls.Add(Me.cmbPERM1_LSTNOM)
        Me.Controls.Add(Me.lblPERM1_LSTNOM)
        Me.Controls.Add(Me.txt_TEMP_diff)
        Me.Controls.Add(Me.lbl_TEMP_Type)
        Me.Controls.Add(Me.cmb_TEMP_Type)
        Me.Controls.Add(Me.lbl_TEMP_information)
        Me.Controls.Add(Me.lbl_TEMP_diff)
        Me.Controls.Add(Me.chg_TEMP)
        Me.Controls.Add(Me.cmbSType)
        Me.Controls.Add(Me.lblACC_nb)
        Me.Controls.Add(Me.txtACC_nb)
        Me.Controls.Add(Me.txtSNOW_nb)
        Me.Controls.Add(Me.lblSNOW_nb)
        Me.Controls.Add(Me.CmbQtype)
        Me.Controls.Add(Me.txtELU_nb)
        Me.Controls.Add(Me.txtRDM_nb)
        Me.Controls.Add(Me.txtPR_nb)
        Me.Controls.Add(Me.txtEX1_nb)
        Me.Controls.Add(Me.chg_PP)
        Me.Controls.Add(Me.cmbDY_LSTNOM)
        Me.Controls.Add(Me.cmbVN_LSTNOM)
        Me.Controls.Add(Me.txtCoefPHI)
        Me.Controls.Add(Me.cmdDonSismiq)
        Me.Controls.Add(Me.chg_ELU)
        Me.Controls.Add(Me.chg_RDM)
        Me.Controls.Add(Me.chg_DY)
        Me.Controls.Add(Me.chg_PR)
        Me.Controls.Add(Me.chg_EX1)
        Me.Controls.Add(Me.chg_vn)
        Me.Controls.Add(Me.chg_ACC)
        Me.Controls.Add(Me.chg_SNOW)
        Me.Controls.Add(Me.chg_PERM1)
        Me.Controls.Add(Me.lblELU_nb)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.lblRDM_nb)
        Me.Controls.Add(Me.lblDY_LSTNOM)
        Me.Controls.Add(Me.lblPR_nb)
        Me.Controls.Add(Me.lblEX1_Nb)
        Me.Controls.Add(Me.lblWIND_LSTNOM)
        Me.Controls.Add(Me.lblcoefPHI)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(324, 107)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XX_AJ_XCAS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "XX_AJ_XCAS_1"
        Me.Text = "#-442#/#-484#"
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEX1_nb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPR_nb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRDM_nb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtELU_nb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSNOW_nb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtACC_nb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtEX1_nb As System.Windows.Forms.NumericUpDown
    Public WithEvents txtPR_nb As System.Windows.Forms.NumericUpDown
    Public WithEvents txtRDM_nb As System.Windows.Forms.NumericUpDown
    Public WithEvents txtELU_nb As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmbQtype As System.Windows.Forms.ComboBox
    Friend WithEvents lblSNOW_nb As System.Windows.Forms.Label
    Friend WithEvents txtSNOW_nb As System.Windows.Forms.NumericUpDown
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents txtACC_nb As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblACC_nb As System.Windows.Forms.Label
    Friend WithEvents cmbSType As System.Windows.Forms.ComboBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chg_TEMP As System.Windows.Forms.CheckBox
    Public WithEvents lbl_TEMP_diff As System.Windows.Forms.Label
    Friend WithEvents lbl_TEMP_information As System.Windows.Forms.Label
    Friend WithEvents lbl_TEMP_Type As System.Windows.Forms.Label
    Friend WithEvents cmb_TEMP_Type As System.Windows.Forms.ComboBox
    Friend WithEvents txt_TEMP_diff As System.Windows.Forms.TextBox
    Public WithEvents lblPERM1_LSTNOM As System.Windows.Forms.Label
    Public WithEvents cmbPERM1_LSTNOM As System.Windows.Forms.ComboBox
    Friend WithEvents chg_PERM2 As System.Windows.Forms.CheckBox
    Public WithEvents lblPERM2_LSTNOM As System.Windows.Forms.Label
    Friend WithEvents cmbPERM2_LSTNOM As System.Windows.Forms.ComboBox
    Friend WithEvents txt_ELUprefix As System.Windows.Forms.TextBox
    Friend WithEvents txt_RDMprefix As System.Windows.Forms.TextBox
    Friend WithEvents cmbAType As System.Windows.Forms.ComboBox
End Class
