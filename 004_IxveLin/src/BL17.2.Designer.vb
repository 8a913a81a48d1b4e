Partial Class BL17
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTFinf = New System.Windows.Forms.TextBox()
        Me.txtBinf = New System.Windows.Forms.TextBox()
        Me.txtTW = New System.Windows.Forms.TextBox()
        Me.chk_AffANE = New System.Windows.Forms.CheckBox()
        Me.lbV_Ed = New System.Windows.Forms.Label()
        Me.lblTFinf = New System.Windows.Forms.Label()
        Me.lblBinf = New System.Windows.Forms.Label()
        Me.cmdTOURNER = New System.Windows.Forms.Button()
        Me.txtV_ED = New System.Windows.Forms.TextBox()
        Me.txtSOUD = New System.Windows.Forms.TextBox()
        Me.txtHW = New System.Windows.Forms.TextBox()
        Me.txtTFsup = New System.Windows.Forms.TextBox()
        Me.txtBsup = New System.Windows.Forms.TextBox()
        Me.cmbACIERinf = New System.Windows.Forms.ComboBox()
        Me.cmbACIERame = New System.Windows.Forms.ComboBox()
        Me.cmbACIERsup = New System.Windows.Forms.ComboBox()
        Me.cmbACIER = New System.Windows.Forms.ComboBox()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.imgSEC = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.ED_rtf = New System.Windows.Forms.RichTextBox()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.txt_MarginInf = New System.Windows.Forms.TextBox()
        Me.txt_MarginSup = New System.Windows.Forms.TextBox()
        Me.txt_MarginRight = New System.Windows.Forms.TextBox()
        Me.txt_MarginLeft = New System.Windows.Forms.TextBox()
        Me.lbl_MarginInf = New System.Windows.Forms.Label()
        Me.lbl_MarginSup = New System.Windows.Forms.Label()
        Me.lbl_MarginRight = New System.Windows.Forms.Label()
        Me.lbl_MarginLeft = New System.Windows.Forms.Label()
        Me.lbl_Margins = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPrnScr = New System.Windows.Forms.ComboBox()
        Me.lblOptC = New System.Windows.Forms.Label()
        Me.lblNOTE = New System.Windows.Forms.Label()
        Me.lblTAB_PAROIS_ini = New System.Windows.Forms.Label()
        Me.lblOptG = New System.Windows.Forms.Label()
        Me.lblTAB_PAROIS_eff = New System.Windows.Forms.Label()
        Me.lbl_IF_cls4 = New System.Windows.Forms.Label()
        Me.chkEN10025 = New System.Windows.Forms.CheckBox()
        Me.chk_ClasseAileINF = New System.Windows.Forms.CheckBox()
        Me.chk_FacteurForme = New System.Windows.Forms.CheckBox()
        Me.chk_Tj_CarPL = New System.Windows.Forms.CheckBox()
        Me.chk_Tj_CarEL = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_A = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_fy = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_epsi = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_c = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_elan = New System.Windows.Forms.CheckBox()
        Me.chk_INIcol_Beff = New System.Windows.Forms.CheckBox()
        Me.chk_TAB_PAROI_INI = New System.Windows.Forms.CheckBox()
        Me.chk_AffAN4 = New System.Windows.Forms.CheckBox()
        Me.chk_AffSecEFF = New System.Windows.Forms.CheckBox()
        Me.chk_AffSecINI = New System.Windows.Forms.CheckBox()
        Me.chk_AffANP = New System.Windows.Forms.CheckBox()
        Me.chk_TAB_PAROI_EFF = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_A = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_fy = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_yCDG = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_yINF = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_ySUP = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_yMIN = New System.Windows.Forms.CheckBox()
        Me.chk_EFFcol_yMAX = New System.Windows.Forms.CheckBox()
        Me.chk_AffSIG4 = New System.Windows.Forms.CheckBox()
        Me.chk_Cot4 = New System.Windows.Forms.CheckBox()
        Me.chk_Cot_Axe = New System.Windows.Forms.CheckBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.imgLOAD = New System.Windows.Forms.PictureBox()
        Me.URTF_EFP = New System.Windows.Forms.Label()
        Me._URTF_DIM_6 = New System.Windows.Forms.Label()
        Me.lblSOUD_b = New System.Windows.Forms.Label()
        Me.lblSOUD = New System.Windows.Forms.Label()
        Me._URTF_DIM_5 = New System.Windows.Forms.Label()
        Me._URTF_DIM_4 = New System.Windows.Forms.Label()
        Me._URTF_DIM_3 = New System.Windows.Forms.Label()
        Me._URTF_DIM_2 = New System.Windows.Forms.Label()
        Me._URTF_DIM_1 = New System.Windows.Forms.Label()
        Me.lblTW = New System.Windows.Forms.Label()
        Me.lblHW = New System.Windows.Forms.Label()
        Me._URTF_DIM_0 = New System.Windows.Forms.Label()
        Me.lblINF = New System.Windows.Forms.Label()
        Me.lblACIERinf = New System.Windows.Forms.Label()
        Me.lblACIERame = New System.Windows.Forms.Label()
        Me.lblAME = New System.Windows.Forms.Label()
        Me.lblACIERsup = New System.Windows.Forms.Label()
        Me.lblTFsup = New System.Windows.Forms.Label()
        Me.lblAileSUP_b = New System.Windows.Forms.Label()
        Me.lblACIER_DEFAUT = New System.Windows.Forms.Label()
        Me.lblSUP = New System.Windows.Forms.Label()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgEDIT = New System.Windows.Forms.PictureBox()
        Me.imgQUITTER = New System.Windows.Forms.PictureBox()
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTFinf
        '
        Me.txtTFinf.AcceptsReturn = True
        Me.txtTFinf.BackColor = System.Drawing.SystemColors.Window
        Me.txtTFinf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTFinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTFinf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTFinf.Location = New System.Drawing.Point(96, 331)
        Me.txtTFinf.MaxLength = 0
        Me.txtTFinf.Name = "txtTFinf"
        Me.txtTFinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTFinf.Size = New System.Drawing.Size(57, 20)
        Me.txtTFinf.TabIndex = 23
        Me.txtTFinf.Tag = "TF_INF"
        Me.txtTFinf.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTFinf, "0=sup")
        '
        'txtBinf
        '
        Me.txtBinf.AcceptsReturn = True
        Me.txtBinf.BackColor = System.Drawing.SystemColors.Window
        Me.txtBinf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBinf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBinf.Location = New System.Drawing.Point(96, 305)
        Me.txtBinf.MaxLength = 0
        Me.txtBinf.Name = "txtBinf"
        Me.txtBinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBinf.Size = New System.Drawing.Size(57, 20)
        Me.txtBinf.TabIndex = 21
        Me.txtBinf.Tag = "B_INF"
        Me.txtBinf.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtBinf, "0=sup")
        '
        'txtTW
        '
        Me.txtTW.AcceptsReturn = True
        Me.txtTW.BackColor = System.Drawing.SystemColors.Window
        Me.txtTW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTW.Location = New System.Drawing.Point(96, 214)
        Me.txtTW.MaxLength = 0
        Me.txtTW.Name = "txtTW"
        Me.txtTW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTW.Size = New System.Drawing.Size(57, 20)
        Me.txtTW.TabIndex = 19
        Me.txtTW.Tag = "TW"
        Me.txtTW.Text = "Text1"
        Me.ToolTip1.SetToolTip(Me.txtTW, "ratio<0")
        '
        'chk_AffANE
        '
        Me.chk_AffANE.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffANE.Location = New System.Drawing.Point(7, 338)
        Me.chk_AffANE.Name = "chk_AffANE"
        Me.chk_AffANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffANE.Size = New System.Drawing.Size(201, 16)
        Me.chk_AffANE.TabIndex = 60
        Me.chk_AffANE.Text = "Afficher Axe Neutre Elastique (CDG)"
        Me.ToolTip1.SetToolTip(Me.chk_AffANE, "centre de gravité")
        Me.chk_AffANE.UseVisualStyleBackColor = False
        '
        'lbV_Ed
        '
        Me.lbV_Ed.AutoSize = True
        Me.lbV_Ed.BackColor = System.Drawing.Color.Transparent
        Me.lbV_Ed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbV_Ed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbV_Ed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbV_Ed.Location = New System.Drawing.Point(2, 448)
        Me.lbV_Ed.Name = "lbV_Ed"
        Me.lbV_Ed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbV_Ed.Size = New System.Drawing.Size(79, 14)
        Me.lbV_Ed.TabIndex = 33
        Me.lbV_Ed.Text = "Eff.Tranchant"
        Me.ToolTip1.SetToolTip(Me.lbV_Ed, "V.Ed")
        '
        'lblTFinf
        '
        Me.lblTFinf.AutoSize = True
        Me.lblTFinf.BackColor = System.Drawing.Color.Transparent
        Me.lblTFinf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTFinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFinf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTFinf.Location = New System.Drawing.Point(2, 334)
        Me.lblTFinf.Name = "lblTFinf"
        Me.lblTFinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTFinf.Size = New System.Drawing.Size(55, 14)
        Me.lblTFinf.TabIndex = 22
        Me.lblTFinf.Text = "épaisseur"
        Me.ToolTip1.SetToolTip(Me.lblTFinf, "0=sup")
        '
        'lblBinf
        '
        Me.lblBinf.AutoSize = True
        Me.lblBinf.BackColor = System.Drawing.Color.Transparent
        Me.lblBinf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBinf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBinf.Location = New System.Drawing.Point(2, 308)
        Me.lblBinf.Name = "lblBinf"
        Me.lblBinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBinf.Size = New System.Drawing.Size(41, 14)
        Me.lblBinf.TabIndex = 20
        Me.lblBinf.Text = "largeur"
        Me.ToolTip1.SetToolTip(Me.lblBinf, "0=sup")
        '
        'cmdTOURNER
        '
        Me.cmdTOURNER.BackColor = System.Drawing.Color.Transparent
        Me.cmdTOURNER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTOURNER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTOURNER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTOURNER.Location = New System.Drawing.Point(128, 8)
        Me.cmdTOURNER.Name = "cmdTOURNER"
        Me.cmdTOURNER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTOURNER.Size = New System.Drawing.Size(78, 22)
        Me.cmdTOURNER.TabIndex = 42
        Me.cmdTOURNER.Text = "Tourner"
        Me.cmdTOURNER.UseVisualStyleBackColor = False
        '
        'txtV_ED
        '
        Me.txtV_ED.AcceptsReturn = True
        Me.txtV_ED.BackColor = System.Drawing.SystemColors.Window
        Me.txtV_ED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtV_ED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV_ED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtV_ED.Location = New System.Drawing.Point(96, 445)
        Me.txtV_ED.MaxLength = 0
        Me.txtV_ED.Name = "txtV_ED"
        Me.txtV_ED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV_ED.Size = New System.Drawing.Size(57, 20)
        Me.txtV_ED.TabIndex = 34
        Me.txtV_ED.Text = "Text1"
        '
        'txtSOUD
        '
        Me.txtSOUD.AcceptsReturn = True
        Me.txtSOUD.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOUD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOUD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOUD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOUD.Location = New System.Drawing.Point(96, 413)
        Me.txtSOUD.MaxLength = 0
        Me.txtSOUD.Name = "txtSOUD"
        Me.txtSOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOUD.Size = New System.Drawing.Size(57, 20)
        Me.txtSOUD.TabIndex = 31
        Me.txtSOUD.Tag = "SOUD"
        Me.txtSOUD.Text = "Text1"
        '
        'txtHW
        '
        Me.txtHW.AcceptsReturn = True
        Me.txtHW.BackColor = System.Drawing.SystemColors.Window
        Me.txtHW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHW.Location = New System.Drawing.Point(96, 188)
        Me.txtHW.MaxLength = 0
        Me.txtHW.Name = "txtHW"
        Me.txtHW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHW.Size = New System.Drawing.Size(57, 20)
        Me.txtHW.TabIndex = 18
        Me.txtHW.Tag = "HW"
        Me.txtHW.Text = "Text1"
        '
        'txtTFsup
        '
        Me.txtTFsup.AcceptsReturn = True
        Me.txtTFsup.BackColor = System.Drawing.SystemColors.Window
        Me.txtTFsup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTFsup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTFsup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTFsup.Location = New System.Drawing.Point(96, 109)
        Me.txtTFsup.MaxLength = 0
        Me.txtTFsup.Name = "txtTFsup"
        Me.txtTFsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTFsup.Size = New System.Drawing.Size(57, 20)
        Me.txtTFsup.TabIndex = 15
        Me.txtTFsup.Tag = "TF_SUP"
        Me.txtTFsup.Text = "Text1"
        '
        'txtBsup
        '
        Me.txtBsup.AcceptsReturn = True
        Me.txtBsup.BackColor = System.Drawing.SystemColors.Window
        Me.txtBsup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBsup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBsup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBsup.Location = New System.Drawing.Point(96, 83)
        Me.txtBsup.MaxLength = 0
        Me.txtBsup.Name = "txtBsup"
        Me.txtBsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBsup.Size = New System.Drawing.Size(57, 20)
        Me.txtBsup.TabIndex = 13
        Me.txtBsup.Tag = "B_SUP"
        Me.txtBsup.Text = "Text1"
        '
        'cmbACIERinf
        '
        Me.cmbACIERinf.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIERinf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIERinf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIERinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIERinf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIERinf.Location = New System.Drawing.Point(95, 357)
        Me.cmbACIERinf.Name = "cmbACIERinf"
        Me.cmbACIERinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIERinf.Size = New System.Drawing.Size(97, 22)
        Me.cmbACIERinf.TabIndex = 10
        Me.cmbACIERinf.Tag = "ACIER_INF"
        '
        'cmbACIERame
        '
        Me.cmbACIERame.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIERame.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIERame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIERame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIERame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIERame.Location = New System.Drawing.Point(95, 240)
        Me.cmbACIERame.Name = "cmbACIERame"
        Me.cmbACIERame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIERame.Size = New System.Drawing.Size(97, 22)
        Me.cmbACIERame.TabIndex = 9
        Me.cmbACIERame.Tag = "ACIER_ame"
        '
        'cmbACIERsup
        '
        Me.cmbACIERsup.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIERsup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIERsup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIERsup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIERsup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIERsup.Location = New System.Drawing.Point(95, 135)
        Me.cmbACIERsup.Name = "cmbACIERsup"
        Me.cmbACIERsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIERsup.Size = New System.Drawing.Size(97, 22)
        Me.cmbACIERsup.TabIndex = 6
        Me.cmbACIERsup.Tag = "ACIER_SUP"
        '
        'cmbACIER
        '
        Me.cmbACIER.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIER.Location = New System.Drawing.Point(96, 32)
        Me.cmbACIER.Name = "cmbACIER"
        Me.cmbACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIER.Size = New System.Drawing.Size(97, 22)
        Me.cmbACIER.TabIndex = 2
        Me.cmbACIER.Tag = "ACIER"
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(206, 0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 2
        Me.SSTab1.Size = New System.Drawing.Size(537, 651)
        Me.SSTab1.TabIndex = 36
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.imgSEC)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(529, 625)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Dessin"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'imgSEC
        '
        Me.imgSEC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.imgSEC.BackColor = System.Drawing.Color.White
        Me.imgSEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgSEC.Location = New System.Drawing.Point(3, 3)
        Me.imgSEC.Name = "imgSEC"
        Me.imgSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imgSEC.Size = New System.Drawing.Size(523, 619)
        Me.imgSEC.TabIndex = 37
        Me.imgSEC.TabStop = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.ED_rtf)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgIMPR)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(529, 625)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Note"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'ED_rtf
        '
        Me.ED_rtf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ED_rtf.BackColor = System.Drawing.Color.White
        Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_rtf.Location = New System.Drawing.Point(3, 33)
        Me.ED_rtf.Name = "ED_rtf"
        Me.ED_rtf.ReadOnly = True
        Me.ED_rtf.Size = New System.Drawing.Size(523, 589)
        Me.ED_rtf.TabIndex = 40
        Me.ED_rtf.Text = "Ed_rtf"
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(8, 10)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(17, 17)
        Me.imgIMPR.TabIndex = 41
        Me.imgIMPR.TabStop = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_MarginInf)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_MarginSup)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_MarginRight)
        Me._SSTab1_TabPage2.Controls.Add(Me.txt_MarginLeft)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_MarginInf)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_MarginSup)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_MarginRight)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_MarginLeft)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_Margins)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPrnScr)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblOptC)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblNOTE)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblTAB_PAROIS_ini)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblOptG)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblTAB_PAROIS_eff)
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_IF_cls4)
        Me._SSTab1_TabPage2.Controls.Add(Me.chkEN10025)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_ClasseAileINF)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_FacteurForme)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Tj_CarPL)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Tj_CarEL)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_A)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_fy)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_epsi)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_c)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_elan)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_INIcol_Beff)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_TAB_PAROI_INI)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffAN4)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffSecEFF)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffSecINI)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffANP)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffANE)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_TAB_PAROI_EFF)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_A)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_fy)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_yCDG)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_yINF)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_ySUP)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_yMIN)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_EFFcol_yMAX)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_AffSIG4)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Cot4)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Cot_Axe)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(529, 625)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Options"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'txt_MarginInf
        '
        Me.txt_MarginInf.Location = New System.Drawing.Point(386, 394)
        Me.txt_MarginInf.Name = "txt_MarginInf"
        Me.txt_MarginInf.Size = New System.Drawing.Size(46, 20)
        Me.txt_MarginInf.TabIndex = 85
        Me.txt_MarginInf.Tag = "Margin_Inf"
        '
        'txt_MarginSup
        '
        Me.txt_MarginSup.Location = New System.Drawing.Point(386, 375)
        Me.txt_MarginSup.Name = "txt_MarginSup"
        Me.txt_MarginSup.Size = New System.Drawing.Size(46, 20)
        Me.txt_MarginSup.TabIndex = 84
        Me.txt_MarginSup.Tag = "Margin_Sup"
        '
        'txt_MarginRight
        '
        Me.txt_MarginRight.Location = New System.Drawing.Point(386, 355)
        Me.txt_MarginRight.Name = "txt_MarginRight"
        Me.txt_MarginRight.Size = New System.Drawing.Size(46, 20)
        Me.txt_MarginRight.TabIndex = 83
        Me.txt_MarginRight.Tag = "Margin_Right"
        '
        'txt_MarginLeft
        '
        Me.txt_MarginLeft.Location = New System.Drawing.Point(386, 338)
        Me.txt_MarginLeft.Name = "txt_MarginLeft"
        Me.txt_MarginLeft.Size = New System.Drawing.Size(46, 20)
        Me.txt_MarginLeft.TabIndex = 82
        Me.txt_MarginLeft.Tag = "Margin_Left"
        '
        'lbl_MarginInf
        '
        Me.lbl_MarginInf.AutoSize = True
        Me.lbl_MarginInf.Location = New System.Drawing.Point(321, 394)
        Me.lbl_MarginInf.Name = "lbl_MarginInf"
        Me.lbl_MarginInf.Size = New System.Drawing.Size(53, 14)
        Me.lbl_MarginInf.TabIndex = 81
        Me.lbl_MarginInf.Text = "Inférieure"
        '
        'lbl_MarginSup
        '
        Me.lbl_MarginSup.AutoSize = True
        Me.lbl_MarginSup.Location = New System.Drawing.Point(321, 375)
        Me.lbl_MarginSup.Name = "lbl_MarginSup"
        Me.lbl_MarginSup.Size = New System.Drawing.Size(60, 14)
        Me.lbl_MarginSup.TabIndex = 80
        Me.lbl_MarginSup.Text = "Supérieure"
        '
        'lbl_MarginRight
        '
        Me.lbl_MarginRight.AutoSize = True
        Me.lbl_MarginRight.Location = New System.Drawing.Point(321, 355)
        Me.lbl_MarginRight.Name = "lbl_MarginRight"
        Me.lbl_MarginRight.Size = New System.Drawing.Size(35, 14)
        Me.lbl_MarginRight.TabIndex = 79
        Me.lbl_MarginRight.Text = "Droite"
        '
        'lbl_MarginLeft
        '
        Me.lbl_MarginLeft.AutoSize = True
        Me.lbl_MarginLeft.Location = New System.Drawing.Point(321, 338)
        Me.lbl_MarginLeft.Name = "lbl_MarginLeft"
        Me.lbl_MarginLeft.Size = New System.Drawing.Size(45, 14)
        Me.lbl_MarginLeft.TabIndex = 78
        Me.lbl_MarginLeft.Text = "Gauche"
        '
        'lbl_Margins
        '
        Me.lbl_Margins.AutoSize = True
        Me.lbl_Margins.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Margins.Location = New System.Drawing.Point(321, 320)
        Me.lbl_Margins.Name = "lbl_Margins"
        Me.lbl_Margins.Size = New System.Drawing.Size(43, 14)
        Me.lbl_Margins.TabIndex = 77
        Me.lbl_Margins.Text = "Marges"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 402)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 14)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Insérer dessin à l'impression"
        '
        'cmbPrnScr
        '
        Me.cmbPrnScr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrnScr.FormattingEnabled = True
        Me.cmbPrnScr.Location = New System.Drawing.Point(158, 394)
        Me.cmbPrnScr.Name = "cmbPrnScr"
        Me.cmbPrnScr.Size = New System.Drawing.Size(88, 22)
        Me.cmbPrnScr.TabIndex = 75
        '
        'lblOptC
        '
        Me.lblOptC.AutoSize = True
        Me.lblOptC.BackColor = System.Drawing.Color.Transparent
        Me.lblOptC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptC.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptC.Location = New System.Drawing.Point(5, 10)
        Me.lblOptC.Name = "lblOptC"
        Me.lblOptC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptC.Size = New System.Drawing.Size(40, 14)
        Me.lblOptC.TabIndex = 41
        Me.lblOptC.Text = "Calcul"
        '
        'lblNOTE
        '
        Me.lblNOTE.AutoSize = True
        Me.lblNOTE.BackColor = System.Drawing.Color.Transparent
        Me.lblNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNOTE.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNOTE.Location = New System.Drawing.Point(5, 45)
        Me.lblNOTE.Name = "lblNOTE"
        Me.lblNOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNOTE.Size = New System.Drawing.Size(32, 14)
        Me.lblNOTE.TabIndex = 43
        Me.lblNOTE.Text = "Note"
        '
        'lblTAB_PAROIS_ini
        '
        Me.lblTAB_PAROIS_ini.AutoSize = True
        Me.lblTAB_PAROIS_ini.BackColor = System.Drawing.Color.Transparent
        Me.lblTAB_PAROIS_ini.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTAB_PAROIS_ini.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAB_PAROIS_ini.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTAB_PAROIS_ini.Location = New System.Drawing.Point(8, 176)
        Me.lblTAB_PAROIS_ini.Name = "lblTAB_PAROIS_ini"
        Me.lblTAB_PAROIS_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTAB_PAROIS_ini.Size = New System.Drawing.Size(228, 14)
        Me.lblTAB_PAROIS_ini.TabIndex = 48
        Me.lblTAB_PAROIS_ini.Text = "Colonnes du tableau des parois initiales"
        '
        'lblOptG
        '
        Me.lblOptG.AutoSize = True
        Me.lblOptG.BackColor = System.Drawing.Color.Transparent
        Me.lblOptG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptG.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptG.Location = New System.Drawing.Point(8, 320)
        Me.lblOptG.Name = "lblOptG"
        Me.lblOptG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptG.Size = New System.Drawing.Size(45, 14)
        Me.lblOptG.TabIndex = 61
        Me.lblOptG.Text = "Dessin"
        '
        'lblTAB_PAROIS_eff
        '
        Me.lblTAB_PAROIS_eff.AutoSize = True
        Me.lblTAB_PAROIS_eff.BackColor = System.Drawing.Color.Transparent
        Me.lblTAB_PAROIS_eff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTAB_PAROIS_eff.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAB_PAROIS_eff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTAB_PAROIS_eff.Location = New System.Drawing.Point(8, 240)
        Me.lblTAB_PAROIS_eff.Name = "lblTAB_PAROIS_eff"
        Me.lblTAB_PAROIS_eff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTAB_PAROIS_eff.Size = New System.Drawing.Size(235, 14)
        Me.lblTAB_PAROIS_eff.TabIndex = 62
        Me.lblTAB_PAROIS_eff.Text = "Colonnes du tableau des parois efficaces"
        '
        'lbl_IF_cls4
        '
        Me.lbl_IF_cls4.AutoSize = True
        Me.lbl_IF_cls4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_IF_cls4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IF_cls4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_IF_cls4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IF_cls4.Location = New System.Drawing.Point(4, 423)
        Me.lbl_IF_cls4.Name = "lbl_IF_cls4"
        Me.lbl_IF_cls4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IF_cls4.Size = New System.Drawing.Size(60, 14)
        Me.lbl_IF_cls4.TabIndex = 72
        Me.lbl_IF_cls4.Text = "si Classe 4"
        '
        'chkEN10025
        '
        Me.chkEN10025.BackColor = System.Drawing.Color.Transparent
        Me.chkEN10025.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEN10025.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEN10025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEN10025.Location = New System.Drawing.Point(7, 25)
        Me.chkEN10025.Name = "chkEN10025"
        Me.chkEN10025.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEN10025.Size = New System.Drawing.Size(121, 17)
        Me.chkEN10025.TabIndex = 39
        Me.chkEN10025.Text = "Norme EN10025"
        Me.chkEN10025.UseVisualStyleBackColor = False
        '
        'chk_ClasseAileINF
        '
        Me.chk_ClasseAileINF.BackColor = System.Drawing.Color.Transparent
        Me.chk_ClasseAileINF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_ClasseAileINF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ClasseAileINF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ClasseAileINF.Location = New System.Drawing.Point(7, 59)
        Me.chk_ClasseAileINF.Name = "chk_ClasseAileINF"
        Me.chk_ClasseAileINF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ClasseAileINF.Size = New System.Drawing.Size(409, 18)
        Me.chk_ClasseAileINF.TabIndex = 44
        Me.chk_ClasseAileINF.Text = "Toujours indiquer la classe en compression pure de l'aile inférieure (tendue)"
        Me.chk_ClasseAileINF.UseVisualStyleBackColor = False
        '
        'chk_FacteurForme
        '
        Me.chk_FacteurForme.BackColor = System.Drawing.Color.Transparent
        Me.chk_FacteurForme.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_FacteurForme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_FacteurForme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_FacteurForme.Location = New System.Drawing.Point(7, 74)
        Me.chk_FacteurForme.Name = "chk_FacteurForme"
        Me.chk_FacteurForme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_FacteurForme.Size = New System.Drawing.Size(177, 21)
        Me.chk_FacteurForme.TabIndex = 45
        Me.chk_FacteurForme.Text = "Facteur de forme"
        Me.chk_FacteurForme.UseVisualStyleBackColor = False
        '
        'chk_Tj_CarPL
        '
        Me.chk_Tj_CarPL.BackColor = System.Drawing.Color.Transparent
        Me.chk_Tj_CarPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Tj_CarPL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Tj_CarPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Tj_CarPL.Location = New System.Drawing.Point(7, 94)
        Me.chk_Tj_CarPL.Name = "chk_Tj_CarPL"
        Me.chk_Tj_CarPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Tj_CarPL.Size = New System.Drawing.Size(361, 16)
        Me.chk_Tj_CarPL.TabIndex = 46
        Me.chk_Tj_CarPL.Text = "Toujours éditer les caractéristiques plastiques"
        Me.chk_Tj_CarPL.UseVisualStyleBackColor = False
        '
        'chk_Tj_CarEL
        '
        Me.chk_Tj_CarEL.BackColor = System.Drawing.Color.Transparent
        Me.chk_Tj_CarEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Tj_CarEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Tj_CarEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Tj_CarEL.Location = New System.Drawing.Point(7, 110)
        Me.chk_Tj_CarEL.Name = "chk_Tj_CarEL"
        Me.chk_Tj_CarEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Tj_CarEL.Size = New System.Drawing.Size(281, 21)
        Me.chk_Tj_CarEL.TabIndex = 47
        Me.chk_Tj_CarEL.Text = "Toujours éditer les caractéristiques élastiques"
        Me.chk_Tj_CarEL.UseVisualStyleBackColor = False
        '
        'chk_INIcol_A
        '
        Me.chk_INIcol_A.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_A.Location = New System.Drawing.Point(8, 192)
        Me.chk_INIcol_A.Name = "chk_INIcol_A"
        Me.chk_INIcol_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_A.Size = New System.Drawing.Size(121, 17)
        Me.chk_INIcol_A.TabIndex = 49
        Me.chk_INIcol_A.Text = """A"""
        Me.chk_INIcol_A.UseVisualStyleBackColor = False
        '
        'chk_INIcol_fy
        '
        Me.chk_INIcol_fy.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_fy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_fy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_fy.Location = New System.Drawing.Point(8, 208)
        Me.chk_INIcol_fy.Name = "chk_INIcol_fy"
        Me.chk_INIcol_fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_fy.Size = New System.Drawing.Size(81, 16)
        Me.chk_INIcol_fy.TabIndex = 50
        Me.chk_INIcol_fy.Text = """fy"""
        Me.chk_INIcol_fy.UseVisualStyleBackColor = False
        '
        'chk_INIcol_epsi
        '
        Me.chk_INIcol_epsi.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_epsi.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_epsi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_epsi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_epsi.Location = New System.Drawing.Point(8, 224)
        Me.chk_INIcol_epsi.Name = "chk_INIcol_epsi"
        Me.chk_INIcol_epsi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_epsi.Size = New System.Drawing.Size(129, 16)
        Me.chk_INIcol_epsi.TabIndex = 51
        Me.chk_INIcol_epsi.Text = "epsilon"
        Me.chk_INIcol_epsi.UseVisualStyleBackColor = False
        '
        'chk_INIcol_c
        '
        Me.chk_INIcol_c.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_c.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_c.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_c.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_c.Location = New System.Drawing.Point(137, 192)
        Me.chk_INIcol_c.Name = "chk_INIcol_c"
        Me.chk_INIcol_c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_c.Size = New System.Drawing.Size(121, 17)
        Me.chk_INIcol_c.TabIndex = 52
        Me.chk_INIcol_c.Text = """c"""
        Me.chk_INIcol_c.UseVisualStyleBackColor = False
        '
        'chk_INIcol_elan
        '
        Me.chk_INIcol_elan.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_elan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_elan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_elan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_elan.Location = New System.Drawing.Point(137, 208)
        Me.chk_INIcol_elan.Name = "chk_INIcol_elan"
        Me.chk_INIcol_elan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_elan.Size = New System.Drawing.Size(129, 16)
        Me.chk_INIcol_elan.TabIndex = 53
        Me.chk_INIcol_elan.Text = """élancement"""
        Me.chk_INIcol_elan.UseVisualStyleBackColor = False
        '
        'chk_INIcol_Beff
        '
        Me.chk_INIcol_Beff.BackColor = System.Drawing.Color.Transparent
        Me.chk_INIcol_Beff.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_INIcol_Beff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_INIcol_Beff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_INIcol_Beff.Location = New System.Drawing.Point(137, 226)
        Me.chk_INIcol_Beff.Name = "chk_INIcol_Beff"
        Me.chk_INIcol_Beff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_INIcol_Beff.Size = New System.Drawing.Size(209, 15)
        Me.chk_INIcol_Beff.TabIndex = 54
        Me.chk_INIcol_Beff.Text = """Beff"" (si classe 4)"
        Me.chk_INIcol_Beff.UseVisualStyleBackColor = False
        '
        'chk_TAB_PAROI_INI
        '
        Me.chk_TAB_PAROI_INI.BackColor = System.Drawing.Color.Transparent
        Me.chk_TAB_PAROI_INI.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_TAB_PAROI_INI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_TAB_PAROI_INI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_TAB_PAROI_INI.Location = New System.Drawing.Point(7, 130)
        Me.chk_TAB_PAROI_INI.Name = "chk_TAB_PAROI_INI"
        Me.chk_TAB_PAROI_INI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_TAB_PAROI_INI.Size = New System.Drawing.Size(185, 16)
        Me.chk_TAB_PAROI_INI.TabIndex = 55
        Me.chk_TAB_PAROI_INI.Text = "Tableau des parois initiales"
        Me.chk_TAB_PAROI_INI.UseVisualStyleBackColor = False
        '
        'chk_AffAN4
        '
        Me.chk_AffAN4.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffAN4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffAN4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffAN4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffAN4.Location = New System.Drawing.Point(7, 438)
        Me.chk_AffAN4.Name = "chk_AffAN4"
        Me.chk_AffAN4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffAN4.Size = New System.Drawing.Size(329, 19)
        Me.chk_AffAN4.TabIndex = 56
        Me.chk_AffAN4.Text = "Afficher Axe Neutre Efficace (EFF)"
        Me.chk_AffAN4.UseVisualStyleBackColor = False
        '
        'chk_AffSecEFF
        '
        Me.chk_AffSecEFF.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffSecEFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffSecEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffSecEFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffSecEFF.Location = New System.Drawing.Point(7, 455)
        Me.chk_AffSecEFF.Name = "chk_AffSecEFF"
        Me.chk_AffSecEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffSecEFF.Size = New System.Drawing.Size(177, 18)
        Me.chk_AffSecEFF.TabIndex = 57
        Me.chk_AffSecEFF.Text = "Section efficace"
        Me.chk_AffSecEFF.UseVisualStyleBackColor = False
        '
        'chk_AffSecINI
        '
        Me.chk_AffSecINI.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffSecINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffSecINI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffSecINI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffSecINI.Location = New System.Drawing.Point(7, 368)
        Me.chk_AffSecINI.Name = "chk_AffSecINI"
        Me.chk_AffSecINI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffSecINI.Size = New System.Drawing.Size(177, 18)
        Me.chk_AffSecINI.TabIndex = 58
        Me.chk_AffSecINI.Text = "Section brute"
        Me.chk_AffSecINI.UseVisualStyleBackColor = False
        '
        'chk_AffANP
        '
        Me.chk_AffANP.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffANP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffANP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffANP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffANP.Location = New System.Drawing.Point(7, 353)
        Me.chk_AffANP.Name = "chk_AffANP"
        Me.chk_AffANP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffANP.Size = New System.Drawing.Size(217, 16)
        Me.chk_AffANP.TabIndex = 59
        Me.chk_AffANP.Text = "Afficher Axe Neutre Plastique (ANP)"
        Me.chk_AffANP.UseVisualStyleBackColor = False
        '
        'chk_TAB_PAROI_EFF
        '
        Me.chk_TAB_PAROI_EFF.BackColor = System.Drawing.Color.Transparent
        Me.chk_TAB_PAROI_EFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_TAB_PAROI_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_TAB_PAROI_EFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_TAB_PAROI_EFF.Location = New System.Drawing.Point(7, 146)
        Me.chk_TAB_PAROI_EFF.Name = "chk_TAB_PAROI_EFF"
        Me.chk_TAB_PAROI_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_TAB_PAROI_EFF.Size = New System.Drawing.Size(353, 24)
        Me.chk_TAB_PAROI_EFF.TabIndex = 63
        Me.chk_TAB_PAROI_EFF.Text = "Tableau des parois efficaces (si classe 4)"
        Me.chk_TAB_PAROI_EFF.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_A
        '
        Me.chk_EFFcol_A.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_A.Location = New System.Drawing.Point(8, 257)
        Me.chk_EFFcol_A.Name = "chk_EFFcol_A"
        Me.chk_EFFcol_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_A.Size = New System.Drawing.Size(57, 16)
        Me.chk_EFFcol_A.TabIndex = 64
        Me.chk_EFFcol_A.Text = """A"""
        Me.chk_EFFcol_A.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_fy
        '
        Me.chk_EFFcol_fy.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_fy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_fy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_fy.Location = New System.Drawing.Point(7, 279)
        Me.chk_EFFcol_fy.Name = "chk_EFFcol_fy"
        Me.chk_EFFcol_fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_fy.Size = New System.Drawing.Size(73, 17)
        Me.chk_EFFcol_fy.TabIndex = 65
        Me.chk_EFFcol_fy.Text = """fy"""
        Me.chk_EFFcol_fy.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_yCDG
        '
        Me.chk_EFFcol_yCDG.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_yCDG.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_yCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_yCDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_yCDG.Location = New System.Drawing.Point(7, 300)
        Me.chk_EFFcol_yCDG.Name = "chk_EFFcol_yCDG"
        Me.chk_EFFcol_yCDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_yCDG.Size = New System.Drawing.Size(65, 17)
        Me.chk_EFFcol_yCDG.TabIndex = 66
        Me.chk_EFFcol_yCDG.Text = """Y cdg"""
        Me.chk_EFFcol_yCDG.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_yINF
        '
        Me.chk_EFFcol_yINF.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_yINF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_yINF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_yINF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_yINF.Location = New System.Drawing.Point(137, 257)
        Me.chk_EFFcol_yINF.Name = "chk_EFFcol_yINF"
        Me.chk_EFFcol_yINF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_yINF.Size = New System.Drawing.Size(73, 16)
        Me.chk_EFFcol_yINF.TabIndex = 67
        Me.chk_EFFcol_yINF.Text = """Y inf"""
        Me.chk_EFFcol_yINF.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_ySUP
        '
        Me.chk_EFFcol_ySUP.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_ySUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_ySUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_ySUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_ySUP.Location = New System.Drawing.Point(137, 273)
        Me.chk_EFFcol_ySUP.Name = "chk_EFFcol_ySUP"
        Me.chk_EFFcol_ySUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_ySUP.Size = New System.Drawing.Size(81, 16)
        Me.chk_EFFcol_ySUP.TabIndex = 68
        Me.chk_EFFcol_ySUP.Text = """Y sup"""
        Me.chk_EFFcol_ySUP.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_yMIN
        '
        Me.chk_EFFcol_yMIN.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_yMIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_yMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_yMIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_yMIN.Location = New System.Drawing.Point(137, 290)
        Me.chk_EFFcol_yMIN.Name = "chk_EFFcol_yMIN"
        Me.chk_EFFcol_yMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_yMIN.Size = New System.Drawing.Size(97, 15)
        Me.chk_EFFcol_yMIN.TabIndex = 69
        Me.chk_EFFcol_yMIN.Text = """Y min"""
        Me.chk_EFFcol_yMIN.UseVisualStyleBackColor = False
        '
        'chk_EFFcol_yMAX
        '
        Me.chk_EFFcol_yMAX.BackColor = System.Drawing.Color.Transparent
        Me.chk_EFFcol_yMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EFFcol_yMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EFFcol_yMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EFFcol_yMAX.Location = New System.Drawing.Point(137, 305)
        Me.chk_EFFcol_yMAX.Name = "chk_EFFcol_yMAX"
        Me.chk_EFFcol_yMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EFFcol_yMAX.Size = New System.Drawing.Size(81, 16)
        Me.chk_EFFcol_yMAX.TabIndex = 70
        Me.chk_EFFcol_yMAX.Text = """Y max"""
        Me.chk_EFFcol_yMAX.UseVisualStyleBackColor = False
        '
        'chk_AffSIG4
        '
        Me.chk_AffSIG4.BackColor = System.Drawing.Color.Transparent
        Me.chk_AffSIG4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AffSIG4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AffSIG4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AffSIG4.Location = New System.Drawing.Point(7, 473)
        Me.chk_AffSIG4.Name = "chk_AffSIG4"
        Me.chk_AffSIG4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AffSIG4.Size = New System.Drawing.Size(185, 17)
        Me.chk_AffSIG4.TabIndex = 71
        Me.chk_AffSIG4.Text = "diagramme contraintes"
        Me.chk_AffSIG4.UseVisualStyleBackColor = False
        '
        'chk_Cot4
        '
        Me.chk_Cot4.BackColor = System.Drawing.Color.Transparent
        Me.chk_Cot4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Cot4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Cot4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Cot4.Location = New System.Drawing.Point(7, 490)
        Me.chk_Cot4.Name = "chk_Cot4"
        Me.chk_Cot4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Cot4.Size = New System.Drawing.Size(89, 17)
        Me.chk_Cot4.TabIndex = 73
        Me.chk_Cot4.Text = "cotations"
        Me.chk_Cot4.UseVisualStyleBackColor = False
        '
        'chk_Cot_Axe
        '
        Me.chk_Cot_Axe.BackColor = System.Drawing.Color.Transparent
        Me.chk_Cot_Axe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Cot_Axe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Cot_Axe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Cot_Axe.Location = New System.Drawing.Point(7, 384)
        Me.chk_Cot_Axe.Name = "chk_Cot_Axe"
        Me.chk_Cot_Axe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Cot_Axe.Size = New System.Drawing.Size(161, 19)
        Me.chk_Cot_Axe.TabIndex = 74
        Me.chk_Cot_Axe.Text = "Cotation Axe neutre"
        Me.chk_Cot_Axe.UseVisualStyleBackColor = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(64, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 17)
        Me.imgSAVE.TabIndex = 43
        Me.imgSAVE.TabStop = False
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(128, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
        Me.imgLOAD.TabIndex = 44
        Me.imgLOAD.TabStop = False
        '
        'URTF_EFP
        '
        Me.URTF_EFP.AutoSize = True
        Me.URTF_EFP.BackColor = System.Drawing.Color.Transparent
        Me.URTF_EFP.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF_EFP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF_EFP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.Location = New System.Drawing.Point(159, 448)
        Me.URTF_EFP.Name = "URTF_EFP"
        Me.URTF_EFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF_EFP.Size = New System.Drawing.Size(39, 14)
        Me.URTF_EFP.TabIndex = 35
        Me.URTF_EFP.Text = "Label2"
        '
        '_URTF_DIM_6
        '
        Me._URTF_DIM_6.AutoSize = True
        Me._URTF_DIM_6.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_6, CType(6, Short))
        Me._URTF_DIM_6.Location = New System.Drawing.Point(159, 416)
        Me._URTF_DIM_6.Name = "_URTF_DIM_6"
        Me._URTF_DIM_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_6.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_6.TabIndex = 32
        Me._URTF_DIM_6.Text = "Label2"
        '
        'lblSOUD_b
        '
        Me.lblSOUD_b.AutoSize = True
        Me.lblSOUD_b.BackColor = System.Drawing.Color.Transparent
        Me.lblSOUD_b.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOUD_b.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOUD_b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOUD_b.Location = New System.Drawing.Point(2, 416)
        Me.lblSOUD_b.Name = "lblSOUD_b"
        Me.lblSOUD_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOUD_b.Size = New System.Drawing.Size(47, 14)
        Me.lblSOUD_b.TabIndex = 30
        Me.lblSOUD_b.Text = "largeurs"
        '
        'lblSOUD
        '
        Me.lblSOUD.AutoSize = True
        Me.lblSOUD.BackColor = System.Drawing.Color.Transparent
        Me.lblSOUD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOUD.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOUD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOUD.Location = New System.Drawing.Point(2, 397)
        Me.lblSOUD.Name = "lblSOUD"
        Me.lblSOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOUD.Size = New System.Drawing.Size(61, 14)
        Me.lblSOUD.TabIndex = 29
        Me.lblSOUD.Text = "Soudures"
        '
        '_URTF_DIM_5
        '
        Me._URTF_DIM_5.AutoSize = True
        Me._URTF_DIM_5.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_5, CType(5, Short))
        Me._URTF_DIM_5.Location = New System.Drawing.Point(159, 334)
        Me._URTF_DIM_5.Name = "_URTF_DIM_5"
        Me._URTF_DIM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_5.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_5.TabIndex = 28
        Me._URTF_DIM_5.Text = "Label2"
        '
        '_URTF_DIM_4
        '
        Me._URTF_DIM_4.AutoSize = True
        Me._URTF_DIM_4.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_4, CType(4, Short))
        Me._URTF_DIM_4.Location = New System.Drawing.Point(159, 308)
        Me._URTF_DIM_4.Name = "_URTF_DIM_4"
        Me._URTF_DIM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_4.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_4.TabIndex = 27
        Me._URTF_DIM_4.Text = "Label2"
        '
        '_URTF_DIM_3
        '
        Me._URTF_DIM_3.AutoSize = True
        Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me._URTF_DIM_3.Location = New System.Drawing.Point(159, 217)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_3.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_3.TabIndex = 26
        Me._URTF_DIM_3.Text = "Label2"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(159, 191)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_2.TabIndex = 25
        Me._URTF_DIM_2.Text = "Label2"
        '
        '_URTF_DIM_1
        '
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(159, 112)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_1.TabIndex = 24
        Me._URTF_DIM_1.Text = "Label2"
        '
        'lblTW
        '
        Me.lblTW.AutoSize = True
        Me.lblTW.BackColor = System.Drawing.Color.Transparent
        Me.lblTW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTW.Location = New System.Drawing.Point(2, 214)
        Me.lblTW.Name = "lblTW"
        Me.lblTW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTW.Size = New System.Drawing.Size(55, 14)
        Me.lblTW.TabIndex = 17
        Me.lblTW.Text = "épaisseur"
        '
        'lblHW
        '
        Me.lblHW.AutoSize = True
        Me.lblHW.BackColor = System.Drawing.Color.Transparent
        Me.lblHW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHW.Location = New System.Drawing.Point(2, 191)
        Me.lblHW.Name = "lblHW"
        Me.lblHW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHW.Size = New System.Drawing.Size(44, 14)
        Me.lblHW.TabIndex = 16
        Me.lblHW.Text = "hauteur"
        '
        '_URTF_DIM_0
        '
        Me._URTF_DIM_0.AutoSize = True
        Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me._URTF_DIM_0.Location = New System.Drawing.Point(159, 86)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_0.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIM_0.TabIndex = 14
        Me._URTF_DIM_0.Text = "Label2"
        '
        'lblINF
        '
        Me.lblINF.AutoSize = True
        Me.lblINF.BackColor = System.Drawing.Color.Transparent
        Me.lblINF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblINF.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblINF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblINF.Location = New System.Drawing.Point(2, 289)
        Me.lblINF.Name = "lblINF"
        Me.lblINF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblINF.Size = New System.Drawing.Size(136, 14)
        Me.lblINF.TabIndex = 12
        Me.lblINF.Text = "Aile inférieure (tendue)"
        '
        'lblACIERinf
        '
        Me.lblACIERinf.AutoSize = True
        Me.lblACIERinf.BackColor = System.Drawing.Color.Transparent
        Me.lblACIERinf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACIERinf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACIERinf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACIERinf.Location = New System.Drawing.Point(2, 360)
        Me.lblACIERinf.Name = "lblACIERinf"
        Me.lblACIERinf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACIERinf.Size = New System.Drawing.Size(33, 14)
        Me.lblACIERinf.TabIndex = 11
        Me.lblACIERinf.Text = "Acier"
        '
        'lblACIERame
        '
        Me.lblACIERame.AutoSize = True
        Me.lblACIERame.BackColor = System.Drawing.Color.Transparent
        Me.lblACIERame.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACIERame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACIERame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACIERame.Location = New System.Drawing.Point(2, 243)
        Me.lblACIERame.Name = "lblACIERame"
        Me.lblACIERame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACIERame.Size = New System.Drawing.Size(33, 14)
        Me.lblACIERame.TabIndex = 8
        Me.lblACIERame.Text = "Acier"
        '
        'lblAME
        '
        Me.lblAME.AutoSize = True
        Me.lblAME.BackColor = System.Drawing.Color.Transparent
        Me.lblAME.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAME.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAME.Location = New System.Drawing.Point(2, 172)
        Me.lblAME.Name = "lblAME"
        Me.lblAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAME.Size = New System.Drawing.Size(33, 14)
        Me.lblAME.TabIndex = 7
        Me.lblAME.Text = "Ame"
        '
        'lblACIERsup
        '
        Me.lblACIERsup.AutoSize = True
        Me.lblACIERsup.BackColor = System.Drawing.Color.Transparent
        Me.lblACIERsup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACIERsup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACIERsup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACIERsup.Location = New System.Drawing.Point(2, 138)
        Me.lblACIERsup.Name = "lblACIERsup"
        Me.lblACIERsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACIERsup.Size = New System.Drawing.Size(33, 14)
        Me.lblACIERsup.TabIndex = 5
        Me.lblACIERsup.Text = "Acier"
        '
        'lblTFsup
        '
        Me.lblTFsup.AutoSize = True
        Me.lblTFsup.BackColor = System.Drawing.Color.Transparent
        Me.lblTFsup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTFsup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFsup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTFsup.Location = New System.Drawing.Point(2, 112)
        Me.lblTFsup.Name = "lblTFsup"
        Me.lblTFsup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTFsup.Size = New System.Drawing.Size(55, 14)
        Me.lblTFsup.TabIndex = 4
        Me.lblTFsup.Text = "épaisseur"
        '
        'lblAileSUP_b
        '
        Me.lblAileSUP_b.AutoSize = True
        Me.lblAileSUP_b.BackColor = System.Drawing.Color.Transparent
        Me.lblAileSUP_b.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAileSUP_b.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAileSUP_b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAileSUP_b.Location = New System.Drawing.Point(2, 86)
        Me.lblAileSUP_b.Name = "lblAileSUP_b"
        Me.lblAileSUP_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAileSUP_b.Size = New System.Drawing.Size(41, 14)
        Me.lblAileSUP_b.TabIndex = 3
        Me.lblAileSUP_b.Text = "largeur"
        '
        'lblACIER_DEFAUT
        '
        Me.lblACIER_DEFAUT.AutoSize = True
        Me.lblACIER_DEFAUT.BackColor = System.Drawing.Color.Transparent
        Me.lblACIER_DEFAUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACIER_DEFAUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACIER_DEFAUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACIER_DEFAUT.Location = New System.Drawing.Point(2, 35)
        Me.lblACIER_DEFAUT.Name = "lblACIER_DEFAUT"
        Me.lblACIER_DEFAUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACIER_DEFAUT.Size = New System.Drawing.Size(67, 14)
        Me.lblACIER_DEFAUT.TabIndex = 1
        Me.lblACIER_DEFAUT.Text = "Acier défaut"
        '
        'lblSUP
        '
        Me.lblSUP.AutoSize = True
        Me.lblSUP.BackColor = System.Drawing.Color.Transparent
        Me.lblSUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSUP.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSUP.Location = New System.Drawing.Point(2, 67)
        Me.lblSUP.Name = "lblSUP"
        Me.lblSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSUP.Size = New System.Drawing.Size(168, 14)
        Me.lblSUP.TabIndex = 0
        Me.lblSUP.Text = "Aile supérieure (comprimée)"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(96, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 45
        Me.imgAIDE.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(32, 0)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 46
        Me.imgEDIT.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 47
        Me.imgQUITTER.TabStop = False
        '
        'BL17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(748, 663)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdTOURNER)
        Me.Controls.Add(Me.txtV_ED)
        Me.Controls.Add(Me.txtSOUD)
        Me.Controls.Add(Me.txtTFinf)
        Me.Controls.Add(Me.txtBinf)
        Me.Controls.Add(Me.txtTW)
        Me.Controls.Add(Me.txtHW)
        Me.Controls.Add(Me.txtTFsup)
        Me.Controls.Add(Me.txtBsup)
        Me.Controls.Add(Me.cmbACIERinf)
        Me.Controls.Add(Me.cmbACIERame)
        Me.Controls.Add(Me.cmbACIERsup)
        Me.Controls.Add(Me.cmbACIER)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.URTF_EFP)
        Me.Controls.Add(Me.lbV_Ed)
        Me.Controls.Add(Me._URTF_DIM_6)
        Me.Controls.Add(Me.lblSOUD_b)
        Me.Controls.Add(Me.lblSOUD)
        Me.Controls.Add(Me._URTF_DIM_5)
        Me.Controls.Add(Me._URTF_DIM_4)
        Me.Controls.Add(Me._URTF_DIM_3)
        Me.Controls.Add(Me._URTF_DIM_2)
        Me.Controls.Add(Me._URTF_DIM_1)
        Me.Controls.Add(Me.lblTFinf)
        Me.Controls.Add(Me.lblBinf)
        Me.Controls.Add(Me.lblTW)
        Me.Controls.Add(Me.lblHW)
        Me.Controls.Add(Me._URTF_DIM_0)
        Me.Controls.Add(Me.lblINF)
        Me.Controls.Add(Me.lblACIERinf)
        Me.Controls.Add(Me.lblACIERame)
        Me.Controls.Add(Me.lblAME)
        Me.Controls.Add(Me.lblACIERsup)
        Me.Controls.Add(Me.lblTFsup)
        Me.Controls.Add(Me.lblAileSUP_b)
        Me.Controls.Add(Me.lblACIER_DEFAUT)
        Me.Controls.Add(Me.lblSUP)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "BL17"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Tag = "BL_EC3_PRS_MY"
        Me.Text = "#118#''caractéristique EC3 d'un PRS"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
