Partial Friend Class VAL_DEFAUT
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line6_4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line7_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line7_5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line7_6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line7_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line7_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line7_4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line7_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line6_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line2_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line2_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line1_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me._Label1_2 = New System.Windows.Forms.Label
        Me.cmbFICBOU = New System.Windows.Forms.ComboBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._cmbBL1_ER_4 = New System.Windows.Forms.ComboBox
        Me._cmbBL1_ER_3 = New System.Windows.Forms.ComboBox
        Me._cmbBL1_ER_2 = New System.Windows.Forms.ComboBox
        Me._cmbBL1_ER_1 = New System.Windows.Forms.ComboBox
        Me._cmbBL1_ER_0 = New System.Windows.Forms.ComboBox
        Me._cmbEP_4 = New System.Windows.Forms.ComboBox
        Me._cmbEP_3 = New System.Windows.Forms.ComboBox
        Me._cmbEP_2 = New System.Windows.Forms.ComboBox
        Me._cmbEP_1 = New System.Windows.Forms.ComboBox
        Me._cmbEP_0 = New System.Windows.Forms.ComboBox
        Me._chkBEXT_0 = New System.Windows.Forms.CheckBox
        Me._chkBEXT_1 = New System.Windows.Forms.CheckBox
        Me._chkBEXT_2 = New System.Windows.Forms.CheckBox
        Me._chkBEXT_3 = New System.Windows.Forms.CheckBox
        Me._chkBEXT_4 = New System.Windows.Forms.CheckBox
        Me._txtDIA_0 = New System.Windows.Forms.TextBox
        Me._txtDIA_1 = New System.Windows.Forms.TextBox
        Me._txtDIA_2 = New System.Windows.Forms.TextBox
        Me._txtDIA_3 = New System.Windows.Forms.TextBox
        Me._txtDIA_4 = New System.Windows.Forms.TextBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbCLSBOU = New System.Windows.Forms.ComboBox
        Me.cmdOptCal_Enc = New System.Windows.Forms.Button
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.SSTab2 = New System.Windows.Forms.TabControl
        Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblChape_Bouchon = New System.Windows.Forms.Label
        Me.txtO5_BDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.txtO5_BDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_EDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.cmbO5_MatDef_Platrect = New System.Windows.Forms.ComboBox
        Me.txtO5_EDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_Gchp_EChp_mini = New System.Windows.Forms.TextBox
        Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtO5_BGDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.txtO5_BGDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_EGDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.txtO5_EGDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_GCoinSupDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_GCoinInfDef_Plat_Pot = New System.Windows.Forms.TextBox
        Me.txtO5_GCoinSupDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.txtO5_GCoinInfDef_Plat_Fai = New System.Windows.Forms.TextBox
        Me.txtO5_Gchp_EGou_Def = New System.Windows.Forms.TextBox
        Me.txtO5_Gchp_Lng_Pen = New System.Windows.Forms.TextBox
        Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmbO5Plat_Bou_Cls = New System.Windows.Forms.ComboBox
        Me.cmbO5PlatPot_Bou_Dia = New System.Windows.Forms.ComboBox
        Me.cmbO5PlatFai_Bou_Dia = New System.Windows.Forms.ComboBox
        Me.cmbO5_GChp_DiaBou = New System.Windows.Forms.ComboBox
        Me.cmbO5_GChp_NbBou = New System.Windows.Forms.ComboBox
        Me._SSTab2_TabPage3 = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblO5_jeu_ecrou_soud = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtO5_jeu_ecrou_soud = New System.Windows.Forms.TextBox
        Me.cmbTypGou = New System.Windows.Forms.ComboBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVAL = New System.Windows.Forms.PictureBox
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line1 = New LineShapeArray(Me.components)
        Me.Line2 = New LineShapeArray(Me.components)
        Me.Line6 = New LineShapeArray(Me.components)
        Me.Line7 = New LineShapeArray(Me.components)
        Me.chkBEXT = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbBL1_ER = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbEP = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.txtDIA = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me.SSTab2.SuspendLayout()
        Me._SSTab2_TabPage0.SuspendLayout()
        Me._SSTab2_TabPage1.SuspendLayout()
        Me._SSTab2_TabPage2.SuspendLayout()
        Me._SSTab2_TabPage3.SuspendLayout()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBL1_ER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDIA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(240, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(31, 14)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Raid."
        Me.ToolTip1.SetToolTip(Me.Label7, "Raidisseurs de boulons extérieurs")
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line6_4, Me._Line6_5, Me._Line6_6, Me._Line6_7})
        Me.ShapeContainer5.Size = New System.Drawing.Size(325, 208)
        Me.ShapeContainer5.TabIndex = 0
        Me.ShapeContainer5.TabStop = False
        '
        '_Line6_4
        '
        Me._Line6_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_4, 4)
        Me._Line6_4.Name = "_Line6_4"
        Me._Line6_4.X1 = -5000
        Me._Line6_4.X2 = -4664
        Me._Line6_4.Y1 = 24
        Me._Line6_4.Y2 = 24
        '
        '_Line6_5
        '
        Me._Line6_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_5, 5)
        Me._Line6_5.Name = "_Line6_5"
        Me._Line6_5.X1 = -5000
        Me._Line6_5.X2 = -4664
        Me._Line6_5.Y1 = 48
        Me._Line6_5.Y2 = 48
        '
        '_Line6_6
        '
        Me._Line6_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_6, 6)
        Me._Line6_6.Name = "_Line6_6"
        Me._Line6_6.X1 = -5008
        Me._Line6_6.X2 = -4672
        Me._Line6_6.Y1 = 104
        Me._Line6_6.Y2 = 104
        '
        '_Line6_7
        '
        Me._Line6_7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_7, 7)
        Me._Line6_7.Name = "_Line6_7"
        Me._Line6_7.X1 = -5000
        Me._Line6_7.X2 = -4664
        Me._Line6_7.Y1 = 160
        Me._Line6_7.Y2 = 160
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line7_3, Me._Line7_5, Me._Line7_6, Me._Line6_3})
        Me.ShapeContainer4.Size = New System.Drawing.Size(325, 208)
        Me.ShapeContainer4.TabIndex = 65
        Me.ShapeContainer4.TabStop = False
        '
        '_Line7_3
        '
        Me._Line7_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_3, 3)
        Me._Line7_3.Name = "_Line7_3"
        Me._Line7_3.X1 = -5000
        Me._Line7_3.X2 = -4664
        Me._Line7_3.Y1 = 24
        Me._Line7_3.Y2 = 24
        '
        '_Line7_5
        '
        Me._Line7_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_5, 5)
        Me._Line7_5.Name = "_Line7_5"
        Me._Line7_5.X1 = -5000
        Me._Line7_5.X2 = -4672
        Me._Line7_5.Y1 = 48
        Me._Line7_5.Y2 = 48
        '
        '_Line7_6
        '
        Me._Line7_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_6, 6)
        Me._Line7_6.Name = "_Line7_6"
        Me._Line7_6.X1 = -5000
        Me._Line7_6.X2 = -4672
        Me._Line7_6.Y1 = 104
        Me._Line7_6.Y2 = 104
        '
        '_Line6_3
        '
        Me._Line6_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_3, 3)
        Me._Line6_3.Name = "_Line6_3"
        Me._Line6_3.X1 = -5000
        Me._Line6_3.X2 = -4664
        Me._Line6_3.Y1 = 160
        Me._Line6_3.Y2 = 160
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line7_1, Me._Line7_2, Me._Line6_2, Me._Line7_4})
        Me.ShapeContainer3.Size = New System.Drawing.Size(325, 208)
        Me.ShapeContainer3.TabIndex = 61
        Me.ShapeContainer3.TabStop = False
        '
        '_Line7_1
        '
        Me._Line7_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_1, 1)
        Me._Line7_1.Name = "_Line7_1"
        Me._Line7_1.X1 = -1
        Me._Line7_1.X2 = 327
        Me._Line7_1.Y1 = 29
        Me._Line7_1.Y2 = 29
        '
        '_Line7_2
        '
        Me._Line7_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_2, 2)
        Me._Line7_2.Name = "_Line7_2"
        Me._Line7_2.X1 = -3
        Me._Line7_2.X2 = 325
        Me._Line7_2.Y1 = 3
        Me._Line7_2.Y2 = 3
        '
        '_Line6_2
        '
        Me._Line6_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_2, 2)
        Me._Line6_2.Name = "_Line6_2"
        Me._Line6_2.X1 = -8
        Me._Line6_2.X2 = 328
        Me._Line6_2.Y1 = 160
        Me._Line6_2.Y2 = 160
        '
        '_Line7_4
        '
        Me._Line7_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_4, 4)
        Me._Line7_4.Name = "_Line7_4"
        Me._Line7_4.X1 = 0
        Me._Line7_4.X2 = 328
        Me._Line7_4.Y1 = 104
        Me._Line7_4.Y2 = 104
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line7_0, Me.Line3, Me._Line6_0, Me._Line6_1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(325, 208)
        Me.ShapeContainer2.TabIndex = 63
        Me.ShapeContainer2.TabStop = False
        '
        '_Line7_0
        '
        Me._Line7_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.SetIndex(Me._Line7_0, 0)
        Me._Line7_0.Name = "_Line7_0"
        Me._Line7_0.X1 = -5000
        Me._Line7_0.X2 = -4672
        Me._Line7_0.Y1 = 24
        Me._Line7_0.Y2 = 24
        '
        'Line3
        '
        Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = -5000
        Me.Line3.X2 = -4672
        Me.Line3.Y1 = 48
        Me.Line3.Y2 = 48
        '
        '_Line6_0
        '
        Me._Line6_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_0, 0)
        Me._Line6_0.Name = "_Line6_0"
        Me._Line6_0.X1 = -5000
        Me._Line6_0.X2 = -4664
        Me._Line6_0.Y1 = 104
        Me._Line6_0.Y2 = 104
        '
        '_Line6_1
        '
        Me._Line6_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.SetIndex(Me._Line6_1, 1)
        Me._Line6_1.Name = "_Line6_1"
        Me._Line6_1.X1 = -5008
        Me._Line6_1.X2 = -4672
        Me._Line6_1.Y1 = 160
        Me._Line6_1.Y2 = 160
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line2_0, Me._Line2_1, Me._Line2_2, Me._Line2_3, Me._Line1_0, Me._Line1_1, Me.Line4, Me.Line5})
        Me.ShapeContainer1.Size = New System.Drawing.Size(525, 215)
        Me.ShapeContainer1.TabIndex = 78
        Me.ShapeContainer1.TabStop = False
        '
        '_Line2_0
        '
        Me._Line2_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_0, 0)
        Me._Line2_0.Name = "_Line2_0"
        Me._Line2_0.X1 = 0
        Me._Line2_0.X2 = 525
        Me._Line2_0.Y1 = 43
        Me._Line2_0.Y2 = 43
        '
        '_Line2_1
        '
        Me._Line2_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_1, 1)
        Me._Line2_1.Name = "_Line2_1"
        Me._Line2_1.X1 = 0
        Me._Line2_1.X2 = 525
        Me._Line2_1.Y1 = 76
        Me._Line2_1.Y2 = 76
        '
        '_Line2_2
        '
        Me._Line2_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_2, 2)
        Me._Line2_2.Name = "_Line2_2"
        Me._Line2_2.X1 = 0
        Me._Line2_2.X2 = 525
        Me._Line2_2.Y1 = 110
        Me._Line2_2.Y2 = 110
        '
        '_Line2_3
        '
        Me._Line2_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_3, 3)
        Me._Line2_3.Name = "_Line2_3"
        Me._Line2_3.X1 = 0
        Me._Line2_3.X2 = 525
        Me._Line2_3.Y1 = 143
        Me._Line2_3.Y2 = 143
        '
        '_Line1_0
        '
        Me._Line1_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.SetIndex(Me._Line1_0, 0)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.X1 = 161
        Me._Line1_0.X2 = 161
        Me._Line1_0.Y1 = -9
        Me._Line1_0.Y2 = 231
        '
        '_Line1_1
        '
        Me._Line1_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.SetIndex(Me._Line1_1, 1)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.X1 = 287
        Me._Line1_1.X2 = 287
        Me._Line1_1.Y1 = -6
        Me._Line1_1.Y2 = 211
        '
        'Line4
        '
        Me.Line4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 404
        Me.Line4.X2 = 404
        Me.Line4.Y1 = 15
        Me.Line4.Y2 = 214
        '
        'Line5
        '
        Me.Line5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0
        Me.Line5.X2 = 525
        Me.Line5.Y1 = 176
        Me.Line5.Y2 = 176
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(2, 32)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 4
        Me.SSTab1.Size = New System.Drawing.Size(553, 340)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "VAL_DEF"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me._Label1_2)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbFICBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame2)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbCLSBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdOptCal_Enc)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(545, 314)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Encastrements"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(9, 19)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(89, 17)
        Me._Label1_2.TabIndex = 23
        Me._Label1_2.Text = "Choix Boulons:"
        '
        'cmbFICBOU
        '
        Me.cmbFICBOU.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFICBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFICBOU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFICBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFICBOU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFICBOU.Location = New System.Drawing.Point(104, 16)
        Me.cmbFICBOU.Name = "cmbFICBOU"
        Me.cmbFICBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFICBOU.Size = New System.Drawing.Size(121, 22)
        Me.cmbFICBOU.TabIndex = 1
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me._cmbBL1_ER_4)
        Me.Frame2.Controls.Add(Me._cmbBL1_ER_3)
        Me.Frame2.Controls.Add(Me._cmbBL1_ER_2)
        Me.Frame2.Controls.Add(Me._cmbBL1_ER_1)
        Me.Frame2.Controls.Add(Me._cmbBL1_ER_0)
        Me.Frame2.Controls.Add(Me._cmbEP_4)
        Me.Frame2.Controls.Add(Me._cmbEP_3)
        Me.Frame2.Controls.Add(Me._cmbEP_2)
        Me.Frame2.Controls.Add(Me._cmbEP_1)
        Me.Frame2.Controls.Add(Me._cmbEP_0)
        Me.Frame2.Controls.Add(Me._chkBEXT_0)
        Me.Frame2.Controls.Add(Me._chkBEXT_1)
        Me.Frame2.Controls.Add(Me._chkBEXT_2)
        Me.Frame2.Controls.Add(Me._chkBEXT_3)
        Me.Frame2.Controls.Add(Me._chkBEXT_4)
        Me.Frame2.Controls.Add(Me._txtDIA_0)
        Me.Frame2.Controls.Add(Me._txtDIA_1)
        Me.Frame2.Controls.Add(Me._txtDIA_2)
        Me.Frame2.Controls.Add(Me._txtDIA_3)
        Me.Frame2.Controls.Add(Me._txtDIA_4)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me._Label1_0)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.ShapeContainer1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(9, 42)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(525, 228)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        '_cmbBL1_ER_4
        '
        Me._cmbBL1_ER_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL1_ER_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL1_ER_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL1_ER_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL1_ER.SetIndex(Me._cmbBL1_ER_4, CType(4, Short))
        Me._cmbBL1_ER_4.Location = New System.Drawing.Point(224, 196)
        Me._cmbBL1_ER_4.Name = "_cmbBL1_ER_4"
        Me._cmbBL1_ER_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL1_ER_4.Size = New System.Drawing.Size(57, 22)
        Me._cmbBL1_ER_4.TabIndex = 77
        Me._cmbBL1_ER_4.Text = "Combo1"
        '
        '_cmbBL1_ER_3
        '
        Me._cmbBL1_ER_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL1_ER_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL1_ER_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL1_ER_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL1_ER.SetIndex(Me._cmbBL1_ER_3, CType(3, Short))
        Me._cmbBL1_ER_3.Location = New System.Drawing.Point(224, 162)
        Me._cmbBL1_ER_3.Name = "_cmbBL1_ER_3"
        Me._cmbBL1_ER_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL1_ER_3.Size = New System.Drawing.Size(57, 22)
        Me._cmbBL1_ER_3.TabIndex = 76
        Me._cmbBL1_ER_3.Text = "Combo1"
        '
        '_cmbBL1_ER_2
        '
        Me._cmbBL1_ER_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL1_ER_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL1_ER_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL1_ER_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL1_ER.SetIndex(Me._cmbBL1_ER_2, CType(2, Short))
        Me._cmbBL1_ER_2.Location = New System.Drawing.Point(224, 129)
        Me._cmbBL1_ER_2.Name = "_cmbBL1_ER_2"
        Me._cmbBL1_ER_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL1_ER_2.Size = New System.Drawing.Size(57, 22)
        Me._cmbBL1_ER_2.TabIndex = 75
        Me._cmbBL1_ER_2.Text = "Combo1"
        '
        '_cmbBL1_ER_1
        '
        Me._cmbBL1_ER_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL1_ER_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL1_ER_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL1_ER_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL1_ER.SetIndex(Me._cmbBL1_ER_1, CType(1, Short))
        Me._cmbBL1_ER_1.Location = New System.Drawing.Point(224, 96)
        Me._cmbBL1_ER_1.Name = "_cmbBL1_ER_1"
        Me._cmbBL1_ER_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL1_ER_1.Size = New System.Drawing.Size(57, 22)
        Me._cmbBL1_ER_1.TabIndex = 74
        Me._cmbBL1_ER_1.Text = "Combo1"
        '
        '_cmbBL1_ER_0
        '
        Me._cmbBL1_ER_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL1_ER_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL1_ER_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL1_ER_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL1_ER.SetIndex(Me._cmbBL1_ER_0, CType(0, Short))
        Me._cmbBL1_ER_0.Location = New System.Drawing.Point(224, 63)
        Me._cmbBL1_ER_0.Name = "_cmbBL1_ER_0"
        Me._cmbBL1_ER_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL1_ER_0.Size = New System.Drawing.Size(57, 22)
        Me._cmbBL1_ER_0.TabIndex = 73
        Me._cmbBL1_ER_0.Text = "Combo1"
        '
        '_cmbEP_4
        '
        Me._cmbEP_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbEP_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbEP_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbEP_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEP.SetIndex(Me._cmbEP_4, CType(4, Short))
        Me._cmbEP_4.Location = New System.Drawing.Point(440, 196)
        Me._cmbEP_4.Name = "_cmbEP_4"
        Me._cmbEP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbEP_4.Size = New System.Drawing.Size(57, 22)
        Me._cmbEP_4.TabIndex = 72
        Me._cmbEP_4.Text = "Combo1"
        '
        '_cmbEP_3
        '
        Me._cmbEP_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbEP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbEP_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbEP_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEP.SetIndex(Me._cmbEP_3, CType(3, Short))
        Me._cmbEP_3.Location = New System.Drawing.Point(440, 162)
        Me._cmbEP_3.Name = "_cmbEP_3"
        Me._cmbEP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbEP_3.Size = New System.Drawing.Size(57, 22)
        Me._cmbEP_3.TabIndex = 71
        Me._cmbEP_3.Text = "Combo1"
        '
        '_cmbEP_2
        '
        Me._cmbEP_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbEP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbEP_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbEP_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEP.SetIndex(Me._cmbEP_2, CType(2, Short))
        Me._cmbEP_2.Location = New System.Drawing.Point(440, 129)
        Me._cmbEP_2.Name = "_cmbEP_2"
        Me._cmbEP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbEP_2.Size = New System.Drawing.Size(57, 22)
        Me._cmbEP_2.TabIndex = 70
        Me._cmbEP_2.Text = "Combo1"
        '
        '_cmbEP_1
        '
        Me._cmbEP_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbEP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbEP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbEP_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEP.SetIndex(Me._cmbEP_1, CType(1, Short))
        Me._cmbEP_1.Location = New System.Drawing.Point(440, 96)
        Me._cmbEP_1.Name = "_cmbEP_1"
        Me._cmbEP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbEP_1.Size = New System.Drawing.Size(57, 22)
        Me._cmbEP_1.TabIndex = 69
        Me._cmbEP_1.Text = "Combo1"
        '
        '_cmbEP_0
        '
        Me._cmbEP_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbEP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbEP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbEP_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEP.SetIndex(Me._cmbEP_0, CType(0, Short))
        Me._cmbEP_0.Location = New System.Drawing.Point(440, 63)
        Me._cmbEP_0.Name = "_cmbEP_0"
        Me._cmbEP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbEP_0.Size = New System.Drawing.Size(57, 22)
        Me._cmbEP_0.TabIndex = 68
        Me._cmbEP_0.Text = "Combo1"
        '
        '_chkBEXT_0
        '
        Me._chkBEXT_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBEXT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBEXT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBEXT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBEXT.SetIndex(Me._chkBEXT_0, CType(0, Short))
        Me._chkBEXT_0.Location = New System.Drawing.Point(184, 67)
        Me._chkBEXT_0.Name = "_chkBEXT_0"
        Me._chkBEXT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBEXT_0.Size = New System.Drawing.Size(17, 17)
        Me._chkBEXT_0.TabIndex = 12
        Me._chkBEXT_0.UseVisualStyleBackColor = False
        '
        '_chkBEXT_1
        '
        Me._chkBEXT_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBEXT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBEXT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBEXT_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBEXT.SetIndex(Me._chkBEXT_1, CType(1, Short))
        Me._chkBEXT_1.Location = New System.Drawing.Point(184, 100)
        Me._chkBEXT_1.Name = "_chkBEXT_1"
        Me._chkBEXT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBEXT_1.Size = New System.Drawing.Size(17, 17)
        Me._chkBEXT_1.TabIndex = 11
        Me._chkBEXT_1.UseVisualStyleBackColor = False
        '
        '_chkBEXT_2
        '
        Me._chkBEXT_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBEXT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBEXT_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBEXT_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBEXT.SetIndex(Me._chkBEXT_2, CType(2, Short))
        Me._chkBEXT_2.Location = New System.Drawing.Point(184, 135)
        Me._chkBEXT_2.Name = "_chkBEXT_2"
        Me._chkBEXT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBEXT_2.Size = New System.Drawing.Size(17, 17)
        Me._chkBEXT_2.TabIndex = 10
        Me._chkBEXT_2.UseVisualStyleBackColor = False
        '
        '_chkBEXT_3
        '
        Me._chkBEXT_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBEXT_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBEXT_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBEXT_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBEXT.SetIndex(Me._chkBEXT_3, CType(3, Short))
        Me._chkBEXT_3.Location = New System.Drawing.Point(184, 167)
        Me._chkBEXT_3.Name = "_chkBEXT_3"
        Me._chkBEXT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBEXT_3.Size = New System.Drawing.Size(17, 17)
        Me._chkBEXT_3.TabIndex = 9
        Me._chkBEXT_3.UseVisualStyleBackColor = False
        '
        '_chkBEXT_4
        '
        Me._chkBEXT_4.BackColor = System.Drawing.Color.Transparent
        Me._chkBEXT_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBEXT_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBEXT_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBEXT.SetIndex(Me._chkBEXT_4, CType(4, Short))
        Me._chkBEXT_4.Location = New System.Drawing.Point(184, 200)
        Me._chkBEXT_4.Name = "_chkBEXT_4"
        Me._chkBEXT_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBEXT_4.Size = New System.Drawing.Size(19, 15)
        Me._chkBEXT_4.TabIndex = 8
        Me._chkBEXT_4.UseVisualStyleBackColor = False
        '
        '_txtDIA_0
        '
        Me._txtDIA_0.AcceptsReturn = True
        Me._txtDIA_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIA_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIA_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIA_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIA.SetIndex(Me._txtDIA_0, CType(0, Short))
        Me._txtDIA_0.Location = New System.Drawing.Point(323, 63)
        Me._txtDIA_0.MaxLength = 0
        Me._txtDIA_0.Name = "_txtDIA_0"
        Me._txtDIA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIA_0.Size = New System.Drawing.Size(36, 20)
        Me._txtDIA_0.TabIndex = 7
        '
        '_txtDIA_1
        '
        Me._txtDIA_1.AcceptsReturn = True
        Me._txtDIA_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIA_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIA_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIA_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIA.SetIndex(Me._txtDIA_1, CType(1, Short))
        Me._txtDIA_1.Location = New System.Drawing.Point(323, 96)
        Me._txtDIA_1.MaxLength = 0
        Me._txtDIA_1.Name = "_txtDIA_1"
        Me._txtDIA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIA_1.Size = New System.Drawing.Size(36, 20)
        Me._txtDIA_1.TabIndex = 6
        '
        '_txtDIA_2
        '
        Me._txtDIA_2.AcceptsReturn = True
        Me._txtDIA_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIA_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIA_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIA_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIA.SetIndex(Me._txtDIA_2, CType(2, Short))
        Me._txtDIA_2.Location = New System.Drawing.Point(323, 129)
        Me._txtDIA_2.MaxLength = 0
        Me._txtDIA_2.Name = "_txtDIA_2"
        Me._txtDIA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIA_2.Size = New System.Drawing.Size(36, 20)
        Me._txtDIA_2.TabIndex = 5
        '
        '_txtDIA_3
        '
        Me._txtDIA_3.AcceptsReturn = True
        Me._txtDIA_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIA_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIA_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIA_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIA.SetIndex(Me._txtDIA_3, CType(3, Short))
        Me._txtDIA_3.Location = New System.Drawing.Point(323, 162)
        Me._txtDIA_3.MaxLength = 0
        Me._txtDIA_3.Name = "_txtDIA_3"
        Me._txtDIA_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIA_3.Size = New System.Drawing.Size(36, 20)
        Me._txtDIA_3.TabIndex = 4
        '
        '_txtDIA_4
        '
        Me._txtDIA_4.AcceptsReturn = True
        Me._txtDIA_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIA_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIA_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIA_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIA.SetIndex(Me._txtDIA_4, CType(4, Short))
        Me._txtDIA_4.Location = New System.Drawing.Point(323, 196)
        Me._txtDIA_4.MaxLength = 0
        Me._txtDIA_4.Name = "_txtDIA_4"
        Me._txtDIA_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIA_4.Size = New System.Drawing.Size(36, 20)
        Me._txtDIA_4.TabIndex = 3
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(8, 67)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(105, 17)
        Me._Label1_0.TabIndex = 22
        Me._Label1_0.Text = "Faitages"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(105, 17)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "Arba sur Poteaux"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(89, 17)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Encastrements"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(137, 17)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Planchers sur Poteaux"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 167)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(97, 17)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Poutres/Poutres"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(169, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(56, 29)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Boulons extérieurs"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(294, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(105, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Diamêtre Boulons"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(353, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(105, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Valeurs minimum"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(406, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(113, 17)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Epaisseur Platine"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(148, 15)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "potelets sous poutres"
        '
        'cmbCLSBOU
        '
        Me.cmbCLSBOU.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCLSBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCLSBOU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCLSBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCLSBOU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCLSBOU.Location = New System.Drawing.Point(232, 16)
        Me.cmbCLSBOU.Name = "cmbCLSBOU"
        Me.cmbCLSBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCLSBOU.Size = New System.Drawing.Size(97, 22)
        Me.cmbCLSBOU.TabIndex = 65
        '
        'cmdOptCal_Enc
        '
        Me.cmdOptCal_Enc.BackColor = System.Drawing.Color.Transparent
        Me.cmdOptCal_Enc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOptCal_Enc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOptCal_Enc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOptCal_Enc.Location = New System.Drawing.Point(377, 276)
        Me.cmdOptCal_Enc.Name = "cmdOptCal_Enc"
        Me.cmdOptCal_Enc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOptCal_Enc.Size = New System.Drawing.Size(158, 30)
        Me.cmdOptCal_Enc.TabIndex = 66
        Me.cmdOptCal_Enc.Text = "Options/Calcul ..."
        Me.cmdOptCal_Enc.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me.SSTab2)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label34)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblO5_jeu_ecrou_soud)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label21)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label23)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label29)
        Me._SSTab1_TabPage4.Controls.Add(Me.txtO5_jeu_ecrou_soud)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmbTypGou)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(545, 314)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Tubes"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage3)
        Me.SSTab2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab2.Location = New System.Drawing.Point(118, 47)
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 1
        Me.SSTab2.Size = New System.Drawing.Size(333, 234)
        Me.SSTab2.TabIndex = 29
        '
        '_SSTab2_TabPage0
        '
        Me._SSTab2_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage0.Controls.Add(Me.Label30)
        Me._SSTab2_TabPage0.Controls.Add(Me.Label22)
        Me._SSTab2_TabPage0.Controls.Add(Me.Label18)
        Me._SSTab2_TabPage0.Controls.Add(Me.lblChape_Bouchon)
        Me._SSTab2_TabPage0.Controls.Add(Me.txtO5_BDef_Plat_Fai)
        Me._SSTab2_TabPage0.Controls.Add(Me.txtO5_BDef_Plat_Pot)
        Me._SSTab2_TabPage0.Controls.Add(Me.txtO5_EDef_Plat_Fai)
        Me._SSTab2_TabPage0.Controls.Add(Me.cmbO5_MatDef_Platrect)
        Me._SSTab2_TabPage0.Controls.Add(Me.txtO5_EDef_Plat_Pot)
        Me._SSTab2_TabPage0.Controls.Add(Me.txtO5_Gchp_EChp_mini)
        Me._SSTab2_TabPage0.Controls.Add(Me.ShapeContainer2)
        Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
        Me._SSTab2_TabPage0.Size = New System.Drawing.Size(325, 208)
        Me._SSTab2_TabPage0.TabIndex = 0
        Me._SSTab2_TabPage0.Text = "Brides et platines"
        Me._SSTab2_TabPage0.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(137, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(81, 17)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "Largeurs"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(14, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(63, 17)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Matériaux"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(79, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(65, 17)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Epaisseurs"
        '
        'lblChape_Bouchon
        '
        Me.lblChape_Bouchon.BackColor = System.Drawing.Color.Transparent
        Me.lblChape_Bouchon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChape_Bouchon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChape_Bouchon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChape_Bouchon.Location = New System.Drawing.Point(4, 171)
        Me.lblChape_Bouchon.Name = "lblChape_Bouchon"
        Me.lblChape_Bouchon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChape_Bouchon.Size = New System.Drawing.Size(89, 17)
        Me.lblChape_Bouchon.TabIndex = 62
        Me.lblChape_Bouchon.Text = "Label36"
        Me.lblChape_Bouchon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtO5_BDef_Plat_Fai
        '
        Me.txtO5_BDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_BDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_BDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_BDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_BDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_BDef_Plat_Fai.Location = New System.Drawing.Point(144, 130)
        Me.txtO5_BDef_Plat_Fai.MaxLength = 0
        Me.txtO5_BDef_Plat_Fai.Name = "txtO5_BDef_Plat_Fai"
        Me.txtO5_BDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_BDef_Plat_Fai.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_BDef_Plat_Fai.TabIndex = 30
        Me.txtO5_BDef_Plat_Fai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_BDef_Plat_Pot
        '
        Me.txtO5_BDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_BDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_BDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_BDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_BDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_BDef_Plat_Pot.Location = New System.Drawing.Point(144, 108)
        Me.txtO5_BDef_Plat_Pot.MaxLength = 0
        Me.txtO5_BDef_Plat_Pot.Name = "txtO5_BDef_Plat_Pot"
        Me.txtO5_BDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_BDef_Plat_Pot.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_BDef_Plat_Pot.TabIndex = 31
        Me.txtO5_BDef_Plat_Pot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_EDef_Plat_Fai
        '
        Me.txtO5_EDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_EDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_EDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_EDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_EDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_EDef_Plat_Fai.Location = New System.Drawing.Point(101, 130)
        Me.txtO5_EDef_Plat_Fai.MaxLength = 0
        Me.txtO5_EDef_Plat_Fai.Name = "txtO5_EDef_Plat_Fai"
        Me.txtO5_EDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_EDef_Plat_Fai.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_EDef_Plat_Fai.TabIndex = 32
        Me.txtO5_EDef_Plat_Fai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbO5_MatDef_Platrect
        '
        Me.cmbO5_MatDef_Platrect.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5_MatDef_Platrect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5_MatDef_Platrect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5_MatDef_Platrect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5_MatDef_Platrect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5_MatDef_Platrect.Location = New System.Drawing.Point(4, 117)
        Me.cmbO5_MatDef_Platrect.Name = "cmbO5_MatDef_Platrect"
        Me.cmbO5_MatDef_Platrect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5_MatDef_Platrect.Size = New System.Drawing.Size(89, 22)
        Me.cmbO5_MatDef_Platrect.TabIndex = 33
        '
        'txtO5_EDef_Plat_Pot
        '
        Me.txtO5_EDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_EDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_EDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_EDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_EDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_EDef_Plat_Pot.Location = New System.Drawing.Point(101, 108)
        Me.txtO5_EDef_Plat_Pot.MaxLength = 0
        Me.txtO5_EDef_Plat_Pot.Name = "txtO5_EDef_Plat_Pot"
        Me.txtO5_EDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_EDef_Plat_Pot.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_EDef_Plat_Pot.TabIndex = 34
        Me.txtO5_EDef_Plat_Pot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_Gchp_EChp_mini
        '
        Me.txtO5_Gchp_EChp_mini.AcceptsReturn = True
        Me.txtO5_Gchp_EChp_mini.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_Gchp_EChp_mini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_Gchp_EChp_mini.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_Gchp_EChp_mini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_Gchp_EChp_mini.Location = New System.Drawing.Point(101, 168)
        Me.txtO5_Gchp_EChp_mini.MaxLength = 0
        Me.txtO5_Gchp_EChp_mini.Name = "txtO5_Gchp_EChp_mini"
        Me.txtO5_Gchp_EChp_mini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_Gchp_EChp_mini.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_Gchp_EChp_mini.TabIndex = 56
        '
        '_SSTab2_TabPage1
        '
        Me._SSTab2_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage1.Controls.Add(Me.Label27)
        Me._SSTab2_TabPage1.Controls.Add(Me.Label26)
        Me._SSTab2_TabPage1.Controls.Add(Me.Label24)
        Me._SSTab2_TabPage1.Controls.Add(Me.Label25)
        Me._SSTab2_TabPage1.Controls.Add(Me.Label35)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_BGDef_Plat_Fai)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_BGDef_Plat_Pot)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_EGDef_Plat_Fai)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_EGDef_Plat_Pot)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_GCoinSupDef_Plat_Pot)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_GCoinInfDef_Plat_Pot)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_GCoinSupDef_Plat_Fai)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_GCoinInfDef_Plat_Fai)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_Gchp_EGou_Def)
        Me._SSTab2_TabPage1.Controls.Add(Me.txtO5_Gchp_Lng_Pen)
        Me._SSTab2_TabPage1.Controls.Add(Me.ShapeContainer3)
        Me._SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage1.Name = "_SSTab2_TabPage1"
        Me._SSTab2_TabPage1.Size = New System.Drawing.Size(325, 208)
        Me._SSTab2_TabPage1.TabIndex = 1
        Me._SSTab2_TabPage1.Text = "Goussets"
        Me._SSTab2_TabPage1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(87, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Largeurs"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(81, 17)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Epaisseurs"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(162, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(57, 17)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Coin Sup"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(245, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(73, 17)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "Coin inf"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(105, 171)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(141, 20)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Longueur Pénétration mini"
        '
        'txtO5_BGDef_Plat_Fai
        '
        Me.txtO5_BGDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_BGDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_BGDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_BGDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_BGDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_BGDef_Plat_Fai.Location = New System.Drawing.Point(93, 131)
        Me.txtO5_BGDef_Plat_Fai.MaxLength = 0
        Me.txtO5_BGDef_Plat_Fai.Name = "txtO5_BGDef_Plat_Fai"
        Me.txtO5_BGDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_BGDef_Plat_Fai.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_BGDef_Plat_Fai.TabIndex = 38
        Me.txtO5_BGDef_Plat_Fai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_BGDef_Plat_Pot
        '
        Me.txtO5_BGDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_BGDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_BGDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_BGDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_BGDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_BGDef_Plat_Pot.Location = New System.Drawing.Point(93, 109)
        Me.txtO5_BGDef_Plat_Pot.MaxLength = 0
        Me.txtO5_BGDef_Plat_Pot.Name = "txtO5_BGDef_Plat_Pot"
        Me.txtO5_BGDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_BGDef_Plat_Pot.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_BGDef_Plat_Pot.TabIndex = 39
        Me.txtO5_BGDef_Plat_Pot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_EGDef_Plat_Fai
        '
        Me.txtO5_EGDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_EGDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_EGDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_EGDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_EGDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_EGDef_Plat_Fai.Location = New System.Drawing.Point(8, 131)
        Me.txtO5_EGDef_Plat_Fai.MaxLength = 0
        Me.txtO5_EGDef_Plat_Fai.Name = "txtO5_EGDef_Plat_Fai"
        Me.txtO5_EGDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_EGDef_Plat_Fai.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_EGDef_Plat_Fai.TabIndex = 40
        Me.txtO5_EGDef_Plat_Fai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_EGDef_Plat_Pot
        '
        Me.txtO5_EGDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_EGDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_EGDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_EGDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_EGDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_EGDef_Plat_Pot.Location = New System.Drawing.Point(8, 109)
        Me.txtO5_EGDef_Plat_Pot.MaxLength = 0
        Me.txtO5_EGDef_Plat_Pot.Name = "txtO5_EGDef_Plat_Pot"
        Me.txtO5_EGDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_EGDef_Plat_Pot.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_EGDef_Plat_Pot.TabIndex = 41
        Me.txtO5_EGDef_Plat_Pot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtO5_GCoinSupDef_Plat_Pot
        '
        Me.txtO5_GCoinSupDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_GCoinSupDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_GCoinSupDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_GCoinSupDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_GCoinSupDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_GCoinSupDef_Plat_Pot.Location = New System.Drawing.Point(165, 109)
        Me.txtO5_GCoinSupDef_Plat_Pot.MaxLength = 0
        Me.txtO5_GCoinSupDef_Plat_Pot.Name = "txtO5_GCoinSupDef_Plat_Pot"
        Me.txtO5_GCoinSupDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_GCoinSupDef_Plat_Pot.Size = New System.Drawing.Size(41, 20)
        Me.txtO5_GCoinSupDef_Plat_Pot.TabIndex = 46
        '
        'txtO5_GCoinInfDef_Plat_Pot
        '
        Me.txtO5_GCoinInfDef_Plat_Pot.AcceptsReturn = True
        Me.txtO5_GCoinInfDef_Plat_Pot.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_GCoinInfDef_Plat_Pot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_GCoinInfDef_Plat_Pot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_GCoinInfDef_Plat_Pot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_GCoinInfDef_Plat_Pot.Location = New System.Drawing.Point(248, 109)
        Me.txtO5_GCoinInfDef_Plat_Pot.MaxLength = 0
        Me.txtO5_GCoinInfDef_Plat_Pot.Name = "txtO5_GCoinInfDef_Plat_Pot"
        Me.txtO5_GCoinInfDef_Plat_Pot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_GCoinInfDef_Plat_Pot.Size = New System.Drawing.Size(41, 20)
        Me.txtO5_GCoinInfDef_Plat_Pot.TabIndex = 47
        '
        'txtO5_GCoinSupDef_Plat_Fai
        '
        Me.txtO5_GCoinSupDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_GCoinSupDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_GCoinSupDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_GCoinSupDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_GCoinSupDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_GCoinSupDef_Plat_Fai.Location = New System.Drawing.Point(165, 131)
        Me.txtO5_GCoinSupDef_Plat_Fai.MaxLength = 0
        Me.txtO5_GCoinSupDef_Plat_Fai.Name = "txtO5_GCoinSupDef_Plat_Fai"
        Me.txtO5_GCoinSupDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_GCoinSupDef_Plat_Fai.Size = New System.Drawing.Size(41, 20)
        Me.txtO5_GCoinSupDef_Plat_Fai.TabIndex = 48
        '
        'txtO5_GCoinInfDef_Plat_Fai
        '
        Me.txtO5_GCoinInfDef_Plat_Fai.AcceptsReturn = True
        Me.txtO5_GCoinInfDef_Plat_Fai.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_GCoinInfDef_Plat_Fai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_GCoinInfDef_Plat_Fai.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_GCoinInfDef_Plat_Fai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_GCoinInfDef_Plat_Fai.Location = New System.Drawing.Point(248, 131)
        Me.txtO5_GCoinInfDef_Plat_Fai.MaxLength = 0
        Me.txtO5_GCoinInfDef_Plat_Fai.Name = "txtO5_GCoinInfDef_Plat_Fai"
        Me.txtO5_GCoinInfDef_Plat_Fai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_GCoinInfDef_Plat_Fai.Size = New System.Drawing.Size(41, 20)
        Me.txtO5_GCoinInfDef_Plat_Fai.TabIndex = 49
        '
        'txtO5_Gchp_EGou_Def
        '
        Me.txtO5_Gchp_EGou_Def.AcceptsReturn = True
        Me.txtO5_Gchp_EGou_Def.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_Gchp_EGou_Def.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_Gchp_EGou_Def.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_Gchp_EGou_Def.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_Gchp_EGou_Def.Location = New System.Drawing.Point(8, 168)
        Me.txtO5_Gchp_EGou_Def.MaxLength = 0
        Me.txtO5_Gchp_EGou_Def.Name = "txtO5_Gchp_EGou_Def"
        Me.txtO5_Gchp_EGou_Def.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_Gchp_EGou_Def.Size = New System.Drawing.Size(33, 20)
        Me.txtO5_Gchp_EGou_Def.TabIndex = 57
        '
        'txtO5_Gchp_Lng_Pen
        '
        Me.txtO5_Gchp_Lng_Pen.AcceptsReturn = True
        Me.txtO5_Gchp_Lng_Pen.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_Gchp_Lng_Pen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_Gchp_Lng_Pen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_Gchp_Lng_Pen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_Gchp_Lng_Pen.Location = New System.Drawing.Point(248, 168)
        Me.txtO5_Gchp_Lng_Pen.MaxLength = 0
        Me.txtO5_Gchp_Lng_Pen.Name = "txtO5_Gchp_Lng_Pen"
        Me.txtO5_Gchp_Lng_Pen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_Gchp_Lng_Pen.Size = New System.Drawing.Size(41, 20)
        Me.txtO5_Gchp_Lng_Pen.TabIndex = 60
        '
        '_SSTab2_TabPage2
        '
        Me._SSTab2_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage2.Controls.Add(Me.Label31)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label32)
        Me._SSTab2_TabPage2.Controls.Add(Me.Label36)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmbO5Plat_Bou_Cls)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmbO5PlatPot_Bou_Dia)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmbO5PlatFai_Bou_Dia)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmbO5_GChp_DiaBou)
        Me._SSTab2_TabPage2.Controls.Add(Me.cmbO5_GChp_NbBou)
        Me._SSTab2_TabPage2.Controls.Add(Me.ShapeContainer4)
        Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
        Me._SSTab2_TabPage2.Size = New System.Drawing.Size(325, 208)
        Me._SSTab2_TabPage2.TabIndex = 2
        Me._SSTab2_TabPage2.Text = "Boulons"
        Me._SSTab2_TabPage2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(25, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(54, 17)
        Me.Label31.TabIndex = 50
        Me.Label31.Text = "Classe"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(112, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(73, 25)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "Diamètres"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(188, 7)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(57, 17)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "Nombre"
        '
        'cmbO5Plat_Bou_Cls
        '
        Me.cmbO5Plat_Bou_Cls.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5Plat_Bou_Cls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5Plat_Bou_Cls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5Plat_Bou_Cls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5Plat_Bou_Cls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5Plat_Bou_Cls.Location = New System.Drawing.Point(4, 117)
        Me.cmbO5Plat_Bou_Cls.Name = "cmbO5Plat_Bou_Cls"
        Me.cmbO5Plat_Bou_Cls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5Plat_Bou_Cls.Size = New System.Drawing.Size(89, 22)
        Me.cmbO5Plat_Bou_Cls.TabIndex = 51
        '
        'cmbO5PlatPot_Bou_Dia
        '
        Me.cmbO5PlatPot_Bou_Dia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5PlatPot_Bou_Dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5PlatPot_Bou_Dia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5PlatPot_Bou_Dia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5PlatPot_Bou_Dia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5PlatPot_Bou_Dia.Location = New System.Drawing.Point(104, 104)
        Me.cmbO5PlatPot_Bou_Dia.Name = "cmbO5PlatPot_Bou_Dia"
        Me.cmbO5PlatPot_Bou_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5PlatPot_Bou_Dia.Size = New System.Drawing.Size(73, 22)
        Me.cmbO5PlatPot_Bou_Dia.TabIndex = 53
        '
        'cmbO5PlatFai_Bou_Dia
        '
        Me.cmbO5PlatFai_Bou_Dia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5PlatFai_Bou_Dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5PlatFai_Bou_Dia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5PlatFai_Bou_Dia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5PlatFai_Bou_Dia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5PlatFai_Bou_Dia.Location = New System.Drawing.Point(104, 128)
        Me.cmbO5PlatFai_Bou_Dia.Name = "cmbO5PlatFai_Bou_Dia"
        Me.cmbO5PlatFai_Bou_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5PlatFai_Bou_Dia.Size = New System.Drawing.Size(73, 22)
        Me.cmbO5PlatFai_Bou_Dia.TabIndex = 54
        '
        'cmbO5_GChp_DiaBou
        '
        Me.cmbO5_GChp_DiaBou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5_GChp_DiaBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5_GChp_DiaBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5_GChp_DiaBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5_GChp_DiaBou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5_GChp_DiaBou.Location = New System.Drawing.Point(104, 166)
        Me.cmbO5_GChp_DiaBou.Name = "cmbO5_GChp_DiaBou"
        Me.cmbO5_GChp_DiaBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5_GChp_DiaBou.Size = New System.Drawing.Size(73, 22)
        Me.cmbO5_GChp_DiaBou.TabIndex = 61
        '
        'cmbO5_GChp_NbBou
        '
        Me.cmbO5_GChp_NbBou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbO5_GChp_NbBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbO5_GChp_NbBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO5_GChp_NbBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbO5_GChp_NbBou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbO5_GChp_NbBou.Location = New System.Drawing.Point(188, 166)
        Me.cmbO5_GChp_NbBou.Name = "cmbO5_GChp_NbBou"
        Me.cmbO5_GChp_NbBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbO5_GChp_NbBou.Size = New System.Drawing.Size(57, 22)
        Me.cmbO5_GChp_NbBou.TabIndex = 64
        '
        '_SSTab2_TabPage3
        '
        Me._SSTab2_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage3.Controls.Add(Me.ShapeContainer5)
        Me._SSTab2_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage3.Name = "_SSTab2_TabPage3"
        Me._SSTab2_TabPage3.Size = New System.Drawing.Size(325, 208)
        Me._SSTab2_TabPage3.TabIndex = 3
        Me._SSTab2_TabPage3.Text = "Calcul"
        Me._SSTab2_TabPage3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(14, 218)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(105, 14)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "Goussets"
        '
        'lblO5_jeu_ecrou_soud
        '
        Me.lblO5_jeu_ecrou_soud.BackColor = System.Drawing.Color.Transparent
        Me.lblO5_jeu_ecrou_soud.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblO5_jeu_ecrou_soud.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO5_jeu_ecrou_soud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblO5_jeu_ecrou_soud.Location = New System.Drawing.Point(11, 13)
        Me.lblO5_jeu_ecrou_soud.Name = "lblO5_jeu_ecrou_soud"
        Me.lblO5_jeu_ecrou_soud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblO5_jeu_ecrou_soud.Size = New System.Drawing.Size(225, 17)
        Me.lblO5_jeu_ecrou_soud.TabIndex = 24
        Me.lblO5_jeu_ecrou_soud.Text = "jeu entre l'écrou et la soudure (mm)"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(14, 181)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(105, 20)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Treillis/Poteaux"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(14, 201)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(105, 18)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Treillis/Treillis"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(14, 164)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(105, 23)
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "Platines"
        '
        'txtO5_jeu_ecrou_soud
        '
        Me.txtO5_jeu_ecrou_soud.AcceptsReturn = True
        Me.txtO5_jeu_ecrou_soud.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5_jeu_ecrou_soud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtO5_jeu_ecrou_soud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtO5_jeu_ecrou_soud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtO5_jeu_ecrou_soud.Location = New System.Drawing.Point(251, 10)
        Me.txtO5_jeu_ecrou_soud.MaxLength = 0
        Me.txtO5_jeu_ecrou_soud.Name = "txtO5_jeu_ecrou_soud"
        Me.txtO5_jeu_ecrou_soud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtO5_jeu_ecrou_soud.Size = New System.Drawing.Size(49, 20)
        Me.txtO5_jeu_ecrou_soud.TabIndex = 25
        Me.txtO5_jeu_ecrou_soud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTypGou
        '
        Me.cmbTypGou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTypGou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTypGou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypGou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypGou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTypGou.Location = New System.Drawing.Point(17, 235)
        Me.cmbTypGou.Name = "cmbTypGou"
        Me.cmbTypGou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTypGou.Size = New System.Drawing.Size(89, 22)
        Me.cmbTypGou.TabIndex = 58
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(4, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 2
        Me.imgQUIT.TabStop = False
        '
        'imgVAL
        '
        Me.imgVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVAL.Location = New System.Drawing.Point(36, 4)
        Me.imgVAL.Name = "imgVAL"
        Me.imgVAL.Size = New System.Drawing.Size(25, 25)
        Me.imgVAL.TabIndex = 3
        Me.imgVAL.TabStop = False
        '
        'VAL_DEFAUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(556, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVAL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(78, 289)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VAL_DEFAUT"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "VAL_DEFAUT"
        Me.Text = "Options/Valeurs par défaut"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage4.PerformLayout()
        Me.SSTab2.ResumeLayout(False)
        Me._SSTab2_TabPage0.ResumeLayout(False)
        Me._SSTab2_TabPage0.PerformLayout()
        Me._SSTab2_TabPage1.ResumeLayout(False)
        Me._SSTab2_TabPage1.PerformLayout()
        Me._SSTab2_TabPage2.ResumeLayout(False)
        Me._SSTab2_TabPage3.ResumeLayout(False)
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBL1_ER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
