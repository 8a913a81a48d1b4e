<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL94_PLAQ_PRS
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
    Public WithEvents txtPRS As System.Windows.Forms.TextBox
    Public WithEvents cmbCALCUL As System.Windows.Forms.ComboBox
    Public WithEvents imgcmb As AxMSComctlLib.AxImageCombo
    Public WithEvents chk_ksi As System.Windows.Forms.CheckBox
    Public WithEvents txtC As System.Windows.Forms.TextBox
    Public WithEvents cmbMAT As System.Windows.Forms.ComboBox
    Public WithEvents txtT As System.Windows.Forms.TextBox
    Public WithEvents txtB As System.Windows.Forms.TextBox
    Public WithEvents txtA As System.Windows.Forms.TextBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents _urtf_prs_1 As System.Windows.Forms.Label
    Public WithEvents txtSIG As System.Windows.Forms.Label
    Public WithEvents lblSIG As System.Windows.Forms.Label
    Public WithEvents _urtf_prs_0 As System.Windows.Forms.Label
    Public WithEvents lblPRS As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_4 As System.Windows.Forms.Label
    Public WithEvents txtTmin As System.Windows.Forms.Label
    Public WithEvents lblTmin As System.Windows.Forms.Label
    Public WithEvents _urtf_efp_1 As System.Windows.Forms.Label
    Public WithEvents txtFmax As System.Windows.Forms.Label
    Public WithEvents lblFmax As System.Windows.Forms.Label
    Public WithEvents lblQ As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_2 As System.Windows.Forms.Label
    Public WithEvents lblC As System.Windows.Forms.Label
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents msg As System.Windows.Forms.Label
    Public WithEvents _urtf_prs_2 As System.Windows.Forms.Label
    Public WithEvents txtPMAX As System.Windows.Forms.Label
    Public WithEvents lblPMAX As System.Windows.Forms.Label
    Public WithEvents _urtf_efp_0 As System.Windows.Forms.Label
    Public WithEvents lblMAT As System.Windows.Forms.Label
    Public WithEvents txtMmax As System.Windows.Forms.Label
    Public WithEvents lblMmax As System.Windows.Forms.Label
    Public WithEvents txtQ As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_3 As System.Windows.Forms.Label
    Public WithEvents lblT As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_1 As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_0 As System.Windows.Forms.Label
    Public WithEvents lblB As System.Windows.Forms.Label
    Public WithEvents lblA As System.Windows.Forms.Label
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents urtf_efp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents urtf_prs As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BL94_PLAQ_PRS))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTmin = New System.Windows.Forms.Label
        Me.lblTmin = New System.Windows.Forms.Label
        Me.txtFmax = New System.Windows.Forms.Label
        Me.lblFmax = New System.Windows.Forms.Label
        Me.lblQ = New System.Windows.Forms.Label
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.txtPMAX = New System.Windows.Forms.Label
        Me.lblPMAX = New System.Windows.Forms.Label
        Me.txtMmax = New System.Windows.Forms.Label
        Me.lblMmax = New System.Windows.Forms.Label
        Me.txtQ = New System.Windows.Forms.Label
        Me.txtPRS = New System.Windows.Forms.TextBox
        Me.cmbCALCUL = New System.Windows.Forms.ComboBox
        Me.imgcmb = New AxMSComctlLib.AxImageCombo
        Me.chk_ksi = New System.Windows.Forms.CheckBox
        Me.txtC = New System.Windows.Forms.TextBox
        Me.cmbMAT = New System.Windows.Forms.ComboBox
        Me.txtT = New System.Windows.Forms.TextBox
        Me.txtB = New System.Windows.Forms.TextBox
        Me.txtA = New System.Windows.Forms.TextBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me._urtf_prs_1 = New System.Windows.Forms.Label
        Me.txtSIG = New System.Windows.Forms.Label
        Me.lblSIG = New System.Windows.Forms.Label
        Me._urtf_prs_0 = New System.Windows.Forms.Label
        Me.lblPRS = New System.Windows.Forms.Label
        Me._urtf_dim_4 = New System.Windows.Forms.Label
        Me._urtf_efp_1 = New System.Windows.Forms.Label
        Me._urtf_dim_2 = New System.Windows.Forms.Label
        Me.lblC = New System.Windows.Forms.Label
        Me.msg = New System.Windows.Forms.Label
        Me._urtf_prs_2 = New System.Windows.Forms.Label
        Me._urtf_efp_0 = New System.Windows.Forms.Label
        Me.lblMAT = New System.Windows.Forms.Label
        Me._urtf_dim_3 = New System.Windows.Forms.Label
        Me.lblT = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me._urtf_dim_1 = New System.Windows.Forms.Label
        Me._urtf_dim_0 = New System.Windows.Forms.Label
        Me.lblB = New System.Windows.Forms.Label
        Me.lblA = New System.Windows.Forms.Label
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.urtf_dim = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.urtf_efp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.urtf_prs = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.imglst = New AxMSComctlLib.AxImageList
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgcmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_efp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imglst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.txtTmin.BackColor = System.Drawing.Color.Transparent
        Me.txtTmin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTmin.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtTmin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTmin.Location = New System.Drawing.Point(373, 140)
        Me.txtTmin.Name = "txtTmin"
        Me.txtTmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTmin.Size = New System.Drawing.Size(57, 17)
        Me.txtTmin.TabIndex = 31
        Me.txtTmin.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.txtTmin, "épaisseur minimum")
        Me.lblTmin.AutoSize = True
        Me.lblTmin.BackColor = System.Drawing.Color.Transparent
        Me.lblTmin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTmin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTmin.Location = New System.Drawing.Point(324, 141)
        Me.lblTmin.Name = "lblTmin"
        Me.lblTmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTmin.Size = New System.Drawing.Size(35, 14)
        Me.lblTmin.TabIndex = 30
        Me.lblTmin.Text = "Emin="
        Me.ToolTip1.SetToolTip(Me.lblTmin, "épaisseur minimum")
        Me.txtFmax.BackColor = System.Drawing.Color.Transparent
        Me.txtFmax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtFmax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFmax.Location = New System.Drawing.Point(373, 120)
        Me.txtFmax.Name = "txtFmax"
        Me.txtFmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFmax.Size = New System.Drawing.Size(57, 17)
        Me.txtFmax.TabIndex = 26
        Me.txtFmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.txtFmax, "effort maximum équivalent")
        Me.lblFmax.AutoSize = True
        Me.lblFmax.BackColor = System.Drawing.Color.Transparent
        Me.lblFmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFmax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFmax.Location = New System.Drawing.Point(324, 120)
        Me.lblFmax.Name = "lblFmax"
        Me.lblFmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFmax.Size = New System.Drawing.Size(39, 14)
        Me.lblFmax.TabIndex = 25
        Me.lblFmax.Text = "Fmax="
        Me.ToolTip1.SetToolTip(Me.lblFmax, "effort maximum équivalent")
        Me.lblQ.AutoSize = True
        Me.lblQ.BackColor = System.Drawing.Color.Transparent
        Me.lblQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQ.Location = New System.Drawing.Point(324, 60)
        Me.lblQ.Name = "lblQ"
        Me.lblQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQ.Size = New System.Drawing.Size(35, 14)
        Me.lblQ.TabIndex = 24
        Me.lblQ.Text = "coef="
        Me.ToolTip1.SetToolTip(Me.lblQ, "coefficient lu dans abaque")
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(40, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 39
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Notes: G=Editer, D=Imprimer")
        Me.txtPMAX.BackColor = System.Drawing.Color.Transparent
        Me.txtPMAX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPMAX.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPMAX.Location = New System.Drawing.Point(373, 100)
        Me.txtPMAX.Name = "txtPMAX"
        Me.txtPMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPMAX.Size = New System.Drawing.Size(57, 17)
        Me.txtPMAX.TabIndex = 17
        Me.txtPMAX.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.txtPMAX, "pression maximum sous plaque")
        Me.lblPMAX.AutoSize = True
        Me.lblPMAX.BackColor = System.Drawing.Color.Transparent
        Me.lblPMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPMAX.Location = New System.Drawing.Point(324, 100)
        Me.lblPMAX.Name = "lblPMAX"
        Me.lblPMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPMAX.Size = New System.Drawing.Size(39, 14)
        Me.lblPMAX.TabIndex = 16
        Me.lblPMAX.Text = "Pmax="
        Me.ToolTip1.SetToolTip(Me.lblPMAX, "pression maximum sous plaque")
        Me.txtMmax.BackColor = System.Drawing.Color.Transparent
        Me.txtMmax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMmax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMmax.Location = New System.Drawing.Point(373, 80)
        Me.txtMmax.Name = "txtMmax"
        Me.txtMmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMmax.Size = New System.Drawing.Size(57, 17)
        Me.txtMmax.TabIndex = 12
        Me.txtMmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.txtMmax, "moment limite par unité de long de la plaque")
        Me.lblMmax.AutoSize = True
        Me.lblMmax.BackColor = System.Drawing.Color.Transparent
        Me.lblMmax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMmax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMmax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMmax.Location = New System.Drawing.Point(324, 80)
        Me.lblMmax.Name = "lblMmax"
        Me.lblMmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMmax.Size = New System.Drawing.Size(52, 14)
        Me.lblMmax.TabIndex = 11
        Me.lblMmax.Text = "Madm/m="
        Me.ToolTip1.SetToolTip(Me.lblMmax, "moment limite par unité de long de la plaque")
        Me.txtQ.BackColor = System.Drawing.Color.Transparent
        Me.txtQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQ.Location = New System.Drawing.Point(373, 59)
        Me.txtQ.Name = "txtQ"
        Me.txtQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQ.Size = New System.Drawing.Size(57, 17)
        Me.txtQ.TabIndex = 10
        Me.txtQ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.txtQ, "coefficient lu dans abaque")
        Me.txtPRS.AcceptsReturn = True
        Me.txtPRS.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPRS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPRS.Location = New System.Drawing.Point(225, 163)
        Me.txtPRS.MaxLength = 0
        Me.txtPRS.Name = "txtPRS"
        Me.txtPRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPRS.Size = New System.Drawing.Size(41, 20)
        Me.txtPRS.TabIndex = 34
        Me.txtPRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cmbCALCUL.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCALCUL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCALCUL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCALCUL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCALCUL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCALCUL.Location = New System.Drawing.Point(8, 32)
        Me.cmbCALCUL.Name = "cmbCALCUL"
        Me.cmbCALCUL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCALCUL.Size = New System.Drawing.Size(257, 22)
        Me.cmbCALCUL.TabIndex = 29
        Me.imgcmb.Location = New System.Drawing.Point(8, 56)
        Me.imgcmb.Name = "imgcmb"
        Me.imgcmb.OcxState = CType(resources.GetObject("imgcmb.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imgcmb.Size = New System.Drawing.Size(137, 23)
        Me.imgcmb.TabIndex = 28
        Me.chk_ksi.BackColor = System.Drawing.Color.Transparent
        Me.chk_ksi.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_ksi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ksi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ksi.Location = New System.Drawing.Point(154, 217)
        Me.chk_ksi.Name = "chk_ksi"
        Me.chk_ksi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ksi.Size = New System.Drawing.Size(154, 24)
        Me.chk_ksi.TabIndex = 23
        Me.chk_ksi.Text = "#68#''adaptation plastique"
        Me.chk_ksi.UseVisualStyleBackColor = False
        Me.txtC.AcceptsReturn = True
        Me.txtC.BackColor = System.Drawing.SystemColors.Window
        Me.txtC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtC.Location = New System.Drawing.Point(225, 111)
        Me.txtC.MaxLength = 0
        Me.txtC.Name = "txtC"
        Me.txtC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtC.Size = New System.Drawing.Size(41, 20)
        Me.txtC.TabIndex = 21
        Me.txtC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cmbMAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMAT.Location = New System.Drawing.Point(225, 189)
        Me.cmbMAT.Name = "cmbMAT"
        Me.cmbMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMAT.Size = New System.Drawing.Size(81, 22)
        Me.cmbMAT.TabIndex = 14
        Me.txtT.AcceptsReturn = True
        Me.txtT.BackColor = System.Drawing.SystemColors.Window
        Me.txtT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT.Location = New System.Drawing.Point(225, 137)
        Me.txtT.MaxLength = 0
        Me.txtT.Name = "txtT"
        Me.txtT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT.Size = New System.Drawing.Size(41, 20)
        Me.txtT.TabIndex = 8
        Me.txtT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtB.AcceptsReturn = True
        Me.txtB.BackColor = System.Drawing.SystemColors.Window
        Me.txtB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtB.Location = New System.Drawing.Point(225, 85)
        Me.txtB.MaxLength = 0
        Me.txtB.Name = "txtB"
        Me.txtB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB.Size = New System.Drawing.Size(41, 20)
        Me.txtB.TabIndex = 3
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtA.AcceptsReturn = True
        Me.txtA.BackColor = System.Drawing.SystemColors.Window
        Me.txtA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtA.Location = New System.Drawing.Point(225, 59)
        Me.txtA.MaxLength = 0
        Me.txtA.Name = "txtA"
        Me.txtA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtA.Size = New System.Drawing.Size(41, 20)
        Me.txtA.TabIndex = 0
        Me.txtA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(72, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 35
        Me.imgAIDE.TabStop = False
        Me._urtf_prs_1.AutoSize = True
        Me._urtf_prs_1.BackColor = System.Drawing.Color.Transparent
        Me._urtf_prs_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_prs_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_prs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_prs.SetIndex(Me._urtf_prs_1, CType(1, Short))
        Me._urtf_prs_1.Location = New System.Drawing.Point(436, 195)
        Me._urtf_prs_1.Name = "_urtf_prs_1"
        Me._urtf_prs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_prs_1.Size = New System.Drawing.Size(30, 14)
        Me._urtf_prs_1.TabIndex = 38
        Me._urtf_prs_1.Text = "Uprs"
        Me.txtSIG.BackColor = System.Drawing.Color.Transparent
        Me.txtSIG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSIG.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSIG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSIG.Location = New System.Drawing.Point(373, 194)
        Me.txtSIG.Name = "txtSIG"
        Me.txtSIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSIG.Size = New System.Drawing.Size(57, 17)
        Me.txtSIG.TabIndex = 37
        Me.txtSIG.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSIG.AutoSize = True
        Me.lblSIG.BackColor = System.Drawing.Color.Transparent
        Me.lblSIG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSIG.Location = New System.Drawing.Point(320, 195)
        Me.lblSIG.Name = "lblSIG"
        Me.lblSIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSIG.Size = New System.Drawing.Size(93, 14)
        Me.lblSIG.TabIndex = 36
        Me.lblSIG.Text = "#-744#''contrainte"
        Me._urtf_prs_0.AutoSize = True
        Me._urtf_prs_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_prs_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_prs_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_prs_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_prs.SetIndex(Me._urtf_prs_0, CType(0, Short))
        Me._urtf_prs_0.Location = New System.Drawing.Point(272, 166)
        Me._urtf_prs_0.Name = "_urtf_prs_0"
        Me._urtf_prs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_prs_0.Size = New System.Drawing.Size(35, 14)
        Me._urtf_prs_0.TabIndex = 35
        Me._urtf_prs_0.Text = "uprs0"
        Me.lblPRS.AutoSize = True
        Me.lblPRS.BackColor = System.Drawing.Color.Transparent
        Me.lblPRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPRS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPRS.Location = New System.Drawing.Point(151, 166)
        Me.lblPRS.Name = "lblPRS"
        Me.lblPRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPRS.Size = New System.Drawing.Size(96, 14)
        Me.lblPRS.TabIndex = 33
        Me.lblPRS.Text = "#-929# p''pression"
        Me._urtf_dim_4.AutoSize = True
        Me._urtf_dim_4.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_4, CType(4, Short))
        Me._urtf_dim_4.Location = New System.Drawing.Point(436, 141)
        Me._urtf_dim_4.Name = "_urtf_dim_4"
        Me._urtf_dim_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_4.Size = New System.Drawing.Size(35, 14)
        Me._urtf_dim_4.TabIndex = 32
        Me._urtf_dim_4.Text = "udim4"
        Me._urtf_efp_1.AutoSize = True
        Me._urtf_efp_1.BackColor = System.Drawing.Color.Transparent
        Me._urtf_efp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_efp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_efp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_efp.SetIndex(Me._urtf_efp_1, CType(1, Short))
        Me._urtf_efp_1.Location = New System.Drawing.Point(436, 120)
        Me._urtf_efp_1.Name = "_urtf_efp_1"
        Me._urtf_efp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_efp_1.Size = New System.Drawing.Size(35, 14)
        Me._urtf_efp_1.TabIndex = 27
        Me._urtf_efp_1.Text = "uefp1"
        Me._urtf_dim_2.AutoSize = True
        Me._urtf_dim_2.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_2, CType(2, Short))
        Me._urtf_dim_2.Location = New System.Drawing.Point(272, 112)
        Me._urtf_dim_2.Name = "_urtf_dim_2"
        Me._urtf_dim_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_2.Size = New System.Drawing.Size(35, 14)
        Me._urtf_dim_2.TabIndex = 22
        Me._urtf_dim_2.Text = "udim2"
        Me.lblC.AutoSize = True
        Me.lblC.BackColor = System.Drawing.Color.Transparent
        Me.lblC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblC.Location = New System.Drawing.Point(151, 114)
        Me.lblC.Name = "lblC"
        Me.lblC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC.Size = New System.Drawing.Size(88, 14)
        Me.lblC.TabIndex = 20
        Me.lblC.Text = "#-928# c''débord"
        Me.msg.AutoSize = True
        Me.msg.BackColor = System.Drawing.Color.Transparent
        Me.msg.Cursor = System.Windows.Forms.Cursors.Default
        Me.msg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.msg.Location = New System.Drawing.Point(324, 221)
        Me.msg.Name = "msg"
        Me.msg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msg.Size = New System.Drawing.Size(55, 14)
        Me.msg.TabIndex = 19
        Me.msg.Text = "xxxxxxxx"
        Me._urtf_prs_2.AutoSize = True
        Me._urtf_prs_2.BackColor = System.Drawing.Color.Transparent
        Me._urtf_prs_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_prs_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_prs_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_prs.SetIndex(Me._urtf_prs_2, CType(2, Short))
        Me._urtf_prs_2.Location = New System.Drawing.Point(436, 100)
        Me._urtf_prs_2.Name = "_urtf_prs_2"
        Me._urtf_prs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_prs_2.Size = New System.Drawing.Size(30, 14)
        Me._urtf_prs_2.TabIndex = 18
        Me._urtf_prs_2.Text = "Uprs"
        Me._urtf_efp_0.AutoSize = True
        Me._urtf_efp_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_efp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_efp_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_efp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_efp.SetIndex(Me._urtf_efp_0, CType(0, Short))
        Me._urtf_efp_0.Location = New System.Drawing.Point(436, 80)
        Me._urtf_efp_0.Name = "_urtf_efp_0"
        Me._urtf_efp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_efp_0.Size = New System.Drawing.Size(35, 14)
        Me._urtf_efp_0.TabIndex = 15
        Me._urtf_efp_0.Text = "uefp0"
        Me.lblMAT.AutoSize = True
        Me.lblMAT.BackColor = System.Drawing.Color.Transparent
        Me.lblMAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAT.Location = New System.Drawing.Point(151, 192)
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAT.Size = New System.Drawing.Size(62, 14)
        Me.lblMAT.TabIndex = 13
        Me.lblMAT.Text = "#-513#''mat"
        Me._urtf_dim_3.AutoSize = True
        Me._urtf_dim_3.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_3, CType(3, Short))
        Me._urtf_dim_3.Location = New System.Drawing.Point(272, 140)
        Me._urtf_dim_3.Name = "_urtf_dim_3"
        Me._urtf_dim_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_3.Size = New System.Drawing.Size(31, 14)
        Me._urtf_dim_3.TabIndex = 9
        Me._urtf_dim_3.Text = "UDIM"
        Me.lblT.AutoSize = True
        Me.lblT.BackColor = System.Drawing.Color.Transparent
        Me.lblT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblT.Location = New System.Drawing.Point(151, 140)
        Me.lblT.Name = "lblT"
        Me.lblT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblT.Size = New System.Drawing.Size(99, 14)
        Me.lblT.TabIndex = 7
        Me.lblT.Text = "#-669# t''épaisseur"
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(320, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 14)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "#-519#''result"
        Me._urtf_dim_1.AutoSize = True
        Me._urtf_dim_1.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_1, CType(1, Short))
        Me._urtf_dim_1.Location = New System.Drawing.Point(272, 88)
        Me._urtf_dim_1.Name = "_urtf_dim_1"
        Me._urtf_dim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_1.Size = New System.Drawing.Size(31, 14)
        Me._urtf_dim_1.TabIndex = 5
        Me._urtf_dim_1.Text = "UDIM"
        Me._urtf_dim_0.AutoSize = True
        Me._urtf_dim_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
        Me._urtf_dim_0.Location = New System.Drawing.Point(272, 62)
        Me._urtf_dim_0.Name = "_urtf_dim_0"
        Me._urtf_dim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_0.Size = New System.Drawing.Size(31, 14)
        Me._urtf_dim_0.TabIndex = 4
        Me._urtf_dim_0.Text = "UDIM"
        Me.lblB.AutoSize = True
        Me.lblB.BackColor = System.Drawing.Color.Transparent
        Me.lblB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblB.Location = New System.Drawing.Point(151, 88)
        Me.lblB.Name = "lblB"
        Me.lblB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblB.Size = New System.Drawing.Size(88, 14)
        Me.lblB.TabIndex = 2
        Me.lblB.Text = "#-715# b''largeur"
        Me.lblA.AutoSize = True
        Me.lblA.BackColor = System.Drawing.Color.Transparent
        Me.lblA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblA.Location = New System.Drawing.Point(151, 62)
        Me.lblA.Name = "lblA"
        Me.lblA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblA.Size = New System.Drawing.Size(96, 14)
        Me.lblA.TabIndex = 1
        Me.lblA.Text = "#-654# a''longueur"
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 40
        Me.imgQUITTER.TabStop = False
        Me.imglst.Enabled = True
        Me.imglst.Location = New System.Drawing.Point(72, 96)
        Me.imglst.Name = "imglst"
        Me.imglst.OcxState = CType(resources.GetObject("imglst.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imglst.Size = New System.Drawing.Size(38, 38)
        Me.imglst.TabIndex = 41
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(483, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.imglst)
        Me.Controls.Add(Me.txtPRS)
        Me.Controls.Add(Me.cmbCALCUL)
        Me.Controls.Add(Me.imgcmb)
        Me.Controls.Add(Me.chk_ksi)
        Me.Controls.Add(Me.txtC)
        Me.Controls.Add(Me.cmbMAT)
        Me.Controls.Add(Me.txtT)
        Me.Controls.Add(Me.txtB)
        Me.Controls.Add(Me.txtA)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me._urtf_prs_1)
        Me.Controls.Add(Me.txtSIG)
        Me.Controls.Add(Me.lblSIG)
        Me.Controls.Add(Me._urtf_prs_0)
        Me.Controls.Add(Me.lblPRS)
        Me.Controls.Add(Me._urtf_dim_4)
        Me.Controls.Add(Me.txtTmin)
        Me.Controls.Add(Me.lblTmin)
        Me.Controls.Add(Me._urtf_efp_1)
        Me.Controls.Add(Me.txtFmax)
        Me.Controls.Add(Me.lblFmax)
        Me.Controls.Add(Me.lblQ)
        Me.Controls.Add(Me._urtf_dim_2)
        Me.Controls.Add(Me.lblC)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me._urtf_prs_2)
        Me.Controls.Add(Me.txtPMAX)
        Me.Controls.Add(Me.lblPMAX)
        Me.Controls.Add(Me._urtf_efp_0)
        Me.Controls.Add(Me.lblMAT)
        Me.Controls.Add(Me.txtMmax)
        Me.Controls.Add(Me.lblMmax)
        Me.Controls.Add(Me.txtQ)
        Me.Controls.Add(Me._urtf_dim_3)
        Me.Controls.Add(Me.lblT)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me._urtf_dim_1)
        Me.Controls.Add(Me._urtf_dim_0)
        Me.Controls.Add(Me.lblB)
        Me.Controls.Add(Me.lblA)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL94_PLAQ_PRS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "BL92_PLAQUE"
        Me.Text = "MELODY Attaches - #115#''Plaque sous pression uniforme"
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgcmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_efp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imglst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imglst As AxMSComctlLib.AxImageList
#End Region
End Class
