Option Strict Off
Option Explicit On
Partial Class RTF_Options
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.frmMARGINS = New System.Windows.Forms.GroupBox
        Me.txtBottomMargin = New System.Windows.Forms.TextBox
        Me.txtTopMargin = New System.Windows.Forms.TextBox
        Me.txtRightMargin = New System.Windows.Forms.TextBox
        Me.txtLeftMargin = New System.Windows.Forms.TextBox
        Me.lblBottomMargin = New System.Windows.Forms.Label
        Me.lblTopMargin = New System.Windows.Forms.Label
        Me.lblRightMargin = New System.Windows.Forms.Label
        Me.lblLeftMargin = New System.Windows.Forms.Label
        Me.frmPiedPage = New System.Windows.Forms.GroupBox
        Me.cmbCentralFooter = New System.Windows.Forms.ComboBox
        Me.cmbRightFooter = New System.Windows.Forms.ComboBox
        Me.cmbLeftFooter = New System.Windows.Forms.ComboBox
        Me.lblRightFooter = New System.Windows.Forms.Label
        Me.lbCentralFooter = New System.Windows.Forms.Label
        Me.lbLeftFooter = New System.Windows.Forms.Label
        Me.frmTetePage = New System.Windows.Forms.GroupBox
        Me.cmbLogo = New System.Windows.Forms.ComboBox
        Me.cmbCentralHeader = New System.Windows.Forms.ComboBox
        Me.cmbLeftHeader = New System.Windows.Forms.ComboBox
        Me.cmbRightHeader = New System.Windows.Forms.ComboBox
        Me.lblLOGO = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCentralHeader = New System.Windows.Forms.Label
        Me.lblLeftHeader = New System.Windows.Forms.Label
        Me.lblRightHeader = New System.Windows.Forms.Label
        Me.frmPapier = New System.Windows.Forms.GroupBox
        Me.cmbPapier_Orientation = New System.Windows.Forms.ComboBox
        Me.cmbPapier_Taille = New System.Windows.Forms.ComboBox
        Me.lblPapier_Orientation = New System.Windows.Forms.Label
        Me.lblPapier_Taille = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.cmb_Notations = New System.Windows.Forms.ComboBox
        Me.lbl_Notations = New System.Windows.Forms.Label
        Me.cmdTitleStyle = New System.Windows.Forms.Button
        Me.chk_STP_AUTO = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chk_Unit = New System.Windows.Forms.CheckBox
        Me.chk_Sav_MisePage = New System.Windows.Forms.CheckBox
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.cmb_UnitFile = New System.Windows.Forms.ComboBox
        Me._hlblUnitType_0 = New System.Windows.Forms.Label
        Me._lblUnités_0 = New System.Windows.Forms.Label
        Me._lblUnités_1 = New System.Windows.Forms.Label
        Me._lblUnitType_0 = New System.Windows.Forms.Label
        Me._lblUnitType_1 = New System.Windows.Forms.Label
        Me._lblUnitType_2 = New System.Windows.Forms.Label
        Me._lblUnitType_3 = New System.Windows.Forms.Label
        Me._lblUnitType_4 = New System.Windows.Forms.Label
        Me._lblUnitType_5 = New System.Windows.Forms.Label
        Me._lblUnitType_6 = New System.Windows.Forms.Label
        Me._lblUnitType_7 = New System.Windows.Forms.Label
        Me._lblUnitType_8 = New System.Windows.Forms.Label
        Me._lblUnitType_9 = New System.Windows.Forms.Label
        Me._lblUnitType_10 = New System.Windows.Forms.Label
        Me._hlblUnitType_1 = New System.Windows.Forms.Label
        Me._lblUnitType_11 = New System.Windows.Forms.Label
        Me._lblUnitType_12 = New System.Windows.Forms.Label
        Me._lblUnitType_13 = New System.Windows.Forms.Label
        Me._lblUnitType_14 = New System.Windows.Forms.Label
        Me._lblUnitType_15 = New System.Windows.Forms.Label
        Me._lblUnitType_16 = New System.Windows.Forms.Label
        Me._lblUnitType_17 = New System.Windows.Forms.Label
        Me._lblUnitType_18 = New System.Windows.Forms.Label
        Me._lblUnitType_19 = New System.Windows.Forms.Label
        Me._lblUnitType_20 = New System.Windows.Forms.Label
        Me._lblUnitType_21 = New System.Windows.Forms.Label
        Me._lblUnitType_22 = New System.Windows.Forms.Label
        Me._lblUnitType_23 = New System.Windows.Forms.Label
        Me._lblUnitType_24 = New System.Windows.Forms.Label
        Me.imgUNIT_DEFAUT = New System.Windows.Forms.PictureBox
        Me.imgSAVE_MLU = New System.Windows.Forms.PictureBox
        Me.imgLOAD_MLU = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me._cmbLstUnit_0 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_1 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_2 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_3 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_4 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_5 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_6 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_7 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_8 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_9 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_10 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_11 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_12 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_13 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_14 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_15 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_16 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_17 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_18 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_19 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_20 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_21 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_22 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_23 = New System.Windows.Forms.ComboBox
        Me._cmbLstUnit_24 = New System.Windows.Forms.ComboBox
        Me.cmbPENTE = New System.Windows.Forms.ComboBox
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.lbl_Disable_StreamWriter = New System.Windows.Forms.Label
        Me.lbl_UseStreamWriterForFileSaves = New System.Windows.Forms.Label
        Me.cmdWhereDLLrtf = New System.Windows.Forms.Button
        Me.chkSavDerMnu = New System.Windows.Forms.CheckBox
        Me.chkAutoNumFile = New System.Windows.Forms.CheckBox
        Me.lblEditorName = New System.Windows.Forms.Label
        Me.lblRTFediteur = New System.Windows.Forms.Label
        Me.lblOutputFile = New System.Windows.Forms.Label
        Me.lblOutputFileName = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.cmbLstUnit = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
        Me.hlblUnitType = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblUnitType = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.lblUnités = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.frmMARGINS.SuspendLayout()
        Me.frmPiedPage.SuspendLayout()
        Me.frmTetePage.SuspendLayout()
        Me.frmPapier.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.imgUNIT_DEFAUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE_MLU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD_MLU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLstUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlblUnitType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnités, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(331, 3)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(209, 25)
        Me.Command1.TabIndex = 93
        Me.Command1.Text = "Nom du projeteur et numéro de page "
        Me.Command1.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 40)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 2
        Me.SSTab1.Size = New System.Drawing.Size(540, 439)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.frmMARGINS)
        Me._SSTab1_TabPage0.Controls.Add(Me.frmPiedPage)
        Me._SSTab1_TabPage0.Controls.Add(Me.frmTetePage)
        Me._SSTab1_TabPage0.Controls.Add(Me.frmPapier)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(532, 413)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Pages"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'frmMARGINS
        '
        Me.frmMARGINS.BackColor = System.Drawing.Color.Transparent
        Me.frmMARGINS.Controls.Add(Me.txtBottomMargin)
        Me.frmMARGINS.Controls.Add(Me.txtTopMargin)
        Me.frmMARGINS.Controls.Add(Me.txtRightMargin)
        Me.frmMARGINS.Controls.Add(Me.txtLeftMargin)
        Me.frmMARGINS.Controls.Add(Me.lblBottomMargin)
        Me.frmMARGINS.Controls.Add(Me.lblTopMargin)
        Me.frmMARGINS.Controls.Add(Me.lblRightMargin)
        Me.frmMARGINS.Controls.Add(Me.lblLeftMargin)
        Me.frmMARGINS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMARGINS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMARGINS.Location = New System.Drawing.Point(8, 12)
        Me.frmMARGINS.Name = "frmMARGINS"
        Me.frmMARGINS.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMARGINS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMARGINS.Size = New System.Drawing.Size(121, 109)
        Me.frmMARGINS.TabIndex = 5
        Me.frmMARGINS.TabStop = False
        Me.frmMARGINS.Text = "Marges (cm)"
        '
        'txtBottomMargin
        '
        Me.txtBottomMargin.AcceptsReturn = True
        Me.txtBottomMargin.BackColor = System.Drawing.SystemColors.Window
        Me.txtBottomMargin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBottomMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBottomMargin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBottomMargin.Location = New System.Drawing.Point(64, 84)
        Me.txtBottomMargin.MaxLength = 0
        Me.txtBottomMargin.Name = "txtBottomMargin"
        Me.txtBottomMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBottomMargin.Size = New System.Drawing.Size(49, 20)
        Me.txtBottomMargin.TabIndex = 9
        Me.txtBottomMargin.Tag = "Bottom_Margin"
        '
        'txtTopMargin
        '
        Me.txtTopMargin.AcceptsReturn = True
        Me.txtTopMargin.BackColor = System.Drawing.SystemColors.Window
        Me.txtTopMargin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTopMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTopMargin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTopMargin.Location = New System.Drawing.Point(64, 62)
        Me.txtTopMargin.MaxLength = 0
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTopMargin.Size = New System.Drawing.Size(49, 20)
        Me.txtTopMargin.TabIndex = 8
        Me.txtTopMargin.Tag = "Top_Margin"
        '
        'txtRightMargin
        '
        Me.txtRightMargin.AcceptsReturn = True
        Me.txtRightMargin.BackColor = System.Drawing.SystemColors.Window
        Me.txtRightMargin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRightMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightMargin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRightMargin.Location = New System.Drawing.Point(64, 39)
        Me.txtRightMargin.MaxLength = 0
        Me.txtRightMargin.Name = "txtRightMargin"
        Me.txtRightMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRightMargin.Size = New System.Drawing.Size(49, 20)
        Me.txtRightMargin.TabIndex = 7
        Me.txtRightMargin.Tag = "Right_Margin"
        '
        'txtLeftMargin
        '
        Me.txtLeftMargin.AcceptsReturn = True
        Me.txtLeftMargin.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeftMargin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeftMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeftMargin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeftMargin.Location = New System.Drawing.Point(64, 16)
        Me.txtLeftMargin.MaxLength = 0
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeftMargin.Size = New System.Drawing.Size(49, 20)
        Me.txtLeftMargin.TabIndex = 6
        Me.txtLeftMargin.Tag = "LEFT_MARGIN"
        '
        'lblBottomMargin
        '
        Me.lblBottomMargin.AutoSize = True
        Me.lblBottomMargin.BackColor = System.Drawing.Color.Transparent
        Me.lblBottomMargin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBottomMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBottomMargin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBottomMargin.Location = New System.Drawing.Point(8, 87)
        Me.lblBottomMargin.Name = "lblBottomMargin"
        Me.lblBottomMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBottomMargin.Size = New System.Drawing.Size(25, 14)
        Me.lblBottomMargin.TabIndex = 13
        Me.lblBottomMargin.Tag = "Bottom_Margin"
        Me.lblBottomMargin.Text = "bas"
        '
        'lblTopMargin
        '
        Me.lblTopMargin.AutoSize = True
        Me.lblTopMargin.BackColor = System.Drawing.Color.Transparent
        Me.lblTopMargin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTopMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopMargin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTopMargin.Location = New System.Drawing.Point(8, 65)
        Me.lblTopMargin.Name = "lblTopMargin"
        Me.lblTopMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTopMargin.Size = New System.Drawing.Size(28, 14)
        Me.lblTopMargin.TabIndex = 12
        Me.lblTopMargin.Text = "haut"
        '
        'lblRightMargin
        '
        Me.lblRightMargin.AutoSize = True
        Me.lblRightMargin.BackColor = System.Drawing.Color.Transparent
        Me.lblRightMargin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightMargin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightMargin.Location = New System.Drawing.Point(8, 42)
        Me.lblRightMargin.Name = "lblRightMargin"
        Me.lblRightMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightMargin.Size = New System.Drawing.Size(34, 14)
        Me.lblRightMargin.TabIndex = 11
        Me.lblRightMargin.Text = "droite"
        '
        'lblLeftMargin
        '
        Me.lblLeftMargin.AutoSize = True
        Me.lblLeftMargin.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftMargin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftMargin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftMargin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftMargin.Location = New System.Drawing.Point(8, 19)
        Me.lblLeftMargin.Name = "lblLeftMargin"
        Me.lblLeftMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftMargin.Size = New System.Drawing.Size(43, 14)
        Me.lblLeftMargin.TabIndex = 10
        Me.lblLeftMargin.Text = "gauche"
        '
        'frmPiedPage
        '
        Me.frmPiedPage.BackColor = System.Drawing.Color.Transparent
        Me.frmPiedPage.Controls.Add(Me.cmbCentralFooter)
        Me.frmPiedPage.Controls.Add(Me.cmbRightFooter)
        Me.frmPiedPage.Controls.Add(Me.cmbLeftFooter)
        Me.frmPiedPage.Controls.Add(Me.lblRightFooter)
        Me.frmPiedPage.Controls.Add(Me.lbCentralFooter)
        Me.frmPiedPage.Controls.Add(Me.lbLeftFooter)
        Me.frmPiedPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPiedPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPiedPage.Location = New System.Drawing.Point(8, 286)
        Me.frmPiedPage.Name = "frmPiedPage"
        Me.frmPiedPage.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPiedPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPiedPage.Size = New System.Drawing.Size(505, 108)
        Me.frmPiedPage.TabIndex = 14
        Me.frmPiedPage.TabStop = False
        Me.frmPiedPage.Text = "Pied de page"
        '
        'cmbCentralFooter
        '
        Me.cmbCentralFooter.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCentralFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCentralFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentralFooter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCentralFooter.Location = New System.Drawing.Point(64, 46)
        Me.cmbCentralFooter.Name = "cmbCentralFooter"
        Me.cmbCentralFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCentralFooter.Size = New System.Drawing.Size(433, 22)
        Me.cmbCentralFooter.TabIndex = 17
        Me.cmbCentralFooter.Tag = "Bas_Page_Centre"
        Me.cmbCentralFooter.Text = "Combo1"
        '
        'cmbRightFooter
        '
        Me.cmbRightFooter.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRightFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRightFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRightFooter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRightFooter.Location = New System.Drawing.Point(64, 75)
        Me.cmbRightFooter.Name = "cmbRightFooter"
        Me.cmbRightFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRightFooter.Size = New System.Drawing.Size(433, 22)
        Me.cmbRightFooter.TabIndex = 16
        Me.cmbRightFooter.Tag = "Bas_Page_Droit"
        Me.cmbRightFooter.Text = "Combo1"
        '
        'cmbLeftFooter
        '
        Me.cmbLeftFooter.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLeftFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLeftFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLeftFooter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLeftFooter.Location = New System.Drawing.Point(64, 16)
        Me.cmbLeftFooter.Name = "cmbLeftFooter"
        Me.cmbLeftFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLeftFooter.Size = New System.Drawing.Size(433, 22)
        Me.cmbLeftFooter.TabIndex = 15
        Me.cmbLeftFooter.Tag = "Bas_Page_Gauche"
        Me.cmbLeftFooter.Text = "Combo1"
        '
        'lblRightFooter
        '
        Me.lblRightFooter.AutoSize = True
        Me.lblRightFooter.BackColor = System.Drawing.Color.Transparent
        Me.lblRightFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightFooter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightFooter.Location = New System.Drawing.Point(8, 78)
        Me.lblRightFooter.Name = "lblRightFooter"
        Me.lblRightFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightFooter.Size = New System.Drawing.Size(34, 14)
        Me.lblRightFooter.TabIndex = 20
        Me.lblRightFooter.Text = "droite"
        '
        'lbCentralFooter
        '
        Me.lbCentralFooter.AutoSize = True
        Me.lbCentralFooter.BackColor = System.Drawing.Color.Transparent
        Me.lbCentralFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCentralFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCentralFooter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCentralFooter.Location = New System.Drawing.Point(8, 49)
        Me.lbCentralFooter.Name = "lbCentralFooter"
        Me.lbCentralFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbCentralFooter.Size = New System.Drawing.Size(38, 14)
        Me.lbCentralFooter.TabIndex = 19
        Me.lbCentralFooter.Text = "centre"
        '
        'lbLeftFooter
        '
        Me.lbLeftFooter.AutoSize = True
        Me.lbLeftFooter.BackColor = System.Drawing.Color.Transparent
        Me.lbLeftFooter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLeftFooter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLeftFooter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbLeftFooter.Location = New System.Drawing.Point(8, 19)
        Me.lbLeftFooter.Name = "lbLeftFooter"
        Me.lbLeftFooter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbLeftFooter.Size = New System.Drawing.Size(43, 14)
        Me.lbLeftFooter.TabIndex = 18
        Me.lbLeftFooter.Text = "gauche"
        '
        'frmTetePage
        '
        Me.frmTetePage.BackColor = System.Drawing.Color.Transparent
        Me.frmTetePage.Controls.Add(Me.cmbLogo)
        Me.frmTetePage.Controls.Add(Me.cmbCentralHeader)
        Me.frmTetePage.Controls.Add(Me.cmbLeftHeader)
        Me.frmTetePage.Controls.Add(Me.cmbRightHeader)
        Me.frmTetePage.Controls.Add(Me.lblLOGO)
        Me.frmTetePage.Controls.Add(Me.Label1)
        Me.frmTetePage.Controls.Add(Me.lblCentralHeader)
        Me.frmTetePage.Controls.Add(Me.lblLeftHeader)
        Me.frmTetePage.Controls.Add(Me.lblRightHeader)
        Me.frmTetePage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTetePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTetePage.Location = New System.Drawing.Point(8, 131)
        Me.frmTetePage.Name = "frmTetePage"
        Me.frmTetePage.Padding = New System.Windows.Forms.Padding(0)
        Me.frmTetePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTetePage.Size = New System.Drawing.Size(505, 141)
        Me.frmTetePage.TabIndex = 21
        Me.frmTetePage.TabStop = False
        Me.frmTetePage.Text = "Entete de page"
        '
        'cmbLogo
        '
        Me.cmbLogo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLogo.Location = New System.Drawing.Point(152, 47)
        Me.cmbLogo.Name = "cmbLogo"
        Me.cmbLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLogo.Size = New System.Drawing.Size(137, 22)
        Me.cmbLogo.TabIndex = 91
        '
        'cmbCentralHeader
        '
        Me.cmbCentralHeader.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCentralHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCentralHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentralHeader.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCentralHeader.Location = New System.Drawing.Point(64, 78)
        Me.cmbCentralHeader.Name = "cmbCentralHeader"
        Me.cmbCentralHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCentralHeader.Size = New System.Drawing.Size(433, 22)
        Me.cmbCentralHeader.TabIndex = 24
        Me.cmbCentralHeader.Tag = "Tete_Page_Centre"
        Me.cmbCentralHeader.Text = "Combo1"
        '
        'cmbLeftHeader
        '
        Me.cmbLeftHeader.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLeftHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLeftHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLeftHeader.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLeftHeader.Location = New System.Drawing.Point(64, 16)
        Me.cmbLeftHeader.Name = "cmbLeftHeader"
        Me.cmbLeftHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLeftHeader.Size = New System.Drawing.Size(433, 22)
        Me.cmbLeftHeader.TabIndex = 23
        Me.cmbLeftHeader.Text = "Combo1"
        '
        'cmbRightHeader
        '
        Me.cmbRightHeader.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRightHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRightHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRightHeader.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRightHeader.Location = New System.Drawing.Point(64, 106)
        Me.cmbRightHeader.Name = "cmbRightHeader"
        Me.cmbRightHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRightHeader.Size = New System.Drawing.Size(433, 22)
        Me.cmbRightHeader.TabIndex = 22
        Me.cmbRightHeader.Text = "Combo1"
        '
        'lblLOGO
        '
        Me.lblLOGO.BackColor = System.Drawing.Color.Transparent
        Me.lblLOGO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLOGO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLOGO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOGO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLOGO.Location = New System.Drawing.Point(296, 47)
        Me.lblLOGO.Name = "lblLOGO"
        Me.lblLOGO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLOGO.Size = New System.Drawing.Size(199, 21)
        Me.lblLOGO.TabIndex = 92
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(61, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "#-632# logo''type"
        '
        'lblCentralHeader
        '
        Me.lblCentralHeader.AutoSize = True
        Me.lblCentralHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblCentralHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCentralHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCentralHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCentralHeader.Location = New System.Drawing.Point(8, 81)
        Me.lblCentralHeader.Name = "lblCentralHeader"
        Me.lblCentralHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCentralHeader.Size = New System.Drawing.Size(38, 14)
        Me.lblCentralHeader.TabIndex = 27
        Me.lblCentralHeader.Text = "centre"
        '
        'lblLeftHeader
        '
        Me.lblLeftHeader.AutoSize = True
        Me.lblLeftHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftHeader.Location = New System.Drawing.Point(8, 16)
        Me.lblLeftHeader.Name = "lblLeftHeader"
        Me.lblLeftHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftHeader.Size = New System.Drawing.Size(43, 14)
        Me.lblLeftHeader.TabIndex = 26
        Me.lblLeftHeader.Text = "gauche"
        '
        'lblRightHeader
        '
        Me.lblRightHeader.AutoSize = True
        Me.lblRightHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblRightHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightHeader.Location = New System.Drawing.Point(8, 109)
        Me.lblRightHeader.Name = "lblRightHeader"
        Me.lblRightHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightHeader.Size = New System.Drawing.Size(34, 14)
        Me.lblRightHeader.TabIndex = 25
        Me.lblRightHeader.Text = "droite"
        '
        'frmPapier
        '
        Me.frmPapier.BackColor = System.Drawing.Color.Transparent
        Me.frmPapier.Controls.Add(Me.cmbPapier_Orientation)
        Me.frmPapier.Controls.Add(Me.cmbPapier_Taille)
        Me.frmPapier.Controls.Add(Me.lblPapier_Orientation)
        Me.frmPapier.Controls.Add(Me.lblPapier_Taille)
        Me.frmPapier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPapier.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPapier.Location = New System.Drawing.Point(136, 12)
        Me.frmPapier.Name = "frmPapier"
        Me.frmPapier.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPapier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPapier.Size = New System.Drawing.Size(217, 109)
        Me.frmPapier.TabIndex = 28
        Me.frmPapier.TabStop = False
        Me.frmPapier.Text = "Papier"
        '
        'cmbPapier_Orientation
        '
        Me.cmbPapier_Orientation.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPapier_Orientation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPapier_Orientation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPapier_Orientation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPapier_Orientation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPapier_Orientation.Location = New System.Drawing.Point(88, 61)
        Me.cmbPapier_Orientation.Name = "cmbPapier_Orientation"
        Me.cmbPapier_Orientation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPapier_Orientation.Size = New System.Drawing.Size(121, 22)
        Me.cmbPapier_Orientation.TabIndex = 30
        Me.cmbPapier_Orientation.Tag = "Papier_Orientation"
        '
        'cmbPapier_Taille
        '
        Me.cmbPapier_Taille.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPapier_Taille.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPapier_Taille.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPapier_Taille.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPapier_Taille.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPapier_Taille.Location = New System.Drawing.Point(88, 33)
        Me.cmbPapier_Taille.Name = "cmbPapier_Taille"
        Me.cmbPapier_Taille.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPapier_Taille.Size = New System.Drawing.Size(121, 22)
        Me.cmbPapier_Taille.TabIndex = 29
        Me.cmbPapier_Taille.Tag = "Papier_Taille"
        '
        'lblPapier_Orientation
        '
        Me.lblPapier_Orientation.AutoSize = True
        Me.lblPapier_Orientation.BackColor = System.Drawing.Color.Transparent
        Me.lblPapier_Orientation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPapier_Orientation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPapier_Orientation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPapier_Orientation.Location = New System.Drawing.Point(10, 64)
        Me.lblPapier_Orientation.Name = "lblPapier_Orientation"
        Me.lblPapier_Orientation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPapier_Orientation.Size = New System.Drawing.Size(59, 14)
        Me.lblPapier_Orientation.TabIndex = 32
        Me.lblPapier_Orientation.Text = "Orientation"
        '
        'lblPapier_Taille
        '
        Me.lblPapier_Taille.AutoSize = True
        Me.lblPapier_Taille.BackColor = System.Drawing.Color.Transparent
        Me.lblPapier_Taille.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPapier_Taille.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPapier_Taille.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPapier_Taille.Location = New System.Drawing.Point(10, 36)
        Me.lblPapier_Taille.Name = "lblPapier_Taille"
        Me.lblPapier_Taille.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPapier_Taille.Size = New System.Drawing.Size(30, 14)
        Me.lblPapier_Taille.TabIndex = 31
        Me.lblPapier_Taille.Text = "Taille"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.cmb_Notations)
        Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Notations)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdTitleStyle)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_STP_AUTO)
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_Sav_MisePage)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(532, 413)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Styles"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'cmb_Notations
        '
        Me.cmb_Notations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Notations.FormattingEnabled = True
        Me.cmb_Notations.Location = New System.Drawing.Point(82, 230)
        Me.cmb_Notations.Name = "cmb_Notations"
        Me.cmb_Notations.Size = New System.Drawing.Size(123, 22)
        Me.cmb_Notations.TabIndex = 65
        Me.cmb_Notations.Tag = "Notations"
        '
        'lbl_Notations
        '
        Me.lbl_Notations.AutoSize = True
        Me.lbl_Notations.Location = New System.Drawing.Point(17, 230)
        Me.lbl_Notations.Name = "lbl_Notations"
        Me.lbl_Notations.Size = New System.Drawing.Size(52, 14)
        Me.lbl_Notations.TabIndex = 64
        Me.lbl_Notations.Text = "Notations"
        '
        'cmdTitleStyle
        '
        Me.cmdTitleStyle.BackColor = System.Drawing.Color.Transparent
        Me.cmdTitleStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTitleStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTitleStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTitleStyle.Location = New System.Drawing.Point(20, 25)
        Me.cmdTitleStyle.Name = "cmdTitleStyle"
        Me.cmdTitleStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTitleStyle.Size = New System.Drawing.Size(137, 25)
        Me.cmdTitleStyle.TabIndex = 1
        Me.cmdTitleStyle.Text = "Style des titres"
        Me.cmdTitleStyle.UseVisualStyleBackColor = False
        '
        'chk_STP_AUTO
        '
        Me.chk_STP_AUTO.BackColor = System.Drawing.Color.Transparent
        Me.chk_STP_AUTO.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_STP_AUTO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_STP_AUTO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_STP_AUTO.Location = New System.Drawing.Point(20, 65)
        Me.chk_STP_AUTO.Name = "chk_STP_AUTO"
        Me.chk_STP_AUTO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_STP_AUTO.Size = New System.Drawing.Size(345, 17)
        Me.chk_STP_AUTO.TabIndex = 2
        Me.chk_STP_AUTO.Text = "Saut de page pour chaque rubrique"
        Me.chk_STP_AUTO.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.chk_Unit)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(345, 65)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tableaux"
        '
        'chk_Unit
        '
        Me.chk_Unit.BackColor = System.Drawing.Color.Transparent
        Me.chk_Unit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Unit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Unit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Unit.Location = New System.Drawing.Point(12, 26)
        Me.chk_Unit.Name = "chk_Unit"
        Me.chk_Unit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Unit.Size = New System.Drawing.Size(134, 20)
        Me.chk_Unit.TabIndex = 4
        Me.chk_Unit.Text = "Afficher Unités"
        Me.chk_Unit.UseVisualStyleBackColor = False
        '
        'chk_Sav_MisePage
        '
        Me.chk_Sav_MisePage.BackColor = System.Drawing.Color.Transparent
        Me.chk_Sav_MisePage.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Sav_MisePage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Sav_MisePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Sav_MisePage.Location = New System.Drawing.Point(20, 181)
        Me.chk_Sav_MisePage.Name = "chk_Sav_MisePage"
        Me.chk_Sav_MisePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Sav_MisePage.Size = New System.Drawing.Size(345, 17)
        Me.chk_Sav_MisePage.TabIndex = 63
        Me.chk_Sav_MisePage.Tag = "Sav_MisePage"
        Me.chk_Sav_MisePage.Text = "Sauver la mise en page dans les fichiers de notes "
        Me.chk_Sav_MisePage.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.cmb_UnitFile)
        Me._SSTab1_TabPage2.Controls.Add(Me._hlblUnitType_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnités_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnités_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_3)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_4)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_5)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_6)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_7)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_8)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_9)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_10)
        Me._SSTab1_TabPage2.Controls.Add(Me._hlblUnitType_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_11)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_12)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_13)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_14)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_15)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_16)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_17)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_18)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_19)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_20)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_21)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_22)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_23)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblUnitType_24)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgUNIT_DEFAUT)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgSAVE_MLU)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgLOAD_MLU)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_3)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_4)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_5)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_6)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_7)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_8)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_9)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_10)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_11)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_12)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_13)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_14)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_15)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_16)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_17)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_18)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_19)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_20)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_21)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_22)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_23)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbLstUnit_24)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPENTE)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(532, 413)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-538# [U]''Unités"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'cmb_UnitFile
        '
        Me.cmb_UnitFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_UnitFile.FormattingEnabled = True
        Me.cmb_UnitFile.Location = New System.Drawing.Point(400, 11)
        Me.cmb_UnitFile.Name = "cmb_UnitFile"
        Me.cmb_UnitFile.Size = New System.Drawing.Size(121, 22)
        Me.cmb_UnitFile.TabIndex = 99
        '
        '_hlblUnitType_0
        '
        Me._hlblUnitType_0.AutoSize = True
        Me._hlblUnitType_0.BackColor = System.Drawing.Color.Transparent
        Me._hlblUnitType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._hlblUnitType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hlblUnitType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hlblUnitType.SetIndex(Me._hlblUnitType_0, CType(0, Short))
        Me._hlblUnitType_0.Location = New System.Drawing.Point(8, 64)
        Me._hlblUnitType_0.Name = "_hlblUnitType_0"
        Me._hlblUnitType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hlblUnitType_0.Size = New System.Drawing.Size(74, 14)
        Me._hlblUnitType_0.TabIndex = 33
        Me._hlblUnitType_0.Text = "#-774#''Types"
        '
        '_lblUnités_0
        '
        Me._lblUnités_0.AutoSize = True
        Me._lblUnités_0.BackColor = System.Drawing.Color.Transparent
        Me._lblUnités_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnités_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnités_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnités.SetIndex(Me._lblUnités_0, CType(0, Short))
        Me._lblUnités_0.Location = New System.Drawing.Point(136, 64)
        Me._lblUnités_0.Name = "_lblUnités_0"
        Me._lblUnités_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnités_0.Size = New System.Drawing.Size(75, 14)
        Me._lblUnités_0.TabIndex = 34
        Me._lblUnités_0.Text = "#-538#''Unités"
        '
        '_lblUnités_1
        '
        Me._lblUnités_1.AutoSize = True
        Me._lblUnités_1.BackColor = System.Drawing.Color.Transparent
        Me._lblUnités_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnités_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnités_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnités.SetIndex(Me._lblUnités_1, CType(1, Short))
        Me._lblUnités_1.Location = New System.Drawing.Point(400, 64)
        Me._lblUnités_1.Name = "_lblUnités_1"
        Me._lblUnités_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnités_1.Size = New System.Drawing.Size(75, 14)
        Me._lblUnités_1.TabIndex = 61
        Me._lblUnités_1.Text = "#-538#''Unités"
        '
        '_lblUnitType_0
        '
        Me._lblUnitType_0.AutoSize = True
        Me._lblUnitType_0.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_0, CType(0, Short))
        Me._lblUnitType_0.Location = New System.Drawing.Point(8, 96)
        Me._lblUnitType_0.Name = "_lblUnitType_0"
        Me._lblUnitType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_0.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_0.TabIndex = 35
        Me._lblUnitType_0.Text = "dimensions"
        '
        '_lblUnitType_1
        '
        Me._lblUnitType_1.AutoSize = True
        Me._lblUnitType_1.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_1, CType(1, Short))
        Me._lblUnitType_1.Location = New System.Drawing.Point(8, 117)
        Me._lblUnitType_1.Name = "_lblUnitType_1"
        Me._lblUnitType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_1.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_1.TabIndex = 42
        Me._lblUnitType_1.Text = "dimensions"
        '
        '_lblUnitType_2
        '
        Me._lblUnitType_2.AutoSize = True
        Me._lblUnitType_2.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_2, CType(2, Short))
        Me._lblUnitType_2.Location = New System.Drawing.Point(8, 141)
        Me._lblUnitType_2.Name = "_lblUnitType_2"
        Me._lblUnitType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_2.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_2.TabIndex = 44
        Me._lblUnitType_2.Text = "dimensions"
        '
        '_lblUnitType_3
        '
        Me._lblUnitType_3.AutoSize = True
        Me._lblUnitType_3.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_3, CType(3, Short))
        Me._lblUnitType_3.Location = New System.Drawing.Point(8, 165)
        Me._lblUnitType_3.Name = "_lblUnitType_3"
        Me._lblUnitType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_3.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_3.TabIndex = 46
        Me._lblUnitType_3.Text = "dimensions"
        '
        '_lblUnitType_4
        '
        Me._lblUnitType_4.AutoSize = True
        Me._lblUnitType_4.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_4, CType(4, Short))
        Me._lblUnitType_4.Location = New System.Drawing.Point(8, 189)
        Me._lblUnitType_4.Name = "_lblUnitType_4"
        Me._lblUnitType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_4.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_4.TabIndex = 48
        Me._lblUnitType_4.Text = "dimensions"
        '
        '_lblUnitType_5
        '
        Me._lblUnitType_5.AutoSize = True
        Me._lblUnitType_5.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_5, CType(5, Short))
        Me._lblUnitType_5.Location = New System.Drawing.Point(8, 213)
        Me._lblUnitType_5.Name = "_lblUnitType_5"
        Me._lblUnitType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_5.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_5.TabIndex = 50
        Me._lblUnitType_5.Text = "dimensions"
        '
        '_lblUnitType_6
        '
        Me._lblUnitType_6.AutoSize = True
        Me._lblUnitType_6.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_6, CType(6, Short))
        Me._lblUnitType_6.Location = New System.Drawing.Point(8, 237)
        Me._lblUnitType_6.Name = "_lblUnitType_6"
        Me._lblUnitType_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_6.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_6.TabIndex = 52
        Me._lblUnitType_6.Text = "dimensions"
        '
        '_lblUnitType_7
        '
        Me._lblUnitType_7.AutoSize = True
        Me._lblUnitType_7.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_7, CType(7, Short))
        Me._lblUnitType_7.Location = New System.Drawing.Point(8, 261)
        Me._lblUnitType_7.Name = "_lblUnitType_7"
        Me._lblUnitType_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_7.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_7.TabIndex = 54
        Me._lblUnitType_7.Text = "dimensions"
        '
        '_lblUnitType_8
        '
        Me._lblUnitType_8.AutoSize = True
        Me._lblUnitType_8.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_8, CType(8, Short))
        Me._lblUnitType_8.Location = New System.Drawing.Point(8, 285)
        Me._lblUnitType_8.Name = "_lblUnitType_8"
        Me._lblUnitType_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_8.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_8.TabIndex = 56
        Me._lblUnitType_8.Text = "dimensions"
        '
        '_lblUnitType_9
        '
        Me._lblUnitType_9.AutoSize = True
        Me._lblUnitType_9.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_9, CType(9, Short))
        Me._lblUnitType_9.Location = New System.Drawing.Point(8, 309)
        Me._lblUnitType_9.Name = "_lblUnitType_9"
        Me._lblUnitType_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_9.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_9.TabIndex = 58
        Me._lblUnitType_9.Text = "dimensions"
        '
        '_lblUnitType_10
        '
        Me._lblUnitType_10.AutoSize = True
        Me._lblUnitType_10.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_10, CType(10, Short))
        Me._lblUnitType_10.Location = New System.Drawing.Point(8, 336)
        Me._lblUnitType_10.Name = "_lblUnitType_10"
        Me._lblUnitType_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_10.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_10.TabIndex = 60
        Me._lblUnitType_10.Text = "dimensions"
        '
        '_hlblUnitType_1
        '
        Me._hlblUnitType_1.AutoSize = True
        Me._hlblUnitType_1.BackColor = System.Drawing.Color.Transparent
        Me._hlblUnitType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._hlblUnitType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._hlblUnitType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hlblUnitType.SetIndex(Me._hlblUnitType_1, CType(1, Short))
        Me._hlblUnitType_1.Location = New System.Drawing.Point(272, 64)
        Me._hlblUnitType_1.Name = "_hlblUnitType_1"
        Me._hlblUnitType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hlblUnitType_1.Size = New System.Drawing.Size(74, 14)
        Me._hlblUnitType_1.TabIndex = 62
        Me._hlblUnitType_1.Text = "#-774#''Types"
        '
        '_lblUnitType_11
        '
        Me._lblUnitType_11.AutoSize = True
        Me._lblUnitType_11.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_11, CType(11, Short))
        Me._lblUnitType_11.Location = New System.Drawing.Point(8, 360)
        Me._lblUnitType_11.Name = "_lblUnitType_11"
        Me._lblUnitType_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_11.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_11.TabIndex = 65
        Me._lblUnitType_11.Text = "dimensions"
        '
        '_lblUnitType_12
        '
        Me._lblUnitType_12.AutoSize = True
        Me._lblUnitType_12.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_12, CType(12, Short))
        Me._lblUnitType_12.Location = New System.Drawing.Point(8, 378)
        Me._lblUnitType_12.Name = "_lblUnitType_12"
        Me._lblUnitType_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_12.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_12.TabIndex = 67
        Me._lblUnitType_12.Text = "dimensions"
        '
        '_lblUnitType_13
        '
        Me._lblUnitType_13.AutoSize = True
        Me._lblUnitType_13.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_13, CType(13, Short))
        Me._lblUnitType_13.Location = New System.Drawing.Point(272, 96)
        Me._lblUnitType_13.Name = "_lblUnitType_13"
        Me._lblUnitType_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_13.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_13.TabIndex = 69
        Me._lblUnitType_13.Text = "dimensions"
        '
        '_lblUnitType_14
        '
        Me._lblUnitType_14.AutoSize = True
        Me._lblUnitType_14.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_14, CType(14, Short))
        Me._lblUnitType_14.Location = New System.Drawing.Point(272, 120)
        Me._lblUnitType_14.Name = "_lblUnitType_14"
        Me._lblUnitType_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_14.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_14.TabIndex = 71
        Me._lblUnitType_14.Text = "dimensions"
        '
        '_lblUnitType_15
        '
        Me._lblUnitType_15.AutoSize = True
        Me._lblUnitType_15.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_15, CType(15, Short))
        Me._lblUnitType_15.Location = New System.Drawing.Point(272, 144)
        Me._lblUnitType_15.Name = "_lblUnitType_15"
        Me._lblUnitType_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_15.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_15.TabIndex = 73
        Me._lblUnitType_15.Text = "dimensions"
        '
        '_lblUnitType_16
        '
        Me._lblUnitType_16.AutoSize = True
        Me._lblUnitType_16.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_16, CType(16, Short))
        Me._lblUnitType_16.Location = New System.Drawing.Point(272, 168)
        Me._lblUnitType_16.Name = "_lblUnitType_16"
        Me._lblUnitType_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_16.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_16.TabIndex = 75
        Me._lblUnitType_16.Text = "dimensions"
        '
        '_lblUnitType_17
        '
        Me._lblUnitType_17.AutoSize = True
        Me._lblUnitType_17.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_17, CType(17, Short))
        Me._lblUnitType_17.Location = New System.Drawing.Point(272, 192)
        Me._lblUnitType_17.Name = "_lblUnitType_17"
        Me._lblUnitType_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_17.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_17.TabIndex = 77
        Me._lblUnitType_17.Text = "dimensions"
        '
        '_lblUnitType_18
        '
        Me._lblUnitType_18.AutoSize = True
        Me._lblUnitType_18.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_18, CType(18, Short))
        Me._lblUnitType_18.Location = New System.Drawing.Point(272, 216)
        Me._lblUnitType_18.Name = "_lblUnitType_18"
        Me._lblUnitType_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_18.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_18.TabIndex = 79
        Me._lblUnitType_18.Text = "dimensions"
        '
        '_lblUnitType_19
        '
        Me._lblUnitType_19.AutoSize = True
        Me._lblUnitType_19.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_19, CType(19, Short))
        Me._lblUnitType_19.Location = New System.Drawing.Point(272, 240)
        Me._lblUnitType_19.Name = "_lblUnitType_19"
        Me._lblUnitType_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_19.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_19.TabIndex = 81
        Me._lblUnitType_19.Text = "dimensions"
        '
        '_lblUnitType_20
        '
        Me._lblUnitType_20.AutoSize = True
        Me._lblUnitType_20.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_20, CType(20, Short))
        Me._lblUnitType_20.Location = New System.Drawing.Point(272, 264)
        Me._lblUnitType_20.Name = "_lblUnitType_20"
        Me._lblUnitType_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_20.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_20.TabIndex = 83
        Me._lblUnitType_20.Text = "dimensions"
        '
        '_lblUnitType_21
        '
        Me._lblUnitType_21.AutoSize = True
        Me._lblUnitType_21.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_21, CType(21, Short))
        Me._lblUnitType_21.Location = New System.Drawing.Point(272, 288)
        Me._lblUnitType_21.Name = "_lblUnitType_21"
        Me._lblUnitType_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_21.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_21.TabIndex = 87
        Me._lblUnitType_21.Text = "dimensions"
        '
        '_lblUnitType_22
        '
        Me._lblUnitType_22.AutoSize = True
        Me._lblUnitType_22.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_22, CType(22, Short))
        Me._lblUnitType_22.Location = New System.Drawing.Point(272, 312)
        Me._lblUnitType_22.Name = "_lblUnitType_22"
        Me._lblUnitType_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_22.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_22.TabIndex = 89
        Me._lblUnitType_22.Text = "dimensions"
        '
        '_lblUnitType_23
        '
        Me._lblUnitType_23.AutoSize = True
        Me._lblUnitType_23.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_23, CType(23, Short))
        Me._lblUnitType_23.Location = New System.Drawing.Point(272, 336)
        Me._lblUnitType_23.Name = "_lblUnitType_23"
        Me._lblUnitType_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_23.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_23.TabIndex = 97
        Me._lblUnitType_23.Text = "dimensions"
        '
        '_lblUnitType_24
        '
        Me._lblUnitType_24.AutoSize = True
        Me._lblUnitType_24.BackColor = System.Drawing.Color.Transparent
        Me._lblUnitType_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitType_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitType_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitType.SetIndex(Me._lblUnitType_24, CType(24, Short))
        Me._lblUnitType_24.Location = New System.Drawing.Point(272, 355)
        Me._lblUnitType_24.Name = "_lblUnitType_24"
        Me._lblUnitType_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitType_24.Size = New System.Drawing.Size(61, 14)
        Me._lblUnitType_24.TabIndex = 101
        Me._lblUnitType_24.Text = "dimensions"
        '
        'imgUNIT_DEFAUT
        '
        Me.imgUNIT_DEFAUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNIT_DEFAUT.Location = New System.Drawing.Point(8, 3)
        Me.imgUNIT_DEFAUT.Name = "imgUNIT_DEFAUT"
        Me.imgUNIT_DEFAUT.Size = New System.Drawing.Size(22, 30)
        Me.imgUNIT_DEFAUT.TabIndex = 88
        Me.imgUNIT_DEFAUT.TabStop = False
        '
        'imgSAVE_MLU
        '
        Me.imgSAVE_MLU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE_MLU.Location = New System.Drawing.Point(36, 3)
        Me.imgSAVE_MLU.Name = "imgSAVE_MLU"
        Me.imgSAVE_MLU.Size = New System.Drawing.Size(25, 30)
        Me.imgSAVE_MLU.TabIndex = 90
        Me.imgSAVE_MLU.TabStop = False
        '
        'imgLOAD_MLU
        '
        Me.imgLOAD_MLU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD_MLU.Location = New System.Drawing.Point(72, 3)
        Me.imgLOAD_MLU.Name = "imgLOAD_MLU"
        Me.imgLOAD_MLU.Size = New System.Drawing.Size(23, 30)
        Me.imgLOAD_MLU.TabIndex = 91
        Me.imgLOAD_MLU.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(272, 391)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 14)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "pentes arbalétriers"
        '
        '_cmbLstUnit_0
        '
        Me._cmbLstUnit_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_0, CType(0, Short))
        Me._cmbLstUnit_0.Location = New System.Drawing.Point(136, 88)
        Me._cmbLstUnit_0.Name = "_cmbLstUnit_0"
        Me._cmbLstUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_0.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_0.TabIndex = 36
        '
        '_cmbLstUnit_1
        '
        Me._cmbLstUnit_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_1, CType(1, Short))
        Me._cmbLstUnit_1.Location = New System.Drawing.Point(136, 112)
        Me._cmbLstUnit_1.Name = "_cmbLstUnit_1"
        Me._cmbLstUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_1.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_1.TabIndex = 41
        '
        '_cmbLstUnit_2
        '
        Me._cmbLstUnit_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_2, CType(2, Short))
        Me._cmbLstUnit_2.Location = New System.Drawing.Point(136, 136)
        Me._cmbLstUnit_2.Name = "_cmbLstUnit_2"
        Me._cmbLstUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_2.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_2.TabIndex = 43
        '
        '_cmbLstUnit_3
        '
        Me._cmbLstUnit_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_3, CType(3, Short))
        Me._cmbLstUnit_3.Location = New System.Drawing.Point(136, 160)
        Me._cmbLstUnit_3.Name = "_cmbLstUnit_3"
        Me._cmbLstUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_3.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_3.TabIndex = 45
        '
        '_cmbLstUnit_4
        '
        Me._cmbLstUnit_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_4, CType(4, Short))
        Me._cmbLstUnit_4.Location = New System.Drawing.Point(136, 184)
        Me._cmbLstUnit_4.Name = "_cmbLstUnit_4"
        Me._cmbLstUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_4.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_4.TabIndex = 47
        '
        '_cmbLstUnit_5
        '
        Me._cmbLstUnit_5.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_5, CType(5, Short))
        Me._cmbLstUnit_5.Location = New System.Drawing.Point(136, 208)
        Me._cmbLstUnit_5.Name = "_cmbLstUnit_5"
        Me._cmbLstUnit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_5.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_5.TabIndex = 49
        '
        '_cmbLstUnit_6
        '
        Me._cmbLstUnit_6.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_6, CType(6, Short))
        Me._cmbLstUnit_6.Location = New System.Drawing.Point(136, 232)
        Me._cmbLstUnit_6.Name = "_cmbLstUnit_6"
        Me._cmbLstUnit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_6.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_6.TabIndex = 51
        '
        '_cmbLstUnit_7
        '
        Me._cmbLstUnit_7.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_7, CType(7, Short))
        Me._cmbLstUnit_7.Location = New System.Drawing.Point(136, 256)
        Me._cmbLstUnit_7.Name = "_cmbLstUnit_7"
        Me._cmbLstUnit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_7.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_7.TabIndex = 53
        '
        '_cmbLstUnit_8
        '
        Me._cmbLstUnit_8.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_8, CType(8, Short))
        Me._cmbLstUnit_8.Location = New System.Drawing.Point(136, 280)
        Me._cmbLstUnit_8.Name = "_cmbLstUnit_8"
        Me._cmbLstUnit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_8.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_8.TabIndex = 55
        '
        '_cmbLstUnit_9
        '
        Me._cmbLstUnit_9.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_9, CType(9, Short))
        Me._cmbLstUnit_9.Location = New System.Drawing.Point(136, 304)
        Me._cmbLstUnit_9.Name = "_cmbLstUnit_9"
        Me._cmbLstUnit_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_9.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_9.TabIndex = 57
        '
        '_cmbLstUnit_10
        '
        Me._cmbLstUnit_10.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_10, CType(10, Short))
        Me._cmbLstUnit_10.Location = New System.Drawing.Point(136, 328)
        Me._cmbLstUnit_10.Name = "_cmbLstUnit_10"
        Me._cmbLstUnit_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_10.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_10.TabIndex = 59
        '
        '_cmbLstUnit_11
        '
        Me._cmbLstUnit_11.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_11, CType(11, Short))
        Me._cmbLstUnit_11.Location = New System.Drawing.Point(136, 352)
        Me._cmbLstUnit_11.Name = "_cmbLstUnit_11"
        Me._cmbLstUnit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_11.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_11.TabIndex = 64
        '
        '_cmbLstUnit_12
        '
        Me._cmbLstUnit_12.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_12, CType(12, Short))
        Me._cmbLstUnit_12.Location = New System.Drawing.Point(136, 375)
        Me._cmbLstUnit_12.Name = "_cmbLstUnit_12"
        Me._cmbLstUnit_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_12.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_12.TabIndex = 66
        '
        '_cmbLstUnit_13
        '
        Me._cmbLstUnit_13.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_13, CType(13, Short))
        Me._cmbLstUnit_13.Location = New System.Drawing.Point(400, 88)
        Me._cmbLstUnit_13.Name = "_cmbLstUnit_13"
        Me._cmbLstUnit_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_13.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_13.TabIndex = 68
        '
        '_cmbLstUnit_14
        '
        Me._cmbLstUnit_14.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_14, CType(14, Short))
        Me._cmbLstUnit_14.Location = New System.Drawing.Point(400, 112)
        Me._cmbLstUnit_14.Name = "_cmbLstUnit_14"
        Me._cmbLstUnit_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_14.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_14.TabIndex = 70
        '
        '_cmbLstUnit_15
        '
        Me._cmbLstUnit_15.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_15, CType(15, Short))
        Me._cmbLstUnit_15.Location = New System.Drawing.Point(400, 136)
        Me._cmbLstUnit_15.Name = "_cmbLstUnit_15"
        Me._cmbLstUnit_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_15.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_15.TabIndex = 72
        '
        '_cmbLstUnit_16
        '
        Me._cmbLstUnit_16.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_16, CType(16, Short))
        Me._cmbLstUnit_16.Location = New System.Drawing.Point(400, 160)
        Me._cmbLstUnit_16.Name = "_cmbLstUnit_16"
        Me._cmbLstUnit_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_16.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_16.TabIndex = 74
        '
        '_cmbLstUnit_17
        '
        Me._cmbLstUnit_17.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_17, CType(17, Short))
        Me._cmbLstUnit_17.Location = New System.Drawing.Point(400, 184)
        Me._cmbLstUnit_17.Name = "_cmbLstUnit_17"
        Me._cmbLstUnit_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_17.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_17.TabIndex = 76
        '
        '_cmbLstUnit_18
        '
        Me._cmbLstUnit_18.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_18, CType(18, Short))
        Me._cmbLstUnit_18.Location = New System.Drawing.Point(400, 208)
        Me._cmbLstUnit_18.Name = "_cmbLstUnit_18"
        Me._cmbLstUnit_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_18.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_18.TabIndex = 78
        '
        '_cmbLstUnit_19
        '
        Me._cmbLstUnit_19.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_19, CType(19, Short))
        Me._cmbLstUnit_19.Location = New System.Drawing.Point(400, 232)
        Me._cmbLstUnit_19.Name = "_cmbLstUnit_19"
        Me._cmbLstUnit_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_19.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_19.TabIndex = 80
        '
        '_cmbLstUnit_20
        '
        Me._cmbLstUnit_20.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_20, CType(20, Short))
        Me._cmbLstUnit_20.Location = New System.Drawing.Point(400, 256)
        Me._cmbLstUnit_20.Name = "_cmbLstUnit_20"
        Me._cmbLstUnit_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_20.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_20.TabIndex = 82
        '
        '_cmbLstUnit_21
        '
        Me._cmbLstUnit_21.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_21, CType(21, Short))
        Me._cmbLstUnit_21.Location = New System.Drawing.Point(400, 280)
        Me._cmbLstUnit_21.Name = "_cmbLstUnit_21"
        Me._cmbLstUnit_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_21.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_21.TabIndex = 86
        '
        '_cmbLstUnit_22
        '
        Me._cmbLstUnit_22.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_22, CType(22, Short))
        Me._cmbLstUnit_22.Location = New System.Drawing.Point(400, 304)
        Me._cmbLstUnit_22.Name = "_cmbLstUnit_22"
        Me._cmbLstUnit_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_22.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_22.TabIndex = 88
        '
        '_cmbLstUnit_23
        '
        Me._cmbLstUnit_23.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_23, CType(23, Short))
        Me._cmbLstUnit_23.Location = New System.Drawing.Point(400, 328)
        Me._cmbLstUnit_23.Name = "_cmbLstUnit_23"
        Me._cmbLstUnit_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_23.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_23.TabIndex = 96
        '
        '_cmbLstUnit_24
        '
        Me._cmbLstUnit_24.BackColor = System.Drawing.SystemColors.Window
        Me._cmbLstUnit_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbLstUnit_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbLstUnit_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbLstUnit_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLstUnit.SetIndex(Me._cmbLstUnit_24, CType(24, Short))
        Me._cmbLstUnit_24.Location = New System.Drawing.Point(399, 352)
        Me._cmbLstUnit_24.Name = "_cmbLstUnit_24"
        Me._cmbLstUnit_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbLstUnit_24.Size = New System.Drawing.Size(122, 22)
        Me._cmbLstUnit_24.TabIndex = 100
        '
        'cmbPENTE
        '
        Me.cmbPENTE.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPENTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPENTE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPENTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPENTE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPENTE.Location = New System.Drawing.Point(400, 388)
        Me.cmbPENTE.Name = "cmbPENTE"
        Me.cmbPENTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPENTE.Size = New System.Drawing.Size(122, 22)
        Me.cmbPENTE.TabIndex = 95
        Me.cmbPENTE.Tag = "PENTE"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_Disable_StreamWriter)
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_UseStreamWriterForFileSaves)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdWhereDLLrtf)
        Me._SSTab1_TabPage3.Controls.Add(Me.chkSavDerMnu)
        Me._SSTab1_TabPage3.Controls.Add(Me.chkAutoNumFile)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblEditorName)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblRTFediteur)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblOutputFile)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblOutputFileName)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(532, 413)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Fichiers de sortie"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'lbl_Disable_StreamWriter
        '
        Me.lbl_Disable_StreamWriter.Location = New System.Drawing.Point(8, 349)
        Me.lbl_Disable_StreamWriter.Name = "lbl_Disable_StreamWriter"
        Me.lbl_Disable_StreamWriter.Size = New System.Drawing.Size(418, 29)
        Me.lbl_Disable_StreamWriter.TabIndex = 88
        Me.lbl_Disable_StreamWriter.Text = "créer un fichier NO_STREAM_WRITER.TXT dans le dossier bin pour désactiver l'accél" & _
            "ération des écritures/lectures de fichiers"
        '
        'lbl_UseStreamWriterForFileSaves
        '
        Me.lbl_UseStreamWriterForFileSaves.AutoSize = True
        Me.lbl_UseStreamWriterForFileSaves.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UseStreamWriterForFileSaves.Location = New System.Drawing.Point(8, 326)
        Me.lbl_UseStreamWriterForFileSaves.Name = "lbl_UseStreamWriterForFileSaves"
        Me.lbl_UseStreamWriterForFileSaves.Size = New System.Drawing.Size(172, 14)
        Me.lbl_UseStreamWriterForFileSaves.TabIndex = 87
        Me.lbl_UseStreamWriterForFileSaves.Text = "UseStreamWriterForFileSaves"
        '
        'cmdWhereDLLrtf
        '
        Me.cmdWhereDLLrtf.Location = New System.Drawing.Point(23, 153)
        Me.cmdWhereDLLrtf.Name = "cmdWhereDLLrtf"
        Me.cmdWhereDLLrtf.Size = New System.Drawing.Size(284, 31)
        Me.cmdWhereDLLrtf.TabIndex = 86
        Me.cmdWhereDLLrtf.Text = "Localisation de la DLL RTF"
        Me.cmdWhereDLLrtf.UseVisualStyleBackColor = True
        '
        'chkSavDerMnu
        '
        Me.chkSavDerMnu.BackColor = System.Drawing.Color.Transparent
        Me.chkSavDerMnu.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSavDerMnu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSavDerMnu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSavDerMnu.Location = New System.Drawing.Point(11, 228)
        Me.chkSavDerMnu.Name = "chkSavDerMnu"
        Me.chkSavDerMnu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSavDerMnu.Size = New System.Drawing.Size(297, 17)
        Me.chkSavDerMnu.TabIndex = 85
        Me.chkSavDerMnu.Tag = "Sav_DerMnu"
        Me.chkSavDerMnu.Text = "ajouter à la liste des fichiers récents"
        Me.chkSavDerMnu.UseVisualStyleBackColor = False
        '
        'chkAutoNumFile
        '
        Me.chkAutoNumFile.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoNumFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoNumFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoNumFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoNumFile.Location = New System.Drawing.Point(11, 212)
        Me.chkAutoNumFile.Name = "chkAutoNumFile"
        Me.chkAutoNumFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoNumFile.Size = New System.Drawing.Size(321, 17)
        Me.chkAutoNumFile.TabIndex = 84
        Me.chkAutoNumFile.Tag = "Auto_Num_File"
        Me.chkAutoNumFile.Text = "incrémenter automatiquement le fichier d'édition"
        Me.chkAutoNumFile.UseVisualStyleBackColor = False
        '
        'lblEditorName
        '
        Me.lblEditorName.BackColor = System.Drawing.Color.Transparent
        Me.lblEditorName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditorName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditorName.Location = New System.Drawing.Point(8, 31)
        Me.lblEditorName.Name = "lblEditorName"
        Me.lblEditorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditorName.Size = New System.Drawing.Size(518, 54)
        Me.lblEditorName.TabIndex = 40
        Me.lblEditorName.Text = "nom et chemin de l'éditeur de notes"
        '
        'lblRTFediteur
        '
        Me.lblRTFediteur.AutoSize = True
        Me.lblRTFediteur.BackColor = System.Drawing.Color.Transparent
        Me.lblRTFediteur.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRTFediteur.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRTFediteur.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRTFediteur.Location = New System.Drawing.Point(8, 13)
        Me.lblRTFediteur.Name = "lblRTFediteur"
        Me.lblRTFediteur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRTFediteur.Size = New System.Drawing.Size(242, 14)
        Me.lblRTFediteur.TabIndex = 39
        Me.lblRTFediteur.Text = "Editeur de notes (cliquer ici pour changer):"
        '
        'lblOutputFile
        '
        Me.lblOutputFile.AutoSize = True
        Me.lblOutputFile.BackColor = System.Drawing.Color.Transparent
        Me.lblOutputFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOutputFile.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutputFile.Location = New System.Drawing.Point(8, 94)
        Me.lblOutputFile.Name = "lblOutputFile"
        Me.lblOutputFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutputFile.Size = New System.Drawing.Size(98, 14)
        Me.lblOutputFile.TabIndex = 38
        Me.lblOutputFile.Text = "Fichier d'édition:"
        '
        'lblOutputFileName
        '
        Me.lblOutputFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblOutputFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOutputFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutputFileName.Location = New System.Drawing.Point(8, 110)
        Me.lblOutputFileName.Name = "lblOutputFileName"
        Me.lblOutputFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutputFileName.Size = New System.Drawing.Size(518, 75)
        Me.lblOutputFileName.TabIndex = 37
        Me.lblOutputFileName.Text = "nom du fichier d'édition"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(192, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 25)
        Me.imgAIDE.TabIndex = 94
        Me.imgAIDE.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(72, 4)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(27, 27)
        Me.imgVALIDER.TabIndex = 95
        Me.imgVALIDER.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(7, 3)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
        Me.imgQUIT.TabIndex = 96
        Me.imgQUIT.TabStop = False
        '
        'RTF_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(542, 479)
        Me.ControlBox = False
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(583, 109)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RTF_Options"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "RTF_Options_3"
        Me.Text = "Options d'édition RTF"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.frmMARGINS.ResumeLayout(False)
        Me.frmMARGINS.PerformLayout()
        Me.frmPiedPage.ResumeLayout(False)
        Me.frmPiedPage.PerformLayout()
        Me.frmTetePage.ResumeLayout(False)
        Me.frmTetePage.PerformLayout()
        Me.frmPapier.ResumeLayout(False)
        Me.frmPapier.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        CType(Me.imgUNIT_DEFAUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE_MLU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD_MLU, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLstUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlblUnitType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnités, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
