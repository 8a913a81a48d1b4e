<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL_EC3_Paroi_Intérieure
#Region "Windows Form Designer generated code "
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
    Public WithEvents txtLongComp As System.Windows.Forms.TextBox
    Public WithEvents txtSigINF As System.Windows.Forms.TextBox
    Public WithEvents txtSigSup As System.Windows.Forms.TextBox
    Public WithEvents txtT As System.Windows.Forms.TextBox
    Public WithEvents txtC As System.Windows.Forms.TextBox
    Public WithEvents cmbACIER As System.Windows.Forms.ComboBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chkEN10025 As System.Windows.Forms.CheckBox
    Public WithEvents lblFYen10025 As System.Windows.Forms.Label
    Public WithEvents lblOptC As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgcmb_Statut As AxMSComctlLib.AxImageCombo
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblLongComp As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_2 As System.Windows.Forms.Label
    Public WithEvents lblSIG As System.Windows.Forms.Label
    Public WithEvents _urtf_prs_1 As System.Windows.Forms.Label
    Public WithEvents _urtf_prs_0 As System.Windows.Forms.Label
    Public WithEvents lblINF As System.Windows.Forms.Label
    Public WithEvents lblSUP As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_1 As System.Windows.Forms.Label
    Public WithEvents _urtf_dim_0 As System.Windows.Forms.Label
    Public WithEvents lblTFsup As System.Windows.Forms.Label
    Public WithEvents lblAileSUP_b As System.Windows.Forms.Label
    Public WithEvents lblACIER_DEFAUT As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents urtf_prs As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ImageList1 As AxMSComctlLib.AxImageList
    Friend WithEvents cmd_SEC As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BL_EC3_Paroi_Intérieure))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLongComp = New System.Windows.Forms.TextBox
        Me.txtSigINF = New System.Windows.Forms.TextBox
        Me.txtSigSup = New System.Windows.Forms.TextBox
        Me.txtT = New System.Windows.Forms.TextBox
        Me.txtC = New System.Windows.Forms.TextBox
        Me.cmbACIER = New System.Windows.Forms.ComboBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.ED_rtf = New System.Windows.Forms.RichTextBox
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chkEN10025 = New System.Windows.Forms.CheckBox
        Me.lblFYen10025 = New System.Windows.Forms.Label
        Me.lblOptC = New System.Windows.Forms.Label
        Me.imgcmb_Statut = New AxMSComctlLib.AxImageCombo
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblLongComp = New System.Windows.Forms.Label
        Me._urtf_dim_2 = New System.Windows.Forms.Label
        Me.lblSIG = New System.Windows.Forms.Label
        Me._urtf_prs_1 = New System.Windows.Forms.Label
        Me._urtf_prs_0 = New System.Windows.Forms.Label
        Me.lblINF = New System.Windows.Forms.Label
        Me.lblSUP = New System.Windows.Forms.Label
        Me._urtf_dim_1 = New System.Windows.Forms.Label
        Me._urtf_dim_0 = New System.Windows.Forms.Label
        Me.lblTFsup = New System.Windows.Forms.Label
        Me.lblAileSUP_b = New System.Windows.Forms.Label
        Me.lblACIER_DEFAUT = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.urtf_dim = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.urtf_prs = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ImageList1 = New AxMSComctlLib.AxImageList
        Me.cmd_SEC = New System.Windows.Forms.Button
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgcmb_Statut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLongComp
        '
        Me.txtLongComp.AcceptsReturn = True
        Me.txtLongComp.BackColor = System.Drawing.SystemColors.Window
        Me.txtLongComp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLongComp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongComp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLongComp.Location = New System.Drawing.Point(96, 258)
        Me.txtLongComp.MaxLength = 0
        Me.txtLongComp.Name = "txtLongComp"
        Me.txtLongComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLongComp.Size = New System.Drawing.Size(49, 20)
        Me.txtLongComp.TabIndex = 18
        Me.txtLongComp.Text = "Text1"
        Me.txtLongComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSigINF
        '
        Me.txtSigINF.AcceptsReturn = True
        Me.txtSigINF.BackColor = System.Drawing.SystemColors.Window
        Me.txtSigINF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSigINF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigINF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSigINF.Location = New System.Drawing.Point(96, 232)
        Me.txtSigINF.MaxLength = 0
        Me.txtSigINF.Name = "txtSigINF"
        Me.txtSigINF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSigINF.Size = New System.Drawing.Size(49, 20)
        Me.txtSigINF.TabIndex = 15
        Me.txtSigINF.Text = "Text1"
        Me.txtSigINF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSigSup
        '
        Me.txtSigSup.AcceptsReturn = True
        Me.txtSigSup.BackColor = System.Drawing.SystemColors.Window
        Me.txtSigSup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSigSup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSigSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSigSup.Location = New System.Drawing.Point(96, 206)
        Me.txtSigSup.MaxLength = 0
        Me.txtSigSup.Name = "txtSigSup"
        Me.txtSigSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSigSup.Size = New System.Drawing.Size(49, 20)
        Me.txtSigSup.TabIndex = 12
        Me.txtSigSup.Text = "Text1"
        Me.txtSigSup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT
        '
        Me.txtT.AcceptsReturn = True
        Me.txtT.BackColor = System.Drawing.SystemColors.Window
        Me.txtT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT.Location = New System.Drawing.Point(96, 101)
        Me.txtT.MaxLength = 0
        Me.txtT.Name = "txtT"
        Me.txtT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT.Size = New System.Drawing.Size(57, 20)
        Me.txtT.TabIndex = 6
        Me.txtT.Tag = "TF_SUP"
        Me.txtT.Text = "Text1"
        Me.txtT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC
        '
        Me.txtC.AcceptsReturn = True
        Me.txtC.BackColor = System.Drawing.SystemColors.Window
        Me.txtC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtC.Location = New System.Drawing.Point(96, 75)
        Me.txtC.MaxLength = 0
        Me.txtC.Name = "txtC"
        Me.txtC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtC.Size = New System.Drawing.Size(57, 20)
        Me.txtC.TabIndex = 3
        Me.txtC.Tag = "B_SUP"
        Me.txtC.Text = "Text1"
        Me.txtC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbACIER
        '
        Me.cmbACIER.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIER.Location = New System.Drawing.Point(96, 47)
        Me.cmbACIER.Name = "cmbACIER"
        Me.cmbACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIER.Size = New System.Drawing.Size(124, 22)
        Me.cmbACIER.TabIndex = 1
        Me.cmbACIER.Tag = "ACIER"
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(226, 0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(516, 385)
        Me.SSTab1.TabIndex = 20
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.imgIMPR)
        Me._SSTab1_TabPage0.Controls.Add(Me.ED_rtf)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(508, 359)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Note"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(3, 3)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 0
        Me.imgIMPR.TabStop = False
        '
        'ED_rtf
        '
        Me.ED_rtf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ED_rtf.BackColor = System.Drawing.SystemColors.Window
        Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_rtf.Location = New System.Drawing.Point(3, 34)
        Me.ED_rtf.Name = "ED_rtf"
        Me.ED_rtf.ReadOnly = True
        Me.ED_rtf.Size = New System.Drawing.Size(502, 322)
        Me.ED_rtf.TabIndex = 0
        Me.ED_rtf.Text = "Ed_rtf"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.chkEN10025)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblFYen10025)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblOptC)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(508, 359)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Options"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'chkEN10025
        '
        Me.chkEN10025.BackColor = System.Drawing.Color.Transparent
        Me.chkEN10025.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEN10025.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEN10025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEN10025.Location = New System.Drawing.Point(8, 30)
        Me.chkEN10025.Name = "chkEN10025"
        Me.chkEN10025.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEN10025.Size = New System.Drawing.Size(121, 17)
        Me.chkEN10025.TabIndex = 1
        Me.chkEN10025.Text = "Norme EN10025"
        Me.chkEN10025.UseVisualStyleBackColor = False
        '
        'lblFYen10025
        '
        Me.lblFYen10025.AutoSize = True
        Me.lblFYen10025.BackColor = System.Drawing.Color.Transparent
        Me.lblFYen10025.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFYen10025.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFYen10025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFYen10025.Location = New System.Drawing.Point(27, 50)
        Me.lblFYen10025.Name = "lblFYen10025"
        Me.lblFYen10025.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFYen10025.Size = New System.Drawing.Size(72, 14)
        Me.lblFYen10025.TabIndex = 2
        Me.lblFYen10025.Text = "lblFYen10025"
        '
        'lblOptC
        '
        Me.lblOptC.AutoSize = True
        Me.lblOptC.BackColor = System.Drawing.Color.Transparent
        Me.lblOptC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptC.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptC.Location = New System.Drawing.Point(5, 11)
        Me.lblOptC.Name = "lblOptC"
        Me.lblOptC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptC.Size = New System.Drawing.Size(40, 14)
        Me.lblOptC.TabIndex = 0
        Me.lblOptC.Text = "Calcul"
        '
        'imgcmb_Statut
        '
        Me.imgcmb_Statut.Location = New System.Drawing.Point(96, 127)
        Me.imgcmb_Statut.Name = "imgcmb_Statut"
        Me.imgcmb_Statut.OcxState = CType(resources.GetObject("imgcmb_Statut.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imgcmb_Statut.Size = New System.Drawing.Size(75, 23)
        Me.imgcmb_Statut.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(81, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Diagramme de compression"
        '
        'lblLongComp
        '
        Me.lblLongComp.BackColor = System.Drawing.Color.Transparent
        Me.lblLongComp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLongComp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLongComp.Location = New System.Drawing.Point(8, 255)
        Me.lblLongComp.Name = "lblLongComp"
        Me.lblLongComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLongComp.Size = New System.Drawing.Size(75, 29)
        Me.lblLongComp.TabIndex = 17
        Me.lblLongComp.Text = "hauteur comprimée"
        '
        '_urtf_dim_2
        '
        Me._urtf_dim_2.AutoSize = True
        Me._urtf_dim_2.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_2, CType(2, Short))
        Me._urtf_dim_2.Location = New System.Drawing.Point(152, 261)
        Me._urtf_dim_2.Name = "_urtf_dim_2"
        Me._urtf_dim_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_2.Size = New System.Drawing.Size(60, 14)
        Me._urtf_dim_2.TabIndex = 19
        Me._urtf_dim_2.Text = "urtf_dim(2)"
        '
        'lblSIG
        '
        Me.lblSIG.AutoSize = True
        Me.lblSIG.BackColor = System.Drawing.Color.Transparent
        Me.lblSIG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSIG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSIG.Location = New System.Drawing.Point(8, 189)
        Me.lblSIG.Name = "lblSIG"
        Me.lblSIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSIG.Size = New System.Drawing.Size(201, 14)
        Me.lblSIG.TabIndex = 10
        Me.lblSIG.Text = "Contraintes (compression>0, traction<0)"
        '
        '_urtf_prs_1
        '
        Me._urtf_prs_1.AutoSize = True
        Me._urtf_prs_1.BackColor = System.Drawing.Color.Transparent
        Me._urtf_prs_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_prs_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_prs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_prs.SetIndex(Me._urtf_prs_1, CType(1, Short))
        Me._urtf_prs_1.Location = New System.Drawing.Point(152, 235)
        Me._urtf_prs_1.Name = "_urtf_prs_1"
        Me._urtf_prs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_prs_1.Size = New System.Drawing.Size(60, 14)
        Me._urtf_prs_1.TabIndex = 16
        Me._urtf_prs_1.Text = "urtf_prs(0)"
        '
        '_urtf_prs_0
        '
        Me._urtf_prs_0.AutoSize = True
        Me._urtf_prs_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_prs_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_prs_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_prs_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_prs.SetIndex(Me._urtf_prs_0, CType(0, Short))
        Me._urtf_prs_0.Location = New System.Drawing.Point(152, 209)
        Me._urtf_prs_0.Name = "_urtf_prs_0"
        Me._urtf_prs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_prs_0.Size = New System.Drawing.Size(60, 14)
        Me._urtf_prs_0.TabIndex = 13
        Me._urtf_prs_0.Text = "urtf_prs(0)"
        '
        'lblINF
        '
        Me.lblINF.AutoSize = True
        Me.lblINF.BackColor = System.Drawing.Color.Transparent
        Me.lblINF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblINF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblINF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblINF.Location = New System.Drawing.Point(10, 235)
        Me.lblINF.Name = "lblINF"
        Me.lblINF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblINF.Size = New System.Drawing.Size(53, 14)
        Me.lblINF.TabIndex = 14
        Me.lblINF.Text = "inférieure"
        '
        'lblSUP
        '
        Me.lblSUP.AutoSize = True
        Me.lblSUP.BackColor = System.Drawing.Color.Transparent
        Me.lblSUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSUP.Location = New System.Drawing.Point(8, 209)
        Me.lblSUP.Name = "lblSUP"
        Me.lblSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSUP.Size = New System.Drawing.Size(59, 14)
        Me.lblSUP.TabIndex = 11
        Me.lblSUP.Text = "supérieure"
        '
        '_urtf_dim_1
        '
        Me._urtf_dim_1.AutoSize = True
        Me._urtf_dim_1.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_1, CType(1, Short))
        Me._urtf_dim_1.Location = New System.Drawing.Point(160, 101)
        Me._urtf_dim_1.Name = "_urtf_dim_1"
        Me._urtf_dim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_1.Size = New System.Drawing.Size(60, 14)
        Me._urtf_dim_1.TabIndex = 7
        Me._urtf_dim_1.Text = "urtf_dim(1)"
        '
        '_urtf_dim_0
        '
        Me._urtf_dim_0.AutoSize = True
        Me._urtf_dim_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
        Me._urtf_dim_0.Location = New System.Drawing.Point(160, 78)
        Me._urtf_dim_0.Name = "_urtf_dim_0"
        Me._urtf_dim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_0.Size = New System.Drawing.Size(60, 14)
        Me._urtf_dim_0.TabIndex = 4
        Me._urtf_dim_0.Text = "urtf_dim(0)"
        '
        'lblTFsup
        '
        Me.lblTFsup.AutoSize = True
        Me.lblTFsup.BackColor = System.Drawing.Color.Transparent
        Me.lblTFsup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTFsup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFsup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTFsup.Location = New System.Drawing.Point(8, 101)
        Me.lblTFsup.Name = "lblTFsup"
        Me.lblTFsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTFsup.Size = New System.Drawing.Size(55, 14)
        Me.lblTFsup.TabIndex = 5
        Me.lblTFsup.Text = "épaisseur"
        '
        'lblAileSUP_b
        '
        Me.lblAileSUP_b.AutoSize = True
        Me.lblAileSUP_b.BackColor = System.Drawing.Color.Transparent
        Me.lblAileSUP_b.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAileSUP_b.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAileSUP_b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAileSUP_b.Location = New System.Drawing.Point(8, 78)
        Me.lblAileSUP_b.Name = "lblAileSUP_b"
        Me.lblAileSUP_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAileSUP_b.Size = New System.Drawing.Size(44, 14)
        Me.lblAileSUP_b.TabIndex = 2
        Me.lblAileSUP_b.Text = "hauteur"
        '
        'lblACIER_DEFAUT
        '
        Me.lblACIER_DEFAUT.AutoSize = True
        Me.lblACIER_DEFAUT.BackColor = System.Drawing.Color.Transparent
        Me.lblACIER_DEFAUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACIER_DEFAUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACIER_DEFAUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACIER_DEFAUT.Location = New System.Drawing.Point(8, 47)
        Me.lblACIER_DEFAUT.Name = "lblACIER_DEFAUT"
        Me.lblACIER_DEFAUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACIER_DEFAUT.Size = New System.Drawing.Size(33, 14)
        Me.lblACIER_DEFAUT.TabIndex = 0
        Me.lblACIER_DEFAUT.Text = "Acier"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(96, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 25
        Me.imgAIDE.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(32, 0)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 26
        Me.imgEDIT.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 27
        Me.imgQUITTER.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.Enabled = True
        Me.ImageList1.Location = New System.Drawing.Point(11, 297)
        Me.ImageList1.Name = "ImageList1"
        Me.ImageList1.OcxState = CType(resources.GetObject("ImageList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageList1.Size = New System.Drawing.Size(38, 38)
        Me.ImageList1.TabIndex = 21
        '
        'cmd_SEC
        '
        Me.cmd_SEC.Location = New System.Drawing.Point(152, 0)
        Me.cmd_SEC.Name = "cmd_SEC"
        Me.cmd_SEC.Size = New System.Drawing.Size(56, 25)
        Me.cmd_SEC.TabIndex = 28
        Me.cmd_SEC.Text = "section"
        Me.cmd_SEC.UseVisualStyleBackColor = True
        '
        'BL_EC3_Paroi_Intérieure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(753, 397)
        Me.Controls.Add(Me.cmd_SEC)
        Me.Controls.Add(Me.ImageList1)
        Me.Controls.Add(Me.txtLongComp)
        Me.Controls.Add(Me.txtSigINF)
        Me.Controls.Add(Me.txtSigSup)
        Me.Controls.Add(Me.txtT)
        Me.Controls.Add(Me.txtC)
        Me.Controls.Add(Me.cmbACIER)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgcmb_Statut)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLongComp)
        Me.Controls.Add(Me._urtf_dim_2)
        Me.Controls.Add(Me.lblSIG)
        Me.Controls.Add(Me._urtf_prs_1)
        Me.Controls.Add(Me._urtf_prs_0)
        Me.Controls.Add(Me.lblINF)
        Me.Controls.Add(Me.lblSUP)
        Me.Controls.Add(Me._urtf_dim_1)
        Me.Controls.Add(Me._urtf_dim_0)
        Me.Controls.Add(Me.lblTFsup)
        Me.Controls.Add(Me.lblAileSUP_b)
        Me.Controls.Add(Me.lblACIER_DEFAUT)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 325)
        Me.Name = "BL_EC3_Paroi_Intérieure"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Tag = "BL_EC3_PAROI.CONSOLE"
        Me.Text = "Caractéristiques d'une paroi intérieure"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgcmb_Statut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
