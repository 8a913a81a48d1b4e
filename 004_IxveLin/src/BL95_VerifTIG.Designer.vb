<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL95_VerifTIG
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtD1 As System.Windows.Forms.TextBox
	Public WithEvents chk_Ed_Res_Détails As System.Windows.Forms.CheckBox
	Public WithEvents chk_Ed_Don_Tig As System.Windows.Forms.CheckBox
	Public WithEvents chk_Ed_Don_BET As System.Windows.Forms.CheckBox
	Public WithEvents cmbSML_mat As System.Windows.Forms.ComboBox
	Public WithEvents txtTIG_H As System.Windows.Forms.TextBox
	Public WithEvents cmbCALCUL As System.Windows.Forms.ComboBox
	Public WithEvents txtEXC As System.Windows.Forms.TextBox
	Public WithEvents cmbTIG_ADHERENCE As System.Windows.Forms.ComboBox
	Public WithEvents cmbTIG_ModeFlexion As System.Windows.Forms.ComboBox
	Public WithEvents cmbTIG_CLS As System.Windows.Forms.ComboBox
	Public WithEvents cmbTIG_DIA As System.Windows.Forms.ComboBox
	Public WithEvents cmbTIG_TYP As System.Windows.Forms.ComboBox
	Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents txtV As System.Windows.Forms.TextBox
	Public WithEvents txtN As System.Windows.Forms.TextBox
	Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents _URTF_DIM_1 As System.Windows.Forms.Label
	Public WithEvents lblD1 As System.Windows.Forms.Label
	Public WithEvents lblSML_mat As System.Windows.Forms.Label
	Public WithEvents lblTIG_H As System.Windows.Forms.Label
	Public WithEvents _URTF_DIM_2 As System.Windows.Forms.Label
	Public WithEvents _URTF_DIM_0 As System.Windows.Forms.Label
	Public WithEvents lblEXC As System.Windows.Forms.Label
	Public WithEvents lblADHERENCE As System.Windows.Forms.Label
	Public WithEvents lblTIG_ModeFlexion As System.Windows.Forms.Label
	Public WithEvents lblTIG_mat As System.Windows.Forms.Label
	Public WithEvents lblTIG_dia As System.Windows.Forms.Label
	Public WithEvents lblTYPE As System.Windows.Forms.Label
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents _uRTF_EFP_1 As System.Windows.Forms.Label
	Public WithEvents lblEffV As System.Windows.Forms.Label
	Public WithEvents _uRTF_EFP_0 As System.Windows.Forms.Label
	Public WithEvents lblEffN As System.Windows.Forms.Label
	Public WithEvents lblEff As System.Windows.Forms.Label
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
	Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents uRTF_EFP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents upDown_BoltDiameter As System.Windows.Forms.NumericUpDown
#End Region
	'UPGRADE_NOTE: L'objet Me peut être initialisé sur lui-même pour accéder à ses membres par défaut. Cliquez pour obtenir plus d'informations.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgNOTE = New System.Windows.Forms.PictureBox()
        Me.txtD1 = New System.Windows.Forms.TextBox()
        Me.chk_Ed_Res_Détails = New System.Windows.Forms.CheckBox()
        Me.chk_Ed_Don_Tig = New System.Windows.Forms.CheckBox()
        Me.chk_Ed_Don_BET = New System.Windows.Forms.CheckBox()
        Me.cmbSML_mat = New System.Windows.Forms.ComboBox()
        Me.txtTIG_H = New System.Windows.Forms.TextBox()
        Me.cmbCALCUL = New System.Windows.Forms.ComboBox()
        Me.txtEXC = New System.Windows.Forms.TextBox()
        Me.cmbTIG_ADHERENCE = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_ModeFlexion = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_CLS = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_DIA = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_TYP = New System.Windows.Forms.ComboBox()
        Me.txtTITRE = New System.Windows.Forms.TextBox()
        Me.txtV = New System.Windows.Forms.TextBox()
        Me.txtN = New System.Windows.Forms.TextBox()
        Me.ED_rtf = New System.Windows.Forms.RichTextBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me._URTF_DIM_1 = New System.Windows.Forms.Label()
        Me.lblD1 = New System.Windows.Forms.Label()
        Me.lblSML_mat = New System.Windows.Forms.Label()
        Me.lblTIG_H = New System.Windows.Forms.Label()
        Me._URTF_DIM_2 = New System.Windows.Forms.Label()
        Me._URTF_DIM_0 = New System.Windows.Forms.Label()
        Me.lblEXC = New System.Windows.Forms.Label()
        Me.lblADHERENCE = New System.Windows.Forms.Label()
        Me.lblTIG_ModeFlexion = New System.Windows.Forms.Label()
        Me.lblTIG_mat = New System.Windows.Forms.Label()
        Me.lblTIG_dia = New System.Windows.Forms.Label()
        Me.lblTYPE = New System.Windows.Forms.Label()
        Me.imgLOAD = New System.Windows.Forms.PictureBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.lblTITRE = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me._uRTF_EFP_1 = New System.Windows.Forms.Label()
        Me.lblEffV = New System.Windows.Forms.Label()
        Me._uRTF_EFP_0 = New System.Windows.Forms.Label()
        Me.lblEffN = New System.Windows.Forms.Label()
        Me.lblEff = New System.Windows.Forms.Label()
        Me.imgQUITTER = New System.Windows.Forms.PictureBox()
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.uRTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.upDown_BoltDiameter = New System.Windows.Forms.NumericUpDown()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDown_BoltDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(40, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 21)
        Me.imgNOTE.TabIndex = 41
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Notes: G=Editer, D=Imprimer")
        '
        'txtD1
        '
        Me.txtD1.AcceptsReturn = True
        Me.txtD1.BackColor = System.Drawing.SystemColors.Window
        Me.txtD1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtD1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtD1.Location = New System.Drawing.Point(152, 232)
        Me.txtD1.MaxLength = 0
        Me.txtD1.Name = "txtD1"
        Me.txtD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtD1.Size = New System.Drawing.Size(49, 20)
        Me.txtD1.TabIndex = 35
        '
        'chk_Ed_Res_Détails
        '
        Me.chk_Ed_Res_Détails.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ed_Res_Détails.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Ed_Res_Détails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Ed_Res_Détails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Ed_Res_Détails.Location = New System.Drawing.Point(550, 12)
        Me.chk_Ed_Res_Détails.Name = "chk_Ed_Res_Détails"
        Me.chk_Ed_Res_Détails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Ed_Res_Détails.Size = New System.Drawing.Size(121, 17)
        Me.chk_Ed_Res_Détails.TabIndex = 33
        Me.chk_Ed_Res_Détails.Text = "Détails résultats"
        Me.chk_Ed_Res_Détails.UseVisualStyleBackColor = False
        '
        'chk_Ed_Don_Tig
        '
        Me.chk_Ed_Don_Tig.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ed_Don_Tig.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Ed_Don_Tig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Ed_Don_Tig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Ed_Don_Tig.Location = New System.Drawing.Point(389, 12)
        Me.chk_Ed_Don_Tig.Name = "chk_Ed_Don_Tig"
        Me.chk_Ed_Don_Tig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Ed_Don_Tig.Size = New System.Drawing.Size(121, 17)
        Me.chk_Ed_Don_Tig.TabIndex = 32
        Me.chk_Ed_Don_Tig.Text = "Données tige"
        Me.chk_Ed_Don_Tig.UseVisualStyleBackColor = False
        '
        'chk_Ed_Don_BET
        '
        Me.chk_Ed_Don_BET.BackColor = System.Drawing.Color.Transparent
        Me.chk_Ed_Don_BET.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Ed_Don_BET.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Ed_Don_BET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Ed_Don_BET.Location = New System.Drawing.Point(253, 2)
        Me.chk_Ed_Don_BET.Name = "chk_Ed_Don_BET"
        Me.chk_Ed_Don_BET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Ed_Don_BET.Size = New System.Drawing.Size(130, 38)
        Me.chk_Ed_Don_BET.TabIndex = 31
        Me.chk_Ed_Don_BET.Text = "Données #-897#''béton"
        Me.chk_Ed_Don_BET.UseVisualStyleBackColor = False
        '
        'cmbSML_mat
        '
        Me.cmbSML_mat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSML_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSML_mat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSML_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSML_mat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSML_mat.Location = New System.Drawing.Point(152, 204)
        Me.cmbSML_mat.Name = "cmbSML_mat"
        Me.cmbSML_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSML_mat.Size = New System.Drawing.Size(97, 22)
        Me.cmbSML_mat.TabIndex = 29
        '
        'txtTIG_H
        '
        Me.txtTIG_H.AcceptsReturn = True
        Me.txtTIG_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtTIG_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTIG_H.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTIG_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTIG_H.Location = New System.Drawing.Point(152, 178)
        Me.txtTIG_H.MaxLength = 0
        Me.txtTIG_H.Name = "txtTIG_H"
        Me.txtTIG_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTIG_H.Size = New System.Drawing.Size(49, 20)
        Me.txtTIG_H.TabIndex = 26
        Me.txtTIG_H.Text = "Text1"
        '
        'cmbCALCUL
        '
        Me.cmbCALCUL.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCALCUL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCALCUL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCALCUL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCALCUL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCALCUL.Location = New System.Drawing.Point(152, 0)
        Me.cmbCALCUL.Name = "cmbCALCUL"
        Me.cmbCALCUL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCALCUL.Size = New System.Drawing.Size(65, 22)
        Me.cmbCALCUL.TabIndex = 24
        Me.cmbCALCUL.Visible = False
        '
        'txtEXC
        '
        Me.txtEXC.AcceptsReturn = True
        Me.txtEXC.BackColor = System.Drawing.SystemColors.Window
        Me.txtEXC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEXC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEXC.Location = New System.Drawing.Point(152, 346)
        Me.txtEXC.MaxLength = 0
        Me.txtEXC.Name = "txtEXC"
        Me.txtEXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEXC.Size = New System.Drawing.Size(49, 20)
        Me.txtEXC.TabIndex = 22
        Me.txtEXC.Text = "Text1"
        '
        'cmbTIG_ADHERENCE
        '
        Me.cmbTIG_ADHERENCE.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTIG_ADHERENCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTIG_ADHERENCE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_ADHERENCE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTIG_ADHERENCE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTIG_ADHERENCE.Location = New System.Drawing.Point(152, 150)
        Me.cmbTIG_ADHERENCE.Name = "cmbTIG_ADHERENCE"
        Me.cmbTIG_ADHERENCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTIG_ADHERENCE.Size = New System.Drawing.Size(81, 22)
        Me.cmbTIG_ADHERENCE.TabIndex = 18
        '
        'cmbTIG_ModeFlexion
        '
        Me.cmbTIG_ModeFlexion.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTIG_ModeFlexion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTIG_ModeFlexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_ModeFlexion.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTIG_ModeFlexion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTIG_ModeFlexion.Location = New System.Drawing.Point(717, 7)
        Me.cmbTIG_ModeFlexion.Name = "cmbTIG_ModeFlexion"
        Me.cmbTIG_ModeFlexion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTIG_ModeFlexion.Size = New System.Drawing.Size(41, 22)
        Me.cmbTIG_ModeFlexion.TabIndex = 17
        Me.cmbTIG_ModeFlexion.Visible = False
        '
        'cmbTIG_CLS
        '
        Me.cmbTIG_CLS.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTIG_CLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTIG_CLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_CLS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTIG_CLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTIG_CLS.Location = New System.Drawing.Point(152, 122)
        Me.cmbTIG_CLS.Name = "cmbTIG_CLS"
        Me.cmbTIG_CLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTIG_CLS.Size = New System.Drawing.Size(81, 22)
        Me.cmbTIG_CLS.TabIndex = 13
        '
        'cmbTIG_DIA
        '
        Me.cmbTIG_DIA.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTIG_DIA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTIG_DIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_DIA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTIG_DIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTIG_DIA.Location = New System.Drawing.Point(152, 94)
        Me.cmbTIG_DIA.Name = "cmbTIG_DIA"
        Me.cmbTIG_DIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTIG_DIA.Size = New System.Drawing.Size(81, 22)
        Me.cmbTIG_DIA.TabIndex = 12
        '
        'cmbTIG_TYP
        '
        Me.cmbTIG_TYP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTIG_TYP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTIG_TYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_TYP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTIG_TYP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTIG_TYP.Location = New System.Drawing.Point(152, 66)
        Me.cmbTIG_TYP.Name = "cmbTIG_TYP"
        Me.cmbTIG_TYP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTIG_TYP.Size = New System.Drawing.Size(97, 22)
        Me.cmbTIG_TYP.TabIndex = 11
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(70, 40)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(177, 20)
        Me.txtTITRE.TabIndex = 10
        '
        'txtV
        '
        Me.txtV.AcceptsReturn = True
        Me.txtV.BackColor = System.Drawing.SystemColors.Window
        Me.txtV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtV.Location = New System.Drawing.Point(152, 306)
        Me.txtV.MaxLength = 0
        Me.txtV.Name = "txtV"
        Me.txtV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV.Size = New System.Drawing.Size(49, 20)
        Me.txtV.TabIndex = 5
        Me.txtV.Text = "Text1"
        '
        'txtN
        '
        Me.txtN.AcceptsReturn = True
        Me.txtN.BackColor = System.Drawing.SystemColors.Window
        Me.txtN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN.Location = New System.Drawing.Point(152, 268)
        Me.txtN.MaxLength = 0
        Me.txtN.Name = "txtN"
        Me.txtN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtN.Size = New System.Drawing.Size(49, 20)
        Me.txtN.TabIndex = 2
        Me.txtN.Text = "Text1"
        '
        'ED_rtf
        '
        Me.ED_rtf.BackColor = System.Drawing.SystemColors.Window
        Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_rtf.Location = New System.Drawing.Point(253, 40)
        Me.ED_rtf.Name = "ED_rtf"
        Me.ED_rtf.ReadOnly = True
        Me.ED_rtf.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.ED_rtf.Size = New System.Drawing.Size(505, 360)
        Me.ED_rtf.TabIndex = 7
        Me.ED_rtf.Text = "Ed_rtf"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(128, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(18, 21)
        Me.imgAIDE.TabIndex = 36
        Me.imgAIDE.TabStop = False
        '
        '_URTF_DIM_1
        '
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(212, 235)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_1.TabIndex = 36
        Me._URTF_DIM_1.Text = "udim1"
        '
        'lblD1
        '
        Me.lblD1.AutoSize = True
        Me.lblD1.BackColor = System.Drawing.Color.Transparent
        Me.lblD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblD1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblD1.Location = New System.Drawing.Point(5, 232)
        Me.lblD1.Name = "lblD1"
        Me.lblD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblD1.Size = New System.Drawing.Size(69, 14)
        Me.lblD1.TabIndex = 34
        Me.lblD1.Text = "distance mini"
        '
        'lblSML_mat
        '
        Me.lblSML_mat.AutoSize = True
        Me.lblSML_mat.BackColor = System.Drawing.Color.Transparent
        Me.lblSML_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSML_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSML_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSML_mat.Location = New System.Drawing.Point(5, 207)
        Me.lblSML_mat.Name = "lblSML_mat"
        Me.lblSML_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSML_mat.Size = New System.Drawing.Size(72, 14)
        Me.lblSML_mat.TabIndex = 30
        Me.lblSML_mat.Text = "#-897#''béton"
        '
        'lblTIG_H
        '
        Me.lblTIG_H.AutoSize = True
        Me.lblTIG_H.BackColor = System.Drawing.Color.Transparent
        Me.lblTIG_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTIG_H.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIG_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTIG_H.Location = New System.Drawing.Point(5, 181)
        Me.lblTIG_H.Name = "lblTIG_H"
        Me.lblTIG_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTIG_H.Size = New System.Drawing.Size(161, 14)
        Me.lblTIG_H.TabIndex = 28
        Me.lblTIG_H.Text = "#114#(H)''profondeur d'ancrage"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(214, 181)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_2.TabIndex = 27
        Me._URTF_DIM_2.Text = "udim2"
        '
        '_URTF_DIM_0
        '
        Me._URTF_DIM_0.AutoSize = True
        Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me._URTF_DIM_0.Location = New System.Drawing.Point(212, 349)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_0.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_0.TabIndex = 23
        Me._URTF_DIM_0.Text = "udim0"
        '
        'lblEXC
        '
        Me.lblEXC.AutoSize = True
        Me.lblEXC.BackColor = System.Drawing.Color.Transparent
        Me.lblEXC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEXC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEXC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEXC.Location = New System.Drawing.Point(8, 349)
        Me.lblEXC.Name = "lblEXC"
        Me.lblEXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEXC.Size = New System.Drawing.Size(99, 14)
        Me.lblEXC.TabIndex = 21
        Me.lblEXC.Text = "#-670#''épaisseurs"
        '
        'lblADHERENCE
        '
        Me.lblADHERENCE.AutoSize = True
        Me.lblADHERENCE.BackColor = System.Drawing.Color.Transparent
        Me.lblADHERENCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblADHERENCE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADHERENCE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblADHERENCE.Location = New System.Drawing.Point(5, 153)
        Me.lblADHERENCE.Name = "lblADHERENCE"
        Me.lblADHERENCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblADHERENCE.Size = New System.Drawing.Size(123, 14)
        Me.lblADHERENCE.TabIndex = 20
        Me.lblADHERENCE.Text = "#-903#''Coef adhérence"
        '
        'lblTIG_ModeFlexion
        '
        Me.lblTIG_ModeFlexion.AutoSize = True
        Me.lblTIG_ModeFlexion.BackColor = System.Drawing.Color.Transparent
        Me.lblTIG_ModeFlexion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTIG_ModeFlexion.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIG_ModeFlexion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTIG_ModeFlexion.Location = New System.Drawing.Point(8, 328)
        Me.lblTIG_ModeFlexion.Name = "lblTIG_ModeFlexion"
        Me.lblTIG_ModeFlexion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTIG_ModeFlexion.Size = New System.Drawing.Size(86, 14)
        Me.lblTIG_ModeFlexion.TabIndex = 19
        Me.lblTIG_ModeFlexion.Text = "#-923#''Flexion"
        '
        'lblTIG_mat
        '
        Me.lblTIG_mat.AutoSize = True
        Me.lblTIG_mat.BackColor = System.Drawing.Color.Transparent
        Me.lblTIG_mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTIG_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIG_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTIG_mat.Location = New System.Drawing.Point(5, 125)
        Me.lblTIG_mat.Name = "lblTIG_mat"
        Me.lblTIG_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTIG_mat.Size = New System.Drawing.Size(76, 14)
        Me.lblTIG_mat.TabIndex = 16
        Me.lblTIG_mat.Text = "#-615#''qualité"
        '
        'lblTIG_dia
        '
        Me.lblTIG_dia.AutoSize = True
        Me.lblTIG_dia.BackColor = System.Drawing.Color.Transparent
        Me.lblTIG_dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTIG_dia.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIG_dia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTIG_dia.Location = New System.Drawing.Point(5, 97)
        Me.lblTIG_dia.Name = "lblTIG_dia"
        Me.lblTIG_dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTIG_dia.Size = New System.Drawing.Size(103, 14)
        Me.lblTIG_dia.TabIndex = 15
        Me.lblTIG_dia.Text = "#-732# (d)''diamètre"
        '
        'lblTYPE
        '
        Me.lblTYPE.AutoSize = True
        Me.lblTYPE.BackColor = System.Drawing.Color.Transparent
        Me.lblTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTYPE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTYPE.Location = New System.Drawing.Point(5, 69)
        Me.lblTYPE.Name = "lblTYPE"
        Me.lblTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTYPE.Size = New System.Drawing.Size(66, 14)
        Me.lblTYPE.TabIndex = 14
        Me.lblTYPE.Text = "#-632#''type"
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(64, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(18, 22)
        Me.imgLOAD.TabIndex = 37
        Me.imgLOAD.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(0, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 21)
        Me.imgSAVE.TabIndex = 38
        Me.imgSAVE.TabStop = False
        '
        'lblTITRE
        '
        Me.lblTITRE.AutoSize = True
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(5, 43)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(63, 14)
        Me.lblTITRE.TabIndex = 9
        Me.lblTITRE.Text = "#-848#''titre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "#-881#''effort"
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(88, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(20, 21)
        Me.imgIMPR.TabIndex = 39
        Me.imgIMPR.TabStop = False
        '
        '_uRTF_EFP_1
        '
        Me._uRTF_EFP_1.AutoSize = True
        Me._uRTF_EFP_1.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_1, CType(1, Short))
        Me._uRTF_EFP_1.Location = New System.Drawing.Point(210, 309)
        Me._uRTF_EFP_1.Name = "_uRTF_EFP_1"
        Me._uRTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_1.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_1.TabIndex = 6
        Me._uRTF_EFP_1.Text = "uEFP1"
        '
        'lblEffV
        '
        Me.lblEffV.AutoSize = True
        Me.lblEffV.BackColor = System.Drawing.Color.Transparent
        Me.lblEffV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEffV.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEffV.Location = New System.Drawing.Point(5, 291)
        Me.lblEffV.Name = "lblEffV"
        Me.lblEffV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEffV.Size = New System.Drawing.Size(114, 14)
        Me.lblEffV.TabIndex = 4
        Me.lblEffV.Text = "#-877#''cisaillement"
        '
        '_uRTF_EFP_0
        '
        Me._uRTF_EFP_0.AutoSize = True
        Me._uRTF_EFP_0.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_0, CType(0, Short))
        Me._uRTF_EFP_0.Location = New System.Drawing.Point(210, 271)
        Me._uRTF_EFP_0.Name = "_uRTF_EFP_0"
        Me._uRTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_0.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_0.TabIndex = 3
        Me._uRTF_EFP_0.Text = "uEFP0"
        '
        'lblEffN
        '
        Me.lblEffN.AutoSize = True
        Me.lblEffN.BackColor = System.Drawing.Color.Transparent
        Me.lblEffN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEffN.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEffN.Location = New System.Drawing.Point(5, 254)
        Me.lblEffN.Name = "lblEffN"
        Me.lblEffN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEffN.Size = New System.Drawing.Size(92, 14)
        Me.lblEffN.TabIndex = 1
        Me.lblEffN.Text = "#-746#''Traction"
        '
        'lblEff
        '
        Me.lblEff.AutoSize = True
        Me.lblEff.BackColor = System.Drawing.Color.Transparent
        Me.lblEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEff.Location = New System.Drawing.Point(8, 271)
        Me.lblEff.Name = "lblEff"
        Me.lblEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEff.Size = New System.Drawing.Size(72, 14)
        Me.lblEff.TabIndex = 0
        Me.lblEff.Text = "#-881#''effort"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(26, 21)
        Me.imgQUITTER.TabIndex = 40
        Me.imgQUITTER.TabStop = False
        '
        'upDown_BoltDiameter
        '
        Me.upDown_BoltDiameter.Location = New System.Drawing.Point(232, 95)
        Me.upDown_BoltDiameter.Name = "upDown_BoltDiameter"
        Me.upDown_BoltDiameter.Size = New System.Drawing.Size(17, 20)
        Me.upDown_BoltDiameter.TabIndex = 42
        '
        'BL95_VerifTIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(766, 411)
        Me.Controls.Add(Me.upDown_BoltDiameter)
        Me.Controls.Add(Me.txtD1)
        Me.Controls.Add(Me.chk_Ed_Res_Détails)
        Me.Controls.Add(Me.chk_Ed_Don_Tig)
        Me.Controls.Add(Me.chk_Ed_Don_BET)
        Me.Controls.Add(Me.cmbSML_mat)
        Me.Controls.Add(Me.txtTIG_H)
        Me.Controls.Add(Me.cmbCALCUL)
        Me.Controls.Add(Me.txtEXC)
        Me.Controls.Add(Me.cmbTIG_ADHERENCE)
        Me.Controls.Add(Me.cmbTIG_ModeFlexion)
        Me.Controls.Add(Me.cmbTIG_CLS)
        Me.Controls.Add(Me.cmbTIG_DIA)
        Me.Controls.Add(Me.cmbTIG_TYP)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.txtV)
        Me.Controls.Add(Me.txtN)
        Me.Controls.Add(Me.ED_rtf)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me._URTF_DIM_1)
        Me.Controls.Add(Me.lblD1)
        Me.Controls.Add(Me.lblSML_mat)
        Me.Controls.Add(Me.lblTIG_H)
        Me.Controls.Add(Me._URTF_DIM_2)
        Me.Controls.Add(Me._URTF_DIM_0)
        Me.Controls.Add(Me.lblEXC)
        Me.Controls.Add(Me.lblADHERENCE)
        Me.Controls.Add(Me.lblTIG_ModeFlexion)
        Me.Controls.Add(Me.lblTIG_mat)
        Me.Controls.Add(Me.lblTIG_dia)
        Me.Controls.Add(Me.lblTYPE)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.lblTITRE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me._uRTF_EFP_1)
        Me.Controls.Add(Me.lblEffV)
        Me.Controls.Add(Me._uRTF_EFP_0)
        Me.Controls.Add(Me.lblEffN)
        Me.Controls.Add(Me.lblEff)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgNOTE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL95_VerifTIG"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "VERIF_TIG"
        Me.Text = "#-449# 1 #56#''vérifier 1 tige d'ancrage"
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDown_BoltDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
