Partial Friend Class SECTION
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lblMAT = New System.Windows.Forms.Label()
		Me.SSTab1 = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.imgSEC = New System.Windows.Forms.PictureBox()
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.ED_rtf = New System.Windows.Forms.RichTextBox()
		Me.cmbACIER = New System.Windows.Forms.ComboBox()
		Me.ED_txt = New System.Windows.Forms.ListBox()
		Me.imgImprEC3 = New System.Windows.Forms.PictureBox()
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me.lblFORMAT = New System.Windows.Forms.Label()
		Me.lblOPT_Note = New System.Windows.Forms.Label()
		Me.lblOPT_Dessin = New System.Windows.Forms.Label()
		Me.cmbFORMATnoteEC3 = New System.Windows.Forms.ComboBox()
		Me.chkEd_Parois = New System.Windows.Forms.CheckBox()
		Me.chkEd_Nx = New System.Windows.Forms.CheckBox()
		Me.chkEd_My = New System.Windows.Forms.CheckBox()
		Me.chkEd_Vz = New System.Windows.Forms.CheckBox()
		Me.chkG_axe = New System.Windows.Forms.CheckBox()
		Me.chkEd_Mz = New System.Windows.Forms.CheckBox()
		Me.cmb_SectionForm = New System.Windows.Forms.ComboBox()
		Me.frmSec = New System.Windows.Forms.GroupBox()
		Me.URTF_DIM_dw = New System.Windows.Forms.Label()
		Me.txt_dw = New System.Windows.Forms.Label()
		Me.lbl_dw = New System.Windows.Forms.Label()
		Me.txtHA = New System.Windows.Forms.TextBox()
		Me.txtHT = New System.Windows.Forms.TextBox()
		Me.txtES = New System.Windows.Forms.TextBox()
		Me.txtEA = New System.Windows.Forms.TextBox()
		Me.txtHS = New System.Windows.Forms.TextBox()
		Me.txtR = New System.Windows.Forms.TextBox()
		Me._UNITE_SECTION_5 = New System.Windows.Forms.Label()
		Me._UNITE_SECTION_4 = New System.Windows.Forms.Label()
		Me._UNITE_SECTION_3 = New System.Windows.Forms.Label()
		Me._UNITE_SECTION_2 = New System.Windows.Forms.Label()
		Me._UNITE_SECTION_1 = New System.Windows.Forms.Label()
		Me.lblV5 = New System.Windows.Forms.Label()
		Me.lblV4 = New System.Windows.Forms.Label()
		Me.lblV3 = New System.Windows.Forms.Label()
		Me.lblV2 = New System.Windows.Forms.Label()
		Me.lblV1 = New System.Windows.Forms.Label()
		Me.frmPROF = New System.Windows.Forms.GroupBox()
		Me.txtDxSEC = New System.Windows.Forms.TextBox()
		Me.cmbGAM = New System.Windows.Forms.ComboBox()
		Me.cmbREF = New System.Windows.Forms.ComboBox()
		Me._UNITE_SECTION_0 = New System.Windows.Forms.Label()
		Me.lblDxSEC = New System.Windows.Forms.Label()
		Me.lblEntetGam = New System.Windows.Forms.Label()
		Me.lblEnteteRef = New System.Windows.Forms.Label()
		Me.cmb_SectionType = New System.Windows.Forms.ComboBox()
		Me.imgAPERCU = New System.Windows.Forms.PictureBox()
		Me.lbl_SectionForm = New System.Windows.Forms.Label()
		Me.lbl_SectionType = New System.Windows.Forms.Label()
		Me.imgQUITTER = New System.Windows.Forms.PictureBox()
		Me.imgVALIDER = New System.Windows.Forms.PictureBox()
		Me.lblUNITE = New System.Windows.Forms.Label()
		Me.imgAIDE = New System.Windows.Forms.PictureBox()
		Me.UNITE_SECTION = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.imgFILTER = New System.Windows.Forms.PictureBox()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage1.SuspendLayout()
		CType(Me.imgImprEC3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.frmSec.SuspendLayout()
		Me.frmPROF.SuspendLayout()
		CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.UNITE_SECTION, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgFILTER, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblMAT
		'
		Me.lblMAT.BackColor = System.Drawing.Color.Transparent
		Me.lblMAT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMAT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMAT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMAT.Location = New System.Drawing.Point(248, 64)
		Me.lblMAT.Name = "lblMAT"
		Me.lblMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMAT.Size = New System.Drawing.Size(57, 17)
		Me.lblMAT.TabIndex = 29
		Me.ToolTip1.SetToolTip(Me.lblMAT, "Matériau associé")
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(328, 8)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(505, 347)
		Me.SSTab1.TabIndex = 31
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.imgSEC)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(497, 321)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Dessin"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		'
		'imgSEC
		'
		Me.imgSEC.BackColor = System.Drawing.SystemColors.Control
		Me.imgSEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.imgSEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.imgSEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.imgSEC.Location = New System.Drawing.Point(8, 24)
		Me.imgSEC.Name = "imgSEC"
		Me.imgSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.imgSEC.Size = New System.Drawing.Size(291, 291)
		Me.imgSEC.TabIndex = 32
		Me.imgSEC.TabStop = False
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.ED_rtf)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmbACIER)
		Me._SSTab1_TabPage1.Controls.Add(Me.ED_txt)
		Me._SSTab1_TabPage1.Controls.Add(Me.imgImprEC3)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(497, 321)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "EC3"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		'
		'ED_rtf
		'
		Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ED_rtf.Location = New System.Drawing.Point(0, 48)
		Me.ED_rtf.Name = "ED_rtf"
		Me.ED_rtf.ReadOnly = True
		Me.ED_rtf.Size = New System.Drawing.Size(497, 289)
		Me.ED_rtf.TabIndex = 37
		Me.ED_rtf.Text = "Ed_rtf"
		'
		'cmbACIER
		'
		Me.cmbACIER.BackColor = System.Drawing.SystemColors.Window
		Me.cmbACIER.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbACIER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbACIER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbACIER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbACIER.Location = New System.Drawing.Point(0, 24)
		Me.cmbACIER.Name = "cmbACIER"
		Me.cmbACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbACIER.Size = New System.Drawing.Size(97, 22)
		Me.cmbACIER.TabIndex = 34
		'
		'ED_txt
		'
		Me.ED_txt.BackColor = System.Drawing.SystemColors.Window
		Me.ED_txt.Cursor = System.Windows.Forms.Cursors.Default
		Me.ED_txt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ED_txt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ED_txt.ItemHeight = 14
		Me.ED_txt.Location = New System.Drawing.Point(0, 48)
		Me.ED_txt.Name = "ED_txt"
		Me.ED_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ED_txt.Size = New System.Drawing.Size(497, 284)
		Me.ED_txt.TabIndex = 33
		'
		'imgImprEC3
		'
		Me.imgImprEC3.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgImprEC3.Location = New System.Drawing.Point(272, 24)
		Me.imgImprEC3.Name = "imgImprEC3"
		Me.imgImprEC3.Size = New System.Drawing.Size(17, 17)
		Me.imgImprEC3.TabIndex = 38
		Me.imgImprEC3.TabStop = False
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.lblFORMAT)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblOPT_Note)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblOPT_Dessin)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmbFORMATnoteEC3)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkEd_Parois)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkEd_Nx)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkEd_My)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkEd_Vz)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkG_axe)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkEd_Mz)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(497, 321)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Options"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		'
		'lblFORMAT
		'
		Me.lblFORMAT.AutoSize = True
		Me.lblFORMAT.BackColor = System.Drawing.Color.Transparent
		Me.lblFORMAT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFORMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFORMAT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFORMAT.Location = New System.Drawing.Point(8, 29)
		Me.lblFORMAT.Name = "lblFORMAT"
		Me.lblFORMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFORMAT.Size = New System.Drawing.Size(40, 14)
		Me.lblFORMAT.TabIndex = 35
		Me.lblFORMAT.Text = "Format"
		'
		'lblOPT_Note
		'
		Me.lblOPT_Note.AutoSize = True
		Me.lblOPT_Note.BackColor = System.Drawing.Color.Transparent
		Me.lblOPT_Note.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOPT_Note.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOPT_Note.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOPT_Note.Location = New System.Drawing.Point(8, 5)
		Me.lblOPT_Note.Name = "lblOPT_Note"
		Me.lblOPT_Note.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOPT_Note.Size = New System.Drawing.Size(55, 14)
		Me.lblOPT_Note.TabIndex = 42
		Me.lblOPT_Note.Text = "Note EC3"
		'
		'lblOPT_Dessin
		'
		Me.lblOPT_Dessin.AutoSize = True
		Me.lblOPT_Dessin.BackColor = System.Drawing.Color.Transparent
		Me.lblOPT_Dessin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOPT_Dessin.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOPT_Dessin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOPT_Dessin.Location = New System.Drawing.Point(8, 168)
		Me.lblOPT_Dessin.Name = "lblOPT_Dessin"
		Me.lblOPT_Dessin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOPT_Dessin.Size = New System.Drawing.Size(45, 14)
		Me.lblOPT_Dessin.TabIndex = 43
		Me.lblOPT_Dessin.Text = "Dessin"
		'
		'cmbFORMATnoteEC3
		'
		Me.cmbFORMATnoteEC3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFORMATnoteEC3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFORMATnoteEC3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFORMATnoteEC3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFORMATnoteEC3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFORMATnoteEC3.Location = New System.Drawing.Point(56, 21)
		Me.cmbFORMATnoteEC3.Name = "cmbFORMATnoteEC3"
		Me.cmbFORMATnoteEC3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFORMATnoteEC3.Size = New System.Drawing.Size(57, 22)
		Me.cmbFORMATnoteEC3.TabIndex = 36
		'
		'chkEd_Parois
		'
		Me.chkEd_Parois.BackColor = System.Drawing.Color.Transparent
		Me.chkEd_Parois.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEd_Parois.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEd_Parois.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEd_Parois.Location = New System.Drawing.Point(8, 45)
		Me.chkEd_Parois.Name = "chkEd_Parois"
		Me.chkEd_Parois.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEd_Parois.Size = New System.Drawing.Size(145, 17)
		Me.chkEd_Parois.TabIndex = 38
		Me.chkEd_Parois.Text = "Détails parois"
		Me.chkEd_Parois.UseVisualStyleBackColor = False
		'
		'chkEd_Nx
		'
		Me.chkEd_Nx.BackColor = System.Drawing.Color.Transparent
		Me.chkEd_Nx.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEd_Nx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEd_Nx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEd_Nx.Location = New System.Drawing.Point(8, 63)
		Me.chkEd_Nx.Name = "chkEd_Nx"
		Me.chkEd_Nx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEd_Nx.Size = New System.Drawing.Size(137, 16)
		Me.chkEd_Nx.TabIndex = 39
		Me.chkEd_Nx.Text = "Compression Pure"
		Me.chkEd_Nx.UseVisualStyleBackColor = False
		'
		'chkEd_My
		'
		Me.chkEd_My.BackColor = System.Drawing.Color.Transparent
		Me.chkEd_My.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEd_My.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEd_My.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEd_My.Location = New System.Drawing.Point(8, 80)
		Me.chkEd_My.Name = "chkEd_My"
		Me.chkEd_My.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEd_My.Size = New System.Drawing.Size(193, 24)
		Me.chkEd_My.TabIndex = 40
		Me.chkEd_My.Text = "Flexion Pure (plan principal)"
		Me.chkEd_My.UseVisualStyleBackColor = False
		'
		'chkEd_Vz
		'
		Me.chkEd_Vz.BackColor = System.Drawing.Color.Transparent
		Me.chkEd_Vz.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEd_Vz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEd_Vz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEd_Vz.Location = New System.Drawing.Point(8, 123)
		Me.chkEd_Vz.Name = "chkEd_Vz"
		Me.chkEd_Vz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEd_Vz.Size = New System.Drawing.Size(193, 19)
		Me.chkEd_Vz.TabIndex = 41
		Me.chkEd_Vz.Text = "Tranchant Pur (plan principal)"
		Me.chkEd_Vz.UseVisualStyleBackColor = False
		'
		'chkG_axe
		'
		Me.chkG_axe.BackColor = System.Drawing.Color.Transparent
		Me.chkG_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkG_axe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkG_axe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkG_axe.Location = New System.Drawing.Point(8, 187)
		Me.chkG_axe.Name = "chkG_axe"
		Me.chkG_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkG_axe.Size = New System.Drawing.Size(121, 19)
		Me.chkG_axe.TabIndex = 44
		Me.chkG_axe.Text = "Axe repères"
		Me.chkG_axe.UseVisualStyleBackColor = False
		'
		'chkEd_Mz
		'
		Me.chkEd_Mz.BackColor = System.Drawing.Color.Transparent
		Me.chkEd_Mz.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEd_Mz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEd_Mz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEd_Mz.Location = New System.Drawing.Point(8, 104)
		Me.chkEd_Mz.Name = "chkEd_Mz"
		Me.chkEd_Mz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEd_Mz.Size = New System.Drawing.Size(209, 19)
		Me.chkEd_Mz.TabIndex = 45
		Me.chkEd_Mz.Text = "Flexion Pure (plan secondaire)"
		Me.chkEd_Mz.UseVisualStyleBackColor = False
		'
		'cmb_SectionForm
		'
		Me.cmb_SectionForm.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_SectionForm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_SectionForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_SectionForm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_SectionForm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_SectionForm.Location = New System.Drawing.Point(112, 68)
		Me.cmb_SectionForm.Name = "cmb_SectionForm"
		Me.cmb_SectionForm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_SectionForm.Size = New System.Drawing.Size(209, 22)
		Me.cmb_SectionForm.TabIndex = 20
		Me.cmb_SectionForm.Tag = "SectionForm"
		'
		'frmSec
		'
		Me.frmSec.BackColor = System.Drawing.Color.Transparent
		Me.frmSec.Controls.Add(Me.URTF_DIM_dw)
		Me.frmSec.Controls.Add(Me.txt_dw)
		Me.frmSec.Controls.Add(Me.lbl_dw)
		Me.frmSec.Controls.Add(Me.txtHA)
		Me.frmSec.Controls.Add(Me.txtHT)
		Me.frmSec.Controls.Add(Me.txtES)
		Me.frmSec.Controls.Add(Me.txtEA)
		Me.frmSec.Controls.Add(Me.txtHS)
		Me.frmSec.Controls.Add(Me.txtR)
		Me.frmSec.Controls.Add(Me._UNITE_SECTION_5)
		Me.frmSec.Controls.Add(Me._UNITE_SECTION_4)
		Me.frmSec.Controls.Add(Me._UNITE_SECTION_3)
		Me.frmSec.Controls.Add(Me._UNITE_SECTION_2)
		Me.frmSec.Controls.Add(Me._UNITE_SECTION_1)
		Me.frmSec.Controls.Add(Me.lblV5)
		Me.frmSec.Controls.Add(Me.lblV4)
		Me.frmSec.Controls.Add(Me.lblV3)
		Me.frmSec.Controls.Add(Me.lblV2)
		Me.frmSec.Controls.Add(Me.lblV1)
		Me.frmSec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmSec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmSec.Location = New System.Drawing.Point(7, 198)
		Me.frmSec.Name = "frmSec"
		Me.frmSec.Padding = New System.Windows.Forms.Padding(0)
		Me.frmSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmSec.Size = New System.Drawing.Size(314, 167)
		Me.frmSec.TabIndex = 7
		Me.frmSec.TabStop = False
		'
		'URTF_DIM_dw
		'
		Me.URTF_DIM_dw.AutoSize = True
		Me.URTF_DIM_dw.Location = New System.Drawing.Point(260, 139)
		Me.URTF_DIM_dw.Name = "URTF_DIM_dw"
		Me.URTF_DIM_dw.Size = New System.Drawing.Size(39, 14)
		Me.URTF_DIM_dw.TabIndex = 33
		Me.URTF_DIM_dw.Text = "Label2"
		'
		'txt_dw
		'
		Me.txt_dw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txt_dw.Location = New System.Drawing.Point(189, 139)
		Me.txt_dw.Name = "txt_dw"
		Me.txt_dw.Size = New System.Drawing.Size(67, 16)
		Me.txt_dw.TabIndex = 32
		Me.txt_dw.Text = "Label2"
		Me.txt_dw.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_dw
		'
		Me.lbl_dw.AutoSize = True
		Me.lbl_dw.Location = New System.Drawing.Point(18, 139)
		Me.lbl_dw.Name = "lbl_dw"
		Me.lbl_dw.Size = New System.Drawing.Size(124, 14)
		Me.lbl_dw.TabIndex = 31
		Me.lbl_dw.Text = "hauteur droite ame (dw)"
		'
		'txtHA
		'
		Me.txtHA.AcceptsReturn = True
		Me.txtHA.BackColor = System.Drawing.SystemColors.Window
		Me.txtHA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHA.Location = New System.Drawing.Point(189, 16)
		Me.txtHA.MaxLength = 0
		Me.txtHA.Name = "txtHA"
		Me.txtHA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHA.Size = New System.Drawing.Size(65, 20)
		Me.txtHA.TabIndex = 30
		Me.txtHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtHT
		'
		Me.txtHT.AcceptsReturn = True
		Me.txtHT.BackColor = System.Drawing.SystemColors.Window
		Me.txtHT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHT.Location = New System.Drawing.Point(189, 16)
		Me.txtHT.MaxLength = 0
		Me.txtHT.Name = "txtHT"
		Me.txtHT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHT.Size = New System.Drawing.Size(65, 20)
		Me.txtHT.TabIndex = 12
		Me.txtHT.Tag = "V1"
		Me.txtHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtES
		'
		Me.txtES.AcceptsReturn = True
		Me.txtES.BackColor = System.Drawing.SystemColors.Window
		Me.txtES.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtES.Location = New System.Drawing.Point(189, 88)
		Me.txtES.MaxLength = 0
		Me.txtES.Name = "txtES"
		Me.txtES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtES.Size = New System.Drawing.Size(65, 20)
		Me.txtES.TabIndex = 11
		Me.txtES.Tag = "V4"
		Me.txtES.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtEA
		'
		Me.txtEA.AcceptsReturn = True
		Me.txtEA.BackColor = System.Drawing.SystemColors.Window
		Me.txtEA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEA.Location = New System.Drawing.Point(189, 40)
		Me.txtEA.MaxLength = 0
		Me.txtEA.Name = "txtEA"
		Me.txtEA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEA.Size = New System.Drawing.Size(65, 20)
		Me.txtEA.TabIndex = 10
		Me.txtEA.Tag = "V2"
		Me.txtEA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtHS
		'
		Me.txtHS.AcceptsReturn = True
		Me.txtHS.BackColor = System.Drawing.SystemColors.Window
		Me.txtHS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHS.Location = New System.Drawing.Point(189, 64)
		Me.txtHS.MaxLength = 0
		Me.txtHS.Name = "txtHS"
		Me.txtHS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHS.Size = New System.Drawing.Size(65, 20)
		Me.txtHS.TabIndex = 9
		Me.txtHS.Tag = "V3"
		Me.txtHS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtR
		'
		Me.txtR.AcceptsReturn = True
		Me.txtR.BackColor = System.Drawing.SystemColors.Window
		Me.txtR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtR.Enabled = False
		Me.txtR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtR.Location = New System.Drawing.Point(189, 112)
		Me.txtR.MaxLength = 0
		Me.txtR.Name = "txtR"
		Me.txtR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtR.Size = New System.Drawing.Size(65, 20)
		Me.txtR.TabIndex = 8
		Me.txtR.Tag = "V5"
		Me.txtR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_UNITE_SECTION_5
		'
		Me._UNITE_SECTION_5.AutoSize = True
		Me._UNITE_SECTION_5.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_5, CType(5, Short))
		Me._UNITE_SECTION_5.Location = New System.Drawing.Point(260, 115)
		Me._UNITE_SECTION_5.Name = "_UNITE_SECTION_5"
		Me._UNITE_SECTION_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_5.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_5.TabIndex = 28
		Me._UNITE_SECTION_5.Text = "mXXX"
		'
		'_UNITE_SECTION_4
		'
		Me._UNITE_SECTION_4.AutoSize = True
		Me._UNITE_SECTION_4.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_4, CType(4, Short))
		Me._UNITE_SECTION_4.Location = New System.Drawing.Point(260, 91)
		Me._UNITE_SECTION_4.Name = "_UNITE_SECTION_4"
		Me._UNITE_SECTION_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_4.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_4.TabIndex = 27
		Me._UNITE_SECTION_4.Text = "mXXX"
		'
		'_UNITE_SECTION_3
		'
		Me._UNITE_SECTION_3.AutoSize = True
		Me._UNITE_SECTION_3.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_3, CType(3, Short))
		Me._UNITE_SECTION_3.Location = New System.Drawing.Point(261, 67)
		Me._UNITE_SECTION_3.Name = "_UNITE_SECTION_3"
		Me._UNITE_SECTION_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_3.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_3.TabIndex = 26
		Me._UNITE_SECTION_3.Text = "mXXX"
		'
		'_UNITE_SECTION_2
		'
		Me._UNITE_SECTION_2.AutoSize = True
		Me._UNITE_SECTION_2.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_2, CType(2, Short))
		Me._UNITE_SECTION_2.Location = New System.Drawing.Point(261, 40)
		Me._UNITE_SECTION_2.Name = "_UNITE_SECTION_2"
		Me._UNITE_SECTION_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_2.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_2.TabIndex = 25
		Me._UNITE_SECTION_2.Text = "mXXX"
		'
		'_UNITE_SECTION_1
		'
		Me._UNITE_SECTION_1.AutoSize = True
		Me._UNITE_SECTION_1.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_1, CType(1, Short))
		Me._UNITE_SECTION_1.Location = New System.Drawing.Point(261, 16)
		Me._UNITE_SECTION_1.Name = "_UNITE_SECTION_1"
		Me._UNITE_SECTION_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_1.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_1.TabIndex = 24
		Me._UNITE_SECTION_1.Text = "mXXX"
		'
		'lblV5
		'
		Me.lblV5.AutoSize = True
		Me.lblV5.BackColor = System.Drawing.Color.Transparent
		Me.lblV5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblV5.Enabled = False
		Me.lblV5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblV5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblV5.Location = New System.Drawing.Point(16, 112)
		Me.lblV5.Name = "lblV5"
		Me.lblV5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblV5.Size = New System.Drawing.Size(121, 14)
		Me.lblV5.TabIndex = 17
		Me.lblV5.Text = "Rayon>0 ou Soudure<0"
		'
		'lblV4
		'
		Me.lblV4.AutoSize = True
		Me.lblV4.BackColor = System.Drawing.Color.Transparent
		Me.lblV4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblV4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblV4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblV4.Location = New System.Drawing.Point(16, 88)
		Me.lblV4.Name = "lblV4"
		Me.lblV4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblV4.Size = New System.Drawing.Size(75, 14)
		Me.lblV4.TabIndex = 16
		Me.lblV4.Text = "Epaisseur Aile"
		'
		'lblV3
		'
		Me.lblV3.AutoSize = True
		Me.lblV3.BackColor = System.Drawing.Color.Transparent
		Me.lblV3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblV3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblV3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblV3.Location = New System.Drawing.Point(16, 64)
		Me.lblV3.Name = "lblV3"
		Me.lblV3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblV3.Size = New System.Drawing.Size(65, 14)
		Me.lblV3.TabIndex = 15
		Me.lblV3.Text = "Largeur Aile"
		'
		'lblV2
		'
		Me.lblV2.AutoSize = True
		Me.lblV2.BackColor = System.Drawing.Color.Transparent
		Me.lblV2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblV2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblV2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblV2.Location = New System.Drawing.Point(16, 40)
		Me.lblV2.Name = "lblV2"
		Me.lblV2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblV2.Size = New System.Drawing.Size(79, 14)
		Me.lblV2.TabIndex = 14
		Me.lblV2.Text = "Epaisseur Ame"
		'
		'lblV1
		'
		Me.lblV1.AutoSize = True
		Me.lblV1.BackColor = System.Drawing.Color.Transparent
		Me.lblV1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblV1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblV1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblV1.Location = New System.Drawing.Point(16, 14)
		Me.lblV1.Name = "lblV1"
		Me.lblV1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblV1.Size = New System.Drawing.Size(74, 14)
		Me.lblV1.TabIndex = 13
		Me.lblV1.Text = "Hauteur totale"
		'
		'frmPROF
		'
		Me.frmPROF.BackColor = System.Drawing.Color.Transparent
		Me.frmPROF.Controls.Add(Me.txtDxSEC)
		Me.frmPROF.Controls.Add(Me.cmbGAM)
		Me.frmPROF.Controls.Add(Me.cmbREF)
		Me.frmPROF.Controls.Add(Me.lblMAT)
		Me.frmPROF.Controls.Add(Me._UNITE_SECTION_0)
		Me.frmPROF.Controls.Add(Me.lblDxSEC)
		Me.frmPROF.Controls.Add(Me.lblEntetGam)
		Me.frmPROF.Controls.Add(Me.lblEnteteRef)
		Me.frmPROF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmPROF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmPROF.Location = New System.Drawing.Point(8, 92)
		Me.frmPROF.Name = "frmPROF"
		Me.frmPROF.Padding = New System.Windows.Forms.Padding(0)
		Me.frmPROF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmPROF.Size = New System.Drawing.Size(313, 93)
		Me.frmPROF.TabIndex = 2
		Me.frmPROF.TabStop = False
		'
		'txtDxSEC
		'
		Me.txtDxSEC.AcceptsReturn = True
		Me.txtDxSEC.BackColor = System.Drawing.SystemColors.Window
		Me.txtDxSEC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDxSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDxSEC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDxSEC.Location = New System.Drawing.Point(96, 64)
		Me.txtDxSEC.MaxLength = 0
		Me.txtDxSEC.Name = "txtDxSEC"
		Me.txtDxSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDxSEC.Size = New System.Drawing.Size(83, 20)
		Me.txtDxSEC.TabIndex = 19
		'
		'cmbGAM
		'
		Me.cmbGAM.BackColor = System.Drawing.SystemColors.Window
		Me.cmbGAM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbGAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbGAM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbGAM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGAM.Location = New System.Drawing.Point(56, 16)
		Me.cmbGAM.Name = "cmbGAM"
		Me.cmbGAM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbGAM.Size = New System.Drawing.Size(249, 22)
		Me.cmbGAM.TabIndex = 4
		Me.cmbGAM.Tag = "GAM"
		'
		'cmbREF
		'
		Me.cmbREF.BackColor = System.Drawing.SystemColors.Window
		Me.cmbREF.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbREF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbREF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbREF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbREF.Location = New System.Drawing.Point(96, 40)
		Me.cmbREF.Name = "cmbREF"
		Me.cmbREF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbREF.Size = New System.Drawing.Size(209, 22)
		Me.cmbREF.TabIndex = 3
		Me.cmbREF.Tag = "REF"
		'
		'_UNITE_SECTION_0
		'
		Me._UNITE_SECTION_0.AutoSize = True
		Me._UNITE_SECTION_0.BackColor = System.Drawing.Color.Transparent
		Me._UNITE_SECTION_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._UNITE_SECTION_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._UNITE_SECTION_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITE_SECTION.SetIndex(Me._UNITE_SECTION_0, CType(0, Short))
		Me._UNITE_SECTION_0.Location = New System.Drawing.Point(185, 67)
		Me._UNITE_SECTION_0.Name = "_UNITE_SECTION_0"
		Me._UNITE_SECTION_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._UNITE_SECTION_0.Size = New System.Drawing.Size(36, 14)
		Me._UNITE_SECTION_0.TabIndex = 23
		Me._UNITE_SECTION_0.Text = "mXXX"
		'
		'lblDxSEC
		'
		Me.lblDxSEC.AutoSize = True
		Me.lblDxSEC.BackColor = System.Drawing.Color.Transparent
		Me.lblDxSEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDxSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDxSEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDxSEC.Location = New System.Drawing.Point(8, 67)
		Me.lblDxSEC.Name = "lblDxSEC"
		Me.lblDxSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDxSEC.Size = New System.Drawing.Size(20, 14)
		Me.lblDxSEC.TabIndex = 18
		Me.lblDxSEC.Text = "Dx"
		'
		'lblEntetGam
		'
		Me.lblEntetGam.AutoSize = True
		Me.lblEntetGam.BackColor = System.Drawing.Color.Transparent
		Me.lblEntetGam.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEntetGam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEntetGam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEntetGam.Location = New System.Drawing.Point(8, 16)
		Me.lblEntetGam.Name = "lblEntetGam"
		Me.lblEntetGam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEntetGam.Size = New System.Drawing.Size(43, 14)
		Me.lblEntetGam.TabIndex = 6
		Me.lblEntetGam.Text = "Gamme"
		'
		'lblEnteteRef
		'
		Me.lblEnteteRef.AutoSize = True
		Me.lblEnteteRef.BackColor = System.Drawing.Color.Transparent
		Me.lblEnteteRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEnteteRef.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEnteteRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEnteteRef.Location = New System.Drawing.Point(8, 40)
		Me.lblEnteteRef.Name = "lblEnteteRef"
		Me.lblEnteteRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEnteteRef.Size = New System.Drawing.Size(58, 14)
		Me.lblEnteteRef.TabIndex = 5
		Me.lblEnteteRef.Text = "Référence"
		'
		'cmb_SectionType
		'
		Me.cmb_SectionType.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_SectionType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_SectionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_SectionType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_SectionType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_SectionType.Location = New System.Drawing.Point(112, 44)
		Me.cmb_SectionType.Name = "cmb_SectionType"
		Me.cmb_SectionType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_SectionType.Size = New System.Drawing.Size(209, 22)
		Me.cmb_SectionType.TabIndex = 1
		Me.cmb_SectionType.Tag = "SectionType"
		'
		'imgAPERCU
		'
		Me.imgAPERCU.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPERCU.Location = New System.Drawing.Point(296, 8)
		Me.imgAPERCU.Name = "imgAPERCU"
		Me.imgAPERCU.Size = New System.Drawing.Size(25, 25)
		Me.imgAPERCU.TabIndex = 32
		Me.imgAPERCU.TabStop = False
		'
		'lbl_SectionForm
		'
		Me.lbl_SectionForm.AutoSize = True
		Me.lbl_SectionForm.BackColor = System.Drawing.Color.Transparent
		Me.lbl_SectionForm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_SectionForm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_SectionForm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_SectionForm.Location = New System.Drawing.Point(16, 68)
		Me.lbl_SectionForm.Name = "lbl_SectionForm"
		Me.lbl_SectionForm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_SectionForm.Size = New System.Drawing.Size(37, 14)
		Me.lbl_SectionForm.TabIndex = 22
		Me.lbl_SectionForm.Text = "Forme"
		'
		'lbl_SectionType
		'
		Me.lbl_SectionType.AutoSize = True
		Me.lbl_SectionType.BackColor = System.Drawing.Color.Transparent
		Me.lbl_SectionType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_SectionType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_SectionType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_SectionType.Location = New System.Drawing.Point(16, 44)
		Me.lbl_SectionType.Name = "lbl_SectionType"
		Me.lbl_SectionType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_SectionType.Size = New System.Drawing.Size(105, 14)
		Me.lbl_SectionType.TabIndex = 21
		Me.lbl_SectionType.Text = "#-632# Section''type"
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(7, 7)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 33
		Me.imgQUITTER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(39, 7)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 34
		Me.imgVALIDER.TabStop = False
		'
		'lblUNITE
		'
		Me.lblUNITE.BackColor = System.Drawing.Color.Transparent
		Me.lblUNITE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUNITE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUNITE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUNITE.Location = New System.Drawing.Point(232, 9)
		Me.lblUNITE.Name = "lblUNITE"
		Me.lblUNITE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUNITE.Size = New System.Drawing.Size(49, 17)
		Me.lblUNITE.TabIndex = 0
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(191, 7)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 35
		Me.imgAIDE.TabStop = False
		'
		'imgFILTER
		'
		Me.imgFILTER.Location = New System.Drawing.Point(127, 9)
		Me.imgFILTER.Name = "imgFILTER"
		Me.imgFILTER.Size = New System.Drawing.Size(16, 18)
		Me.imgFILTER.TabIndex = 36
		Me.imgFILTER.TabStop = False
		'
		'SECTION
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(841, 367)
		Me.ControlBox = False
		Me.Controls.Add(Me.imgFILTER)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cmb_SectionForm)
		Me.Controls.Add(Me.frmSec)
		Me.Controls.Add(Me.frmPROF)
		Me.Controls.Add(Me.cmb_SectionType)
		Me.Controls.Add(Me.imgAPERCU)
		Me.Controls.Add(Me.lbl_SectionForm)
		Me.Controls.Add(Me.lbl_SectionType)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.lblUNITE)
		Me.Controls.Add(Me.imgAIDE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(33, 272)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SECTION"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "SECTION"
		Me.Text = "Melody Planchers / Sections"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		CType(Me.imgImprEC3, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me.frmSec.ResumeLayout(False)
		Me.frmSec.PerformLayout()
		Me.frmPROF.ResumeLayout(False)
		Me.frmPROF.PerformLayout()
		CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.UNITE_SECTION, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgFILTER, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
