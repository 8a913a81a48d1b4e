<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL96_VerifBCH
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtV2 As System.Windows.Forms.TextBox
	Public WithEvents chk_BCH_tourner As System.Windows.Forms.CheckBox
	Public WithEvents chk_Optim_SEC As System.Windows.Forms.CheckBox
	Public WithEvents chk_Optim_LNG As System.Windows.Forms.CheckBox
	Public WithEvents chk_Ed_Res2 As System.Windows.Forms.CheckBox
	Public WithEvents chk_Ed_Don2 As System.Windows.Forms.CheckBox
	Public WithEvents cmbSML_mat As System.Windows.Forms.ComboBox
	Public WithEvents txtBCH_lng As System.Windows.Forms.TextBox
	Public WithEvents cmbBCH_MAT As System.Windows.Forms.ComboBox
	Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents txtV1 As System.Windows.Forms.TextBox
	Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
	Public WithEvents _uRTF_EFP_0 As System.Windows.Forms.Label
	Public WithEvents lblV2 As System.Windows.Forms.Label
	Public WithEvents lblV1 As System.Windows.Forms.Label
	Public WithEvents cmdSECTION_BECHE As System.Windows.Forms.Label
	Public WithEvents imgSEC_BECHE_Moins As System.Windows.Forms.PictureBox
	Public WithEvents imgSEC_BECHE_PLUS As System.Windows.Forms.PictureBox
	Public WithEvents imgSEC_BECHE As System.Windows.Forms.PictureBox
	Public WithEvents lblBCH_section As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents lblSML_mat As System.Windows.Forms.Label
	Public WithEvents lblBCH_lng As System.Windows.Forms.Label
	Public WithEvents _URTF_DIM_2 As System.Windows.Forms.Label
	Public WithEvents lblTIG_mat As System.Windows.Forms.Label
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents _uRTF_EFP_1 As System.Windows.Forms.Label
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
	Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents uRTF_EFP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.txtV2 = New System.Windows.Forms.TextBox
        Me.chk_BCH_tourner = New System.Windows.Forms.CheckBox
        Me.chk_Optim_SEC = New System.Windows.Forms.CheckBox
        Me.chk_Optim_LNG = New System.Windows.Forms.CheckBox
        Me.chk_Ed_Res2 = New System.Windows.Forms.CheckBox
        Me.chk_Ed_Don2 = New System.Windows.Forms.CheckBox
        Me.cmbSML_mat = New System.Windows.Forms.ComboBox
        Me.txtBCH_lng = New System.Windows.Forms.TextBox
        Me.cmbBCH_MAT = New System.Windows.Forms.ComboBox
        Me.txtTITRE = New System.Windows.Forms.TextBox
        Me.txtV1 = New System.Windows.Forms.TextBox
        Me.ED_rtf = New System.Windows.Forms.RichTextBox
        Me._uRTF_EFP_0 = New System.Windows.Forms.Label
        Me.lblV2 = New System.Windows.Forms.Label
        Me.lblV1 = New System.Windows.Forms.Label
        Me.cmdSECTION_BECHE = New System.Windows.Forms.Label
        Me.imgSEC_BECHE_Moins = New System.Windows.Forms.PictureBox
        Me.imgSEC_BECHE_PLUS = New System.Windows.Forms.PictureBox
        Me.imgSEC_BECHE = New System.Windows.Forms.PictureBox
        Me.lblBCH_section = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.lblSML_mat = New System.Windows.Forms.Label
        Me.lblBCH_lng = New System.Windows.Forms.Label
        Me._URTF_DIM_2 = New System.Windows.Forms.Label
        Me.lblTIG_mat = New System.Windows.Forms.Label
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.lblTITRE = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me._uRTF_EFP_1 = New System.Windows.Forms.Label
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.uRTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chk_UseFlangeForV2 = New System.Windows.Forms.CheckBox
        Me.cmb_Qview = New System.Windows.Forms.ComboBox
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSEC_BECHE_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSEC_BECHE_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSEC_BECHE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(40, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 21)
        Me.imgNOTE.TabIndex = 33
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Notes: G=Editer, D=Imprimer")
        '
        'txtV2
        '
        Me.txtV2.AcceptsReturn = True
        Me.txtV2.BackColor = System.Drawing.SystemColors.Window
        Me.txtV2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtV2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtV2.Location = New System.Drawing.Point(104, 238)
        Me.txtV2.MaxLength = 0
        Me.txtV2.Name = "txtV2"
        Me.txtV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV2.Size = New System.Drawing.Size(49, 20)
        Me.txtV2.TabIndex = 23
        Me.txtV2.Text = "Text1"
        '
        'chk_BCH_tourner
        '
        Me.chk_BCH_tourner.BackColor = System.Drawing.Color.Transparent
        Me.chk_BCH_tourner.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_BCH_tourner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_BCH_tourner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_BCH_tourner.Location = New System.Drawing.Point(11, 312)
        Me.chk_BCH_tourner.Name = "chk_BCH_tourner"
        Me.chk_BCH_tourner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_BCH_tourner.Size = New System.Drawing.Size(137, 19)
        Me.chk_BCH_tourner.TabIndex = 19
        Me.chk_BCH_tourner.Text = "#-443#''tourner"
        Me.chk_BCH_tourner.UseVisualStyleBackColor = False
        Me.chk_BCH_tourner.Visible = False
        '
        'chk_Optim_SEC
        '
        Me.chk_Optim_SEC.BackColor = System.Drawing.Color.Transparent
        Me.chk_Optim_SEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Optim_SEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Optim_SEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Optim_SEC.Location = New System.Drawing.Point(8, 73)
        Me.chk_Optim_SEC.Name = "chk_Optim_SEC"
        Me.chk_Optim_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Optim_SEC.Size = New System.Drawing.Size(209, 18)
        Me.chk_Optim_SEC.TabIndex = 17
        Me.chk_Optim_SEC.Text = "#-450# - #-548#''Optimiser''section"
        Me.chk_Optim_SEC.UseVisualStyleBackColor = False
        '
        'chk_Optim_LNG
        '
        Me.chk_Optim_LNG.BackColor = System.Drawing.Color.Transparent
        Me.chk_Optim_LNG.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Optim_LNG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Optim_LNG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Optim_LNG.Location = New System.Drawing.Point(8, 53)
        Me.chk_Optim_LNG.Name = "chk_Optim_LNG"
        Me.chk_Optim_LNG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Optim_LNG.Size = New System.Drawing.Size(209, 20)
        Me.chk_Optim_LNG.TabIndex = 16
        Me.chk_Optim_LNG.Text = "#-450# - #-654#''Optimiser''longueur"
        Me.chk_Optim_LNG.UseVisualStyleBackColor = False
        '
        'chk_Ed_Res2
        '
        Me.chk_Ed_Res2.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ed_Res2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Ed_Res2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Ed_Res2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Ed_Res2.Location = New System.Drawing.Point(384, 8)
        Me.chk_Ed_Res2.Name = "chk_Ed_Res2"
        Me.chk_Ed_Res2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Ed_Res2.Size = New System.Drawing.Size(121, 17)
        Me.chk_Ed_Res2.TabIndex = 15
        Me.chk_Ed_Res2.Text = "Détails résultats"
        Me.chk_Ed_Res2.UseVisualStyleBackColor = False
        '
        'chk_Ed_Don2
        '
        Me.chk_Ed_Don2.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ed_Don2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Ed_Don2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Ed_Don2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Ed_Don2.Location = New System.Drawing.Point(255, 8)
        Me.chk_Ed_Don2.Name = "chk_Ed_Don2"
        Me.chk_Ed_Don2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Ed_Don2.Size = New System.Drawing.Size(121, 18)
        Me.chk_Ed_Don2.TabIndex = 14
        Me.chk_Ed_Don2.Text = "Détails Données"
        Me.chk_Ed_Don2.UseVisualStyleBackColor = False
        '
        'cmbSML_mat
        '
        Me.cmbSML_mat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSML_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSML_mat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSML_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSML_mat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSML_mat.Location = New System.Drawing.Point(104, 158)
        Me.cmbSML_mat.Name = "cmbSML_mat"
        Me.cmbSML_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSML_mat.Size = New System.Drawing.Size(81, 22)
        Me.cmbSML_mat.TabIndex = 12
        '
        'txtBCH_lng
        '
        Me.txtBCH_lng.AcceptsReturn = True
        Me.txtBCH_lng.BackColor = System.Drawing.SystemColors.Window
        Me.txtBCH_lng.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBCH_lng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBCH_lng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBCH_lng.Location = New System.Drawing.Point(104, 136)
        Me.txtBCH_lng.MaxLength = 0
        Me.txtBCH_lng.Name = "txtBCH_lng"
        Me.txtBCH_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBCH_lng.Size = New System.Drawing.Size(49, 20)
        Me.txtBCH_lng.TabIndex = 9
        Me.txtBCH_lng.Text = "Text1"
        '
        'cmbBCH_MAT
        '
        Me.cmbBCH_MAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBCH_MAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBCH_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCH_MAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBCH_MAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBCH_MAT.Location = New System.Drawing.Point(104, 111)
        Me.cmbBCH_MAT.Name = "cmbBCH_MAT"
        Me.cmbBCH_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBCH_MAT.Size = New System.Drawing.Size(81, 22)
        Me.cmbBCH_MAT.TabIndex = 6
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(72, 31)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(177, 20)
        Me.txtTITRE.TabIndex = 5
        '
        'txtV1
        '
        Me.txtV1.AcceptsReturn = True
        Me.txtV1.BackColor = System.Drawing.SystemColors.Window
        Me.txtV1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtV1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtV1.Location = New System.Drawing.Point(104, 214)
        Me.txtV1.MaxLength = 0
        Me.txtV1.Name = "txtV1"
        Me.txtV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV1.Size = New System.Drawing.Size(49, 20)
        Me.txtV1.TabIndex = 0
        Me.txtV1.Text = "Text1"
        '
        'ED_rtf
        '
        Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_rtf.Location = New System.Drawing.Point(255, 29)
        Me.ED_rtf.Name = "ED_rtf"
        Me.ED_rtf.ReadOnly = True
        Me.ED_rtf.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.ED_rtf.Size = New System.Drawing.Size(696, 367)
        Me.ED_rtf.TabIndex = 2
        Me.ED_rtf.Text = "Ed_rtf"
        '
        '_uRTF_EFP_0
        '
        Me._uRTF_EFP_0.AutoSize = True
        Me._uRTF_EFP_0.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_0, CType(0, Short))
        Me._uRTF_EFP_0.Location = New System.Drawing.Point(164, 217)
        Me._uRTF_EFP_0.Name = "_uRTF_EFP_0"
        Me._uRTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_0.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_0.TabIndex = 24
        Me._uRTF_EFP_0.Text = "uEFP0"
        '
        'lblV2
        '
        Me.lblV2.AutoSize = True
        Me.lblV2.BackColor = System.Drawing.Color.Transparent
        Me.lblV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblV2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblV2.Location = New System.Drawing.Point(8, 241)
        Me.lblV2.Name = "lblV2"
        Me.lblV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblV2.Size = New System.Drawing.Size(124, 14)
        Me.lblV2.TabIndex = 22
        Me.lblV2.Text = "#-778# (V2)''secondaire"
        '
        'lblV1
        '
        Me.lblV1.AutoSize = True
        Me.lblV1.BackColor = System.Drawing.Color.Transparent
        Me.lblV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblV1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblV1.Location = New System.Drawing.Point(8, 217)
        Me.lblV1.Name = "lblV1"
        Me.lblV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblV1.Size = New System.Drawing.Size(110, 14)
        Me.lblV1.TabIndex = 21
        Me.lblV1.Text = "#-780# (V1)''principal"
        '
        'cmdSECTION_BECHE
        '
        Me.cmdSECTION_BECHE.BackColor = System.Drawing.Color.Transparent
        Me.cmdSECTION_BECHE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdSECTION_BECHE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSECTION_BECHE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSECTION_BECHE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSECTION_BECHE.Location = New System.Drawing.Point(104, 91)
        Me.cmdSECTION_BECHE.Name = "cmdSECTION_BECHE"
        Me.cmdSECTION_BECHE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSECTION_BECHE.Size = New System.Drawing.Size(81, 17)
        Me.cmdSECTION_BECHE.TabIndex = 20
        Me.cmdSECTION_BECHE.Tag = "SECTION_CONSOLE"
        '
        'imgSEC_BECHE_Moins
        '
        Me.imgSEC_BECHE_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC_BECHE_Moins.Location = New System.Drawing.Point(200, 91)
        Me.imgSEC_BECHE_Moins.Name = "imgSEC_BECHE_Moins"
        Me.imgSEC_BECHE_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgSEC_BECHE_Moins.TabIndex = 25
        Me.imgSEC_BECHE_Moins.TabStop = False
        '
        'imgSEC_BECHE_PLUS
        '
        Me.imgSEC_BECHE_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC_BECHE_PLUS.Location = New System.Drawing.Point(216, 91)
        Me.imgSEC_BECHE_PLUS.Name = "imgSEC_BECHE_PLUS"
        Me.imgSEC_BECHE_PLUS.Size = New System.Drawing.Size(17, 17)
        Me.imgSEC_BECHE_PLUS.TabIndex = 26
        Me.imgSEC_BECHE_PLUS.TabStop = False
        '
        'imgSEC_BECHE
        '
        Me.imgSEC_BECHE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC_BECHE.Location = New System.Drawing.Point(184, 91)
        Me.imgSEC_BECHE.Name = "imgSEC_BECHE"
        Me.imgSEC_BECHE.Size = New System.Drawing.Size(17, 17)
        Me.imgSEC_BECHE.TabIndex = 27
        Me.imgSEC_BECHE.TabStop = False
        '
        'lblBCH_section
        '
        Me.lblBCH_section.AutoSize = True
        Me.lblBCH_section.BackColor = System.Drawing.Color.Transparent
        Me.lblBCH_section.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBCH_section.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCH_section.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBCH_section.Location = New System.Drawing.Point(8, 92)
        Me.lblBCH_section.Name = "lblBCH_section"
        Me.lblBCH_section.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBCH_section.Size = New System.Drawing.Size(80, 14)
        Me.lblBCH_section.TabIndex = 18
        Me.lblBCH_section.Text = "#-548#''section"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(128, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 21)
        Me.imgAIDE.TabIndex = 28
        Me.imgAIDE.TabStop = False
        '
        'lblSML_mat
        '
        Me.lblSML_mat.AutoSize = True
        Me.lblSML_mat.BackColor = System.Drawing.Color.Transparent
        Me.lblSML_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSML_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSML_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSML_mat.Location = New System.Drawing.Point(8, 161)
        Me.lblSML_mat.Name = "lblSML_mat"
        Me.lblSML_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSML_mat.Size = New System.Drawing.Size(72, 14)
        Me.lblSML_mat.TabIndex = 13
        Me.lblSML_mat.Text = "#-897#''béton"
        '
        'lblBCH_lng
        '
        Me.lblBCH_lng.AutoSize = True
        Me.lblBCH_lng.BackColor = System.Drawing.Color.Transparent
        Me.lblBCH_lng.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBCH_lng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCH_lng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBCH_lng.Location = New System.Drawing.Point(8, 139)
        Me.lblBCH_lng.Name = "lblBCH_lng"
        Me.lblBCH_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBCH_lng.Size = New System.Drawing.Size(87, 14)
        Me.lblBCH_lng.TabIndex = 11
        Me.lblBCH_lng.Text = "#-654#''longueur"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(166, 139)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_2.TabIndex = 10
        Me._URTF_DIM_2.Text = "udim2"
        '
        'lblTIG_mat
        '
        Me.lblTIG_mat.AutoSize = True
        Me.lblTIG_mat.BackColor = System.Drawing.Color.Transparent
        Me.lblTIG_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTIG_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIG_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTIG_mat.Location = New System.Drawing.Point(8, 114)
        Me.lblTIG_mat.Name = "lblTIG_mat"
        Me.lblTIG_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTIG_mat.Size = New System.Drawing.Size(69, 14)
        Me.lblTIG_mat.TabIndex = 7
        Me.lblTIG_mat.Text = "#-925#''acier"
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(64, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(18, 25)
        Me.imgLOAD.TabIndex = 29
        Me.imgLOAD.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(0, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 21)
        Me.imgSAVE.TabIndex = 30
        Me.imgSAVE.TabStop = False
        '
        'lblTITRE
        '
        Me.lblTITRE.AutoSize = True
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(8, 32)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(63, 14)
        Me.lblTITRE.TabIndex = 4
        Me.lblTITRE.Text = "#-848#''titre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(78, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "#-477#''efforts"
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(88, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 21)
        Me.imgIMPR.TabIndex = 31
        Me.imgIMPR.TabStop = False
        '
        '_uRTF_EFP_1
        '
        Me._uRTF_EFP_1.AutoSize = True
        Me._uRTF_EFP_1.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_1, CType(1, Short))
        Me._uRTF_EFP_1.Location = New System.Drawing.Point(164, 241)
        Me._uRTF_EFP_1.Name = "_uRTF_EFP_1"
        Me._uRTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_1.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_1.TabIndex = 1
        Me._uRTF_EFP_1.Text = "uEFP1"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(26, 21)
        Me.imgQUITTER.TabIndex = 32
        Me.imgQUITTER.TabStop = False
        '
        'chk_UseFlangeForV2
        '
        Me.chk_UseFlangeForV2.AutoSize = True
        Me.chk_UseFlangeForV2.Location = New System.Drawing.Point(11, 266)
        Me.chk_UseFlangeForV2.Name = "chk_UseFlangeForV2"
        Me.chk_UseFlangeForV2.Size = New System.Drawing.Size(226, 18)
        Me.chk_UseFlangeForV2.TabIndex = 34
        Me.chk_UseFlangeForV2.Text = "utiliser l'épaisseur des ailes * fbc pour V2"
        Me.chk_UseFlangeForV2.UseVisualStyleBackColor = True
        '
        'cmb_Qview
        '
        Me.cmb_Qview.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Qview.FormattingEnabled = True
        Me.cmb_Qview.Location = New System.Drawing.Point(511, 3)
        Me.cmb_Qview.Name = "cmb_Qview"
        Me.cmb_Qview.Size = New System.Drawing.Size(107, 22)
        Me.cmb_Qview.TabIndex = 35
        '
        'BL96_VerifBCH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(963, 411)
        Me.Controls.Add(Me.cmb_Qview)
        Me.Controls.Add(Me.chk_UseFlangeForV2)
        Me.Controls.Add(Me.txtV2)
        Me.Controls.Add(Me.chk_BCH_tourner)
        Me.Controls.Add(Me.chk_Optim_SEC)
        Me.Controls.Add(Me.chk_Optim_LNG)
        Me.Controls.Add(Me.chk_Ed_Res2)
        Me.Controls.Add(Me.chk_Ed_Don2)
        Me.Controls.Add(Me.cmbSML_mat)
        Me.Controls.Add(Me.txtBCH_lng)
        Me.Controls.Add(Me.cmbBCH_MAT)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.txtV1)
        Me.Controls.Add(Me.ED_rtf)
        Me.Controls.Add(Me._uRTF_EFP_0)
        Me.Controls.Add(Me.lblV2)
        Me.Controls.Add(Me.lblV1)
        Me.Controls.Add(Me.cmdSECTION_BECHE)
        Me.Controls.Add(Me.imgSEC_BECHE_Moins)
        Me.Controls.Add(Me.imgSEC_BECHE_PLUS)
        Me.Controls.Add(Me.imgSEC_BECHE)
        Me.Controls.Add(Me.lblBCH_section)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.lblSML_mat)
        Me.Controls.Add(Me.lblBCH_lng)
        Me.Controls.Add(Me._URTF_DIM_2)
        Me.Controls.Add(Me.lblTIG_mat)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.lblTITRE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me._uRTF_EFP_1)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgNOTE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MinimizeBox = False
        Me.Name = "BL96_VerifBCH"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "VERIF_TIG"
        Me.Text = "#-449# 1 #111#''vérifier 1 bêche"
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSEC_BECHE_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSEC_BECHE_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSEC_BECHE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_UseFlangeForV2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_Qview As System.Windows.Forms.ComboBox
End Class
