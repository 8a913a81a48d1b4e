<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL93_VerifBOU
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        'This call is required by the Windows Form Designer.
		InitializeComponent()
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
    Public WithEvents cmbCALCUL As System.Windows.Forms.ComboBox
    Public WithEvents txtTITRE As System.Windows.Forms.TextBox
    Public WithEvents cmbNbPlanCIS As System.Windows.Forms.ComboBox
    Public WithEvents txtV As System.Windows.Forms.TextBox
    Public WithEvents txtN As System.Windows.Forms.TextBox
    Public WithEvents cmbClasseAttHR As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouFic As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouCls As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouDia As System.Windows.Forms.ComboBox
    Public WithEvents txtNUF As System.Windows.Forms.TextBox
    Public WithEvents chk_Filetage_NoCis As System.Windows.Forms.CheckBox
    Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
    Public WithEvents lblCALCUL As System.Windows.Forms.Label
    Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents lblTITRE As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents lblNbPlanCIS As System.Windows.Forms.Label
    Public WithEvents _uRTF_EFP_1 As System.Windows.Forms.Label
    Public WithEvents lblEffV As System.Windows.Forms.Label
    Public WithEvents _uRTF_EFP_0 As System.Windows.Forms.Label
    Public WithEvents lblEffN As System.Windows.Forms.Label
    Public WithEvents lblEff As System.Windows.Forms.Label
    Public WithEvents lblClasseAttHR As System.Windows.Forms.Label
    Public WithEvents lblBouFic As System.Windows.Forms.Label
    Public WithEvents lblBouCls As System.Windows.Forms.Label
    Public WithEvents lblBouDia As System.Windows.Forms.Label
    Public WithEvents lblNUF As System.Windows.Forms.Label
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents uRTF_EFP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.cmbCALCUL = New System.Windows.Forms.ComboBox
        Me.txtTITRE = New System.Windows.Forms.TextBox
        Me.cmbNbPlanCIS = New System.Windows.Forms.ComboBox
        Me.txtV = New System.Windows.Forms.TextBox
        Me.txtN = New System.Windows.Forms.TextBox
        Me.cmbClasseAttHR = New System.Windows.Forms.ComboBox
        Me.cmbBouFic = New System.Windows.Forms.ComboBox
        Me.cmbBouCls = New System.Windows.Forms.ComboBox
        Me.cmbBouDia = New System.Windows.Forms.ComboBox
        Me.txtNUF = New System.Windows.Forms.TextBox
        Me.chk_Filetage_NoCis = New System.Windows.Forms.CheckBox
        Me.ED_rtf = New System.Windows.Forms.RichTextBox
        Me.lblCALCUL = New System.Windows.Forms.Label
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.lblTITRE = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.lblNbPlanCIS = New System.Windows.Forms.Label
        Me._uRTF_EFP_1 = New System.Windows.Forms.Label
        Me.lblEffV = New System.Windows.Forms.Label
        Me._uRTF_EFP_0 = New System.Windows.Forms.Label
        Me.lblEffN = New System.Windows.Forms.Label
        Me.lblEff = New System.Windows.Forms.Label
        Me.lblClasseAttHR = New System.Windows.Forms.Label
        Me.lblBouFic = New System.Windows.Forms.Label
        Me.lblBouCls = New System.Windows.Forms.Label
        Me.lblBouDia = New System.Windows.Forms.Label
        Me.lblNUF = New System.Windows.Forms.Label
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.uRTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.upDown_BoltDiameter = New System.Windows.Forms.NumericUpDown
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDown_BoltDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(40, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 23)
        Me.imgNOTE.TabIndex = 31
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Notes: G=Editer, D=Imprimer")
        '
        'cmbCALCUL
        '
        Me.cmbCALCUL.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCALCUL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCALCUL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCALCUL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCALCUL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCALCUL.Location = New System.Drawing.Point(101, 78)
        Me.cmbCALCUL.Name = "cmbCALCUL"
        Me.cmbCALCUL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCALCUL.Size = New System.Drawing.Size(89, 22)
        Me.cmbCALCUL.TabIndex = 25
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(101, 31)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(144, 20)
        Me.txtTITRE.TabIndex = 24
        '
        'cmbNbPlanCIS
        '
        Me.cmbNbPlanCIS.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbPlanCIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbPlanCIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbPlanCIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbPlanCIS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbPlanCIS.Location = New System.Drawing.Point(101, 238)
        Me.cmbNbPlanCIS.Name = "cmbNbPlanCIS"
        Me.cmbNbPlanCIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbPlanCIS.Size = New System.Drawing.Size(41, 22)
        Me.cmbNbPlanCIS.TabIndex = 20
        '
        'txtV
        '
        Me.txtV.AcceptsReturn = True
        Me.txtV.BackColor = System.Drawing.SystemColors.Window
        Me.txtV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtV.Location = New System.Drawing.Point(101, 216)
        Me.txtV.MaxLength = 0
        Me.txtV.Name = "txtV"
        Me.txtV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV.Size = New System.Drawing.Size(49, 20)
        Me.txtV.TabIndex = 17
        Me.txtV.Text = "Text1"
        '
        'txtN
        '
        Me.txtN.AcceptsReturn = True
        Me.txtN.BackColor = System.Drawing.SystemColors.Window
        Me.txtN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN.Location = New System.Drawing.Point(101, 169)
        Me.txtN.MaxLength = 0
        Me.txtN.Name = "txtN"
        Me.txtN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtN.Size = New System.Drawing.Size(49, 20)
        Me.txtN.TabIndex = 14
        Me.txtN.Text = "Text1"
        '
        'cmbClasseAttHR
        '
        Me.cmbClasseAttHR.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbClasseAttHR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseAttHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseAttHR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbClasseAttHR.Location = New System.Drawing.Point(101, 295)
        Me.cmbClasseAttHR.Name = "cmbClasseAttHR"
        Me.cmbClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbClasseAttHR.Size = New System.Drawing.Size(89, 22)
        Me.cmbClasseAttHR.TabIndex = 10
        '
        'cmbBouFic
        '
        Me.cmbBouFic.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouFic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouFic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouFic.Location = New System.Drawing.Point(101, 53)
        Me.cmbBouFic.Name = "cmbBouFic"
        Me.cmbBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouFic.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouFic.TabIndex = 6
        '
        'cmbBouCls
        '
        Me.cmbBouCls.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouCls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouCls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouCls.Location = New System.Drawing.Point(101, 102)
        Me.cmbBouCls.Name = "cmbBouCls"
        Me.cmbBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouCls.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouCls.TabIndex = 5
        '
        'cmbBouDia
        '
        Me.cmbBouDia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouDia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouDia.Location = New System.Drawing.Point(101, 126)
        Me.cmbBouDia.Name = "cmbBouDia"
        Me.cmbBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouDia.Size = New System.Drawing.Size(73, 22)
        Me.cmbBouDia.TabIndex = 4
        '
        'txtNUF
        '
        Me.txtNUF.AcceptsReturn = True
        Me.txtNUF.BackColor = System.Drawing.SystemColors.Window
        Me.txtNUF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNUF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNUF.Location = New System.Drawing.Point(101, 320)
        Me.txtNUF.MaxLength = 0
        Me.txtNUF.Name = "txtNUF"
        Me.txtNUF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNUF.Size = New System.Drawing.Size(49, 20)
        Me.txtNUF.TabIndex = 2
        Me.txtNUF.Text = "Text1"
        '
        'chk_Filetage_NoCis
        '
        Me.chk_Filetage_NoCis.AutoSize = True
        Me.chk_Filetage_NoCis.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filetage_NoCis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Filetage_NoCis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Filetage_NoCis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Filetage_NoCis.Location = New System.Drawing.Point(8, 268)
        Me.chk_Filetage_NoCis.Name = "chk_Filetage_NoCis"
        Me.chk_Filetage_NoCis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Filetage_NoCis.Size = New System.Drawing.Size(131, 18)
        Me.chk_Filetage_NoCis.TabIndex = 0
        Me.chk_Filetage_NoCis.Text = "Filetages non cisaillés"
        Me.chk_Filetage_NoCis.UseVisualStyleBackColor = False
        '
        'ED_rtf
        '
        Me.ED_rtf.BackColor = System.Drawing.SystemColors.Window
        Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_rtf.Location = New System.Drawing.Point(248, 8)
        Me.ED_rtf.Name = "ED_rtf"
        Me.ED_rtf.ReadOnly = True
        Me.ED_rtf.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.ED_rtf.Size = New System.Drawing.Size(505, 361)
        Me.ED_rtf.TabIndex = 21
        Me.ED_rtf.Text = "Ed_rtf"
        '
        'lblCALCUL
        '
        Me.lblCALCUL.AutoSize = True
        Me.lblCALCUL.BackColor = System.Drawing.Color.Transparent
        Me.lblCALCUL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCALCUL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCALCUL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCALCUL.Location = New System.Drawing.Point(5, 81)
        Me.lblCALCUL.Name = "lblCALCUL"
        Me.lblCALCUL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCALCUL.Size = New System.Drawing.Size(88, 14)
        Me.lblCALCUL.TabIndex = 26
        Me.lblCALCUL.Text = "#-450#''optimiser"
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(64, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(27, 19)
        Me.imgLOAD.TabIndex = 27
        Me.imgLOAD.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(0, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 23)
        Me.imgSAVE.TabIndex = 28
        Me.imgSAVE.TabStop = False
        '
        'lblTITRE
        '
        Me.lblTITRE.AutoSize = True
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(5, 34)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(63, 14)
        Me.lblTITRE.TabIndex = 23
        Me.lblTITRE.Text = "#-848#''titre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "#-881#''effort"
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(88, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 23)
        Me.imgIMPR.TabIndex = 29
        Me.imgIMPR.TabStop = False
        '
        'lblNbPlanCIS
        '
        Me.lblNbPlanCIS.AutoSize = True
        Me.lblNbPlanCIS.BackColor = System.Drawing.Color.Transparent
        Me.lblNbPlanCIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNbPlanCIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbPlanCIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbPlanCIS.Location = New System.Drawing.Point(8, 241)
        Me.lblNbPlanCIS.Name = "lblNbPlanCIS"
        Me.lblNbPlanCIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNbPlanCIS.Size = New System.Drawing.Size(125, 14)
        Me.lblNbPlanCIS.TabIndex = 19
        Me.lblNbPlanCIS.Text = "#-880#''nombre de plans"
        '
        '_uRTF_EFP_1
        '
        Me._uRTF_EFP_1.AutoSize = True
        Me._uRTF_EFP_1.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_1, CType(1, Short))
        Me._uRTF_EFP_1.Location = New System.Drawing.Point(156, 219)
        Me._uRTF_EFP_1.Name = "_uRTF_EFP_1"
        Me._uRTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_1.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_1.TabIndex = 18
        Me._uRTF_EFP_1.Text = "uEFP1"
        '
        'lblEffV
        '
        Me.lblEffV.AutoSize = True
        Me.lblEffV.BackColor = System.Drawing.Color.Transparent
        Me.lblEffV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEffV.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEffV.Location = New System.Drawing.Point(5, 199)
        Me.lblEffV.Name = "lblEffV"
        Me.lblEffV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEffV.Size = New System.Drawing.Size(114, 14)
        Me.lblEffV.TabIndex = 16
        Me.lblEffV.Text = "#-877#''cisaillement"
        '
        '_uRTF_EFP_0
        '
        Me._uRTF_EFP_0.AutoSize = True
        Me._uRTF_EFP_0.BackColor = System.Drawing.Color.Transparent
        Me._uRTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._uRTF_EFP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._uRTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_EFP.SetIndex(Me._uRTF_EFP_0, CType(0, Short))
        Me._uRTF_EFP_0.Location = New System.Drawing.Point(156, 172)
        Me._uRTF_EFP_0.Name = "_uRTF_EFP_0"
        Me._uRTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._uRTF_EFP_0.Size = New System.Drawing.Size(37, 14)
        Me._uRTF_EFP_0.TabIndex = 15
        Me._uRTF_EFP_0.Text = "uEFP0"
        '
        'lblEffN
        '
        Me.lblEffN.AutoSize = True
        Me.lblEffN.BackColor = System.Drawing.Color.Transparent
        Me.lblEffN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEffN.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEffN.Location = New System.Drawing.Point(5, 153)
        Me.lblEffN.Name = "lblEffN"
        Me.lblEffN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEffN.Size = New System.Drawing.Size(91, 14)
        Me.lblEffN.TabIndex = 13
        Me.lblEffN.Text = "#-746#''Traction"
        '
        'lblEff
        '
        Me.lblEff.AutoSize = True
        Me.lblEff.BackColor = System.Drawing.Color.Transparent
        Me.lblEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEff.Location = New System.Drawing.Point(5, 172)
        Me.lblEff.Name = "lblEff"
        Me.lblEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEff.Size = New System.Drawing.Size(72, 14)
        Me.lblEff.TabIndex = 12
        Me.lblEff.Text = "#-881#''effort"
        '
        'lblClasseAttHR
        '
        Me.lblClasseAttHR.AutoSize = True
        Me.lblClasseAttHR.BackColor = System.Drawing.Color.Transparent
        Me.lblClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClasseAttHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseAttHR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClasseAttHR.Location = New System.Drawing.Point(5, 298)
        Me.lblClasseAttHR.Name = "lblClasseAttHR"
        Me.lblClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClasseAttHR.Size = New System.Drawing.Size(81, 14)
        Me.lblClasseAttHR.TabIndex = 11
        Me.lblClasseAttHR.Text = "#-388#''attache"
        '
        'lblBouFic
        '
        Me.lblBouFic.AutoSize = True
        Me.lblBouFic.BackColor = System.Drawing.Color.Transparent
        Me.lblBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouFic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouFic.Location = New System.Drawing.Point(5, 56)
        Me.lblBouFic.Name = "lblBouFic"
        Me.lblBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouFic.Size = New System.Drawing.Size(77, 14)
        Me.lblBouFic.TabIndex = 9
        Me.lblBouFic.Text = "#-695#''Fichier"
        '
        'lblBouCls
        '
        Me.lblBouCls.AutoSize = True
        Me.lblBouCls.BackColor = System.Drawing.Color.Transparent
        Me.lblBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouCls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouCls.Location = New System.Drawing.Point(5, 105)
        Me.lblBouCls.Name = "lblBouCls"
        Me.lblBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouCls.Size = New System.Drawing.Size(70, 14)
        Me.lblBouCls.TabIndex = 8
        Me.lblBouCls.Text = "#-615#''qualit"
        '
        'lblBouDia
        '
        Me.lblBouDia.AutoSize = True
        Me.lblBouDia.BackColor = System.Drawing.Color.Transparent
        Me.lblBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDia.Location = New System.Drawing.Point(5, 129)
        Me.lblBouDia.Name = "lblBouDia"
        Me.lblBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDia.Size = New System.Drawing.Size(86, 14)
        Me.lblBouDia.TabIndex = 7
        Me.lblBouDia.Text = "#-732#''diamètre"
        '
        'lblNUF
        '
        Me.lblNUF.AutoSize = True
        Me.lblNUF.BackColor = System.Drawing.Color.Transparent
        Me.lblNUF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNUF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNUF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNUF.Location = New System.Drawing.Point(5, 323)
        Me.lblNUF.Name = "lblNUF"
        Me.lblNUF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNUF.Size = New System.Drawing.Size(119, 14)
        Me.lblNUF.TabIndex = 1
        Me.lblNUF.Text = "#-882#''coef frottement"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(26, 23)
        Me.imgQUITTER.TabIndex = 30
        Me.imgQUITTER.TabStop = False
        '
        'upDown_BoltDiameter
        '
        Me.upDown_BoltDiameter.Location = New System.Drawing.Point(175, 127)
        Me.upDown_BoltDiameter.Name = "upDown_BoltDiameter"
        Me.upDown_BoltDiameter.Size = New System.Drawing.Size(17, 20)
        Me.upDown_BoltDiameter.TabIndex = 32
        '
        'BL93_VerifBOU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(758, 380)
        Me.Controls.Add(Me.upDown_BoltDiameter)
        Me.Controls.Add(Me.cmbCALCUL)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.cmbNbPlanCIS)
        Me.Controls.Add(Me.txtV)
        Me.Controls.Add(Me.txtN)
        Me.Controls.Add(Me.cmbClasseAttHR)
        Me.Controls.Add(Me.cmbBouFic)
        Me.Controls.Add(Me.cmbBouCls)
        Me.Controls.Add(Me.cmbBouDia)
        Me.Controls.Add(Me.txtNUF)
        Me.Controls.Add(Me.chk_Filetage_NoCis)
        Me.Controls.Add(Me.ED_rtf)
        Me.Controls.Add(Me.lblCALCUL)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.lblTITRE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.lblNbPlanCIS)
        Me.Controls.Add(Me._uRTF_EFP_1)
        Me.Controls.Add(Me.lblEffV)
        Me.Controls.Add(Me._uRTF_EFP_0)
        Me.Controls.Add(Me.lblEffN)
        Me.Controls.Add(Me.lblEff)
        Me.Controls.Add(Me.lblClasseAttHR)
        Me.Controls.Add(Me.lblBouFic)
        Me.Controls.Add(Me.lblBouCls)
        Me.Controls.Add(Me.lblBouDia)
        Me.Controls.Add(Me.lblNUF)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgNOTE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL93_VerifBOU"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "VERIF_BOU"
        Me.Text = "#-449# 1 #-612#''vérifier 1 boulon"
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uRTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDown_BoltDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents upDown_BoltDiameter As System.Windows.Forms.NumericUpDown
#End Region
End Class
