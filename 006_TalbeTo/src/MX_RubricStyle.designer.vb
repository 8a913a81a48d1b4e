Partial Class MX_RubricStyle
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frm_COLcas0 = New System.Windows.Forms.GroupBox
        Me.chk_colCAS0_NameDetail = New System.Windows.Forms.CheckBox
        Me.chk_colCAS0_nu = New System.Windows.Forms.CheckBox
        Me.chk_colCAS0_Detail = New System.Windows.Forms.CheckBox
        Me.chk_colCAS0_name = New System.Windows.Forms.CheckBox
        Me.frm_COLcas1 = New System.Windows.Forms.GroupBox
        Me.chk_colCAS1_NameDetail = New System.Windows.Forms.CheckBox
        Me.chk_colCAS1_nu = New System.Windows.Forms.CheckBox
        Me.chk_colCAS1_title = New System.Windows.Forms.CheckBox
        Me.chk_colCAS1_name = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chk_NoteDebut = New System.Windows.Forms.CheckBox
        Me.chk_PageJump = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl_LineType = New System.Windows.Forms.Label
        Me.chk_SortingInversed = New System.Windows.Forms.CheckBox
        Me.lbl_LINsorting = New System.Windows.Forms.Label
        Me.cmb_LINsorting = New System.Windows.Forms.ComboBox
        Me.cmb_NullValues = New System.Windows.Forms.ComboBox
        Me.lbl_NullValues = New System.Windows.Forms.Label
        Me.cmb_TableHeader = New System.Windows.Forms.ComboBox
        Me.lbl_TableHeader = New System.Windows.Forms.Label
        Me.cmb_Unit = New System.Windows.Forms.ComboBox
        Me.chk_ColHead1 = New System.Windows.Forms.CheckBox
        Me.lbl_Unit = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chk_lstcmb = New System.Windows.Forms.CheckBox
        Me.chk_NoteFin = New System.Windows.Forms.CheckBox
        Me.cmbPRNSCR_file = New System.Windows.Forms.ComboBox
        Me.cmbPRNSCR = New System.Windows.Forms.ComboBox
        Me.lblPRNSCR = New System.Windows.Forms.Label
        Me.chk_PageJumpBetweenTables = New System.Windows.Forms.CheckBox
        Me.lbl_Title = New System.Windows.Forms.Label
        Me.cmb_TitleMode = New System.Windows.Forms.ComboBox
        Me.lbl_TitleDefault = New System.Windows.Forms.Label
        Me.txt_TitleUser = New System.Windows.Forms.TextBox
        Me.chk_Title_NoLineBefore = New System.Windows.Forms.CheckBox
        Me.chk_Title_NoLineAfter = New System.Windows.Forms.CheckBox
        Me.frm_ECCombType = New System.Windows.Forms.GroupBox
        Me.chk_ELS_qperm = New System.Windows.Forms.CheckBox
        Me.chk_ELS_freq = New System.Windows.Forms.CheckBox
        Me.chk_ELS_main = New System.Windows.Forms.CheckBox
        Me.chk_ELU_sism = New System.Windows.Forms.CheckBox
        Me.chk_ELU_acc = New System.Windows.Forms.CheckBox
        Me.lbl_ECcomb_ELS = New System.Windows.Forms.Label
        Me.lbl_ECcomb_ELU = New System.Windows.Forms.Label
        Me.chk_ELU_main = New System.Windows.Forms.CheckBox
        Me.frm_COLgrp = New System.Windows.Forms.GroupBox
        Me.chk_colGRP_noe1_yg = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_noe1_xg = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_noe0_yg = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_noe0_xg = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chk_colGRP_tauxCMBdetail = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_tauxCMBname = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_NameSecMat = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_att1 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_att0 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_rel1 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_rel0 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_noe1 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_noe0 = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_taux = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_mat = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_sec = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_Len = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_NBselec = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_NBtotal = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_lstbar = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_name = New System.Windows.Forms.CheckBox
        Me.chk_colGRP_nu = New System.Windows.Forms.CheckBox
        Me.frm_COLcas = New System.Windows.Forms.GroupBox
        Me.lbl_colCAS_NameDetail = New System.Windows.Forms.Label
        Me.lbl_colCAS_detail = New System.Windows.Forms.Label
        Me.lbl_colCAS_name = New System.Windows.Forms.Label
        Me.lbl_colCAS_nu = New System.Windows.Forms.Label
        Me.frm_COLnoe = New System.Windows.Forms.GroupBox
        Me.chk_colNOE_TYPname = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_FileY = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_FileX = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_APPnu = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_APPdetail = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_nupha = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_YG = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_XG = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_name = New System.Windows.Forms.CheckBox
        Me.chk_colNOE_nu = New System.Windows.Forms.CheckBox
        Me.frm_COLstr = New System.Windows.Forms.GroupBox
        Me.chk_colSTR_DIR2 = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_DIR1 = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_DIR0 = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_nb = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_title = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_name = New System.Windows.Forms.CheckBox
        Me.chk_colSTR_label = New System.Windows.Forms.CheckBox
        Me.frm_COLbar = New System.Windows.Forms.GroupBox
        Me.chk_colBAR_noe1_yg = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_noe0_yg = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_noe1_xg = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_noe0_xg = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chk_colBAR_tauxCMBdetail = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_att1 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_tauxCMBname = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_att0 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_rel1 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_rel0 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_noe1 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_noe0 = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_taux = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_mat = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_sec = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_len = New System.Windows.Forms.CheckBox
        Me.chk_colBAR_nu = New System.Windows.Forms.CheckBox
        Me.chk_colNIV_H = New System.Windows.Forms.CheckBox
        Me.chk_colNIV_YMIN = New System.Windows.Forms.CheckBox
        Me.chk_colNIV_nu = New System.Windows.Forms.CheckBox
        Me.chk_colNIV_yl = New System.Windows.Forms.CheckBox
        Me.chk_colNIV_YG = New System.Windows.Forms.CheckBox
        Me.frm_COLniv = New System.Windows.Forms.GroupBox
        Me.lbl_NIV_pot = New System.Windows.Forms.Label
        Me.chk_NIV_POTgrp = New System.Windows.Forms.CheckBox
        Me.chk_NIV_POUgrp = New System.Windows.Forms.CheckBox
        Me.chk_NIV_POTbar = New System.Windows.Forms.CheckBox
        Me.chk_NIV_POUbar = New System.Windows.Forms.CheckBox
        Me.lbl_NIV_pou = New System.Windows.Forms.Label
        Me.chk_NIV_lstNOE = New System.Windows.Forms.CheckBox
        Me.chk_NIV_POUsec = New System.Windows.Forms.CheckBox
        Me.chk_NIV_POUgrpname = New System.Windows.Forms.CheckBox
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_COLcas0.SuspendLayout()
        Me.frm_COLcas1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.frm_ECCombType.SuspendLayout()
        Me.frm_COLgrp.SuspendLayout()
        Me.frm_COLcas.SuspendLayout()
        Me.frm_COLnoe.SuspendLayout()
        Me.frm_COLstr.SuspendLayout()
        Me.frm_COLbar.SuspendLayout()
        Me.frm_COLniv.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(193, 3)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 41
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(162, 3)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 36
        Me.imgMAXI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(129, 3)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 37
        Me.imgAIDE.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(34, 3)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 39
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(2, 3)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 40
        Me.imgQUITTER.TabStop = False
        '
        'frm_COLcas0
        '
        Me.frm_COLcas0.Controls.Add(Me.chk_colCAS0_NameDetail)
        Me.frm_COLcas0.Controls.Add(Me.chk_colCAS0_nu)
        Me.frm_COLcas0.Controls.Add(Me.chk_colCAS0_Detail)
        Me.frm_COLcas0.Controls.Add(Me.chk_colCAS0_name)
        Me.frm_COLcas0.Location = New System.Drawing.Point(66, 19)
        Me.frm_COLcas0.Name = "frm_COLcas0"
        Me.frm_COLcas0.Size = New System.Drawing.Size(32, 83)
        Me.frm_COLcas0.TabIndex = 12
        Me.frm_COLcas0.TabStop = False
        Me.frm_COLcas0.Text = "g"
        Me.ToolTip1.SetToolTip(Me.frm_COLcas0, "colonnes à gauche de la table")
        '
        'chk_colCAS0_NameDetail
        '
        Me.chk_colCAS0_NameDetail.AutoSize = True
        Me.chk_colCAS0_NameDetail.Location = New System.Drawing.Point(6, 63)
        Me.chk_colCAS0_NameDetail.Name = "chk_colCAS0_NameDetail"
        Me.chk_colCAS0_NameDetail.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS0_NameDetail.TabIndex = 12
        Me.chk_colCAS0_NameDetail.UseVisualStyleBackColor = True
        '
        'chk_colCAS0_nu
        '
        Me.chk_colCAS0_nu.AutoSize = True
        Me.chk_colCAS0_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS0_nu.Location = New System.Drawing.Point(6, 19)
        Me.chk_colCAS0_nu.Name = "chk_colCAS0_nu"
        Me.chk_colCAS0_nu.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS0_nu.TabIndex = 9
        Me.chk_colCAS0_nu.UseVisualStyleBackColor = True
        '
        'chk_colCAS0_Detail
        '
        Me.chk_colCAS0_Detail.AutoSize = True
        Me.chk_colCAS0_Detail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS0_Detail.Location = New System.Drawing.Point(6, 48)
        Me.chk_colCAS0_Detail.Name = "chk_colCAS0_Detail"
        Me.chk_colCAS0_Detail.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS0_Detail.TabIndex = 11
        Me.chk_colCAS0_Detail.UseVisualStyleBackColor = True
        '
        'chk_colCAS0_name
        '
        Me.chk_colCAS0_name.AutoSize = True
        Me.chk_colCAS0_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS0_name.Location = New System.Drawing.Point(6, 33)
        Me.chk_colCAS0_name.Name = "chk_colCAS0_name"
        Me.chk_colCAS0_name.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS0_name.TabIndex = 10
        Me.chk_colCAS0_name.UseVisualStyleBackColor = True
        '
        'frm_COLcas1
        '
        Me.frm_COLcas1.Controls.Add(Me.chk_colCAS1_NameDetail)
        Me.frm_COLcas1.Controls.Add(Me.chk_colCAS1_nu)
        Me.frm_COLcas1.Controls.Add(Me.chk_colCAS1_title)
        Me.frm_COLcas1.Controls.Add(Me.chk_colCAS1_name)
        Me.frm_COLcas1.Location = New System.Drawing.Point(105, 19)
        Me.frm_COLcas1.Name = "frm_COLcas1"
        Me.frm_COLcas1.Size = New System.Drawing.Size(32, 83)
        Me.frm_COLcas1.TabIndex = 16
        Me.frm_COLcas1.TabStop = False
        Me.frm_COLcas1.Text = "d"
        Me.ToolTip1.SetToolTip(Me.frm_COLcas1, "colonnes à droite de la table")
        '
        'chk_colCAS1_NameDetail
        '
        Me.chk_colCAS1_NameDetail.AutoSize = True
        Me.chk_colCAS1_NameDetail.Location = New System.Drawing.Point(4, 63)
        Me.chk_colCAS1_NameDetail.Name = "chk_colCAS1_NameDetail"
        Me.chk_colCAS1_NameDetail.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS1_NameDetail.TabIndex = 15
        Me.chk_colCAS1_NameDetail.UseVisualStyleBackColor = True
        '
        'chk_colCAS1_nu
        '
        Me.chk_colCAS1_nu.AutoSize = True
        Me.chk_colCAS1_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS1_nu.Location = New System.Drawing.Point(4, 19)
        Me.chk_colCAS1_nu.Name = "chk_colCAS1_nu"
        Me.chk_colCAS1_nu.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS1_nu.TabIndex = 12
        Me.chk_colCAS1_nu.UseVisualStyleBackColor = True
        '
        'chk_colCAS1_title
        '
        Me.chk_colCAS1_title.AutoSize = True
        Me.chk_colCAS1_title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS1_title.Location = New System.Drawing.Point(4, 48)
        Me.chk_colCAS1_title.Name = "chk_colCAS1_title"
        Me.chk_colCAS1_title.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS1_title.TabIndex = 14
        Me.chk_colCAS1_title.UseVisualStyleBackColor = True
        '
        'chk_colCAS1_name
        '
        Me.chk_colCAS1_name.AutoSize = True
        Me.chk_colCAS1_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colCAS1_name.Location = New System.Drawing.Point(4, 33)
        Me.chk_colCAS1_name.Name = "chk_colCAS1_name"
        Me.chk_colCAS1_name.Size = New System.Drawing.Size(15, 14)
        Me.chk_colCAS1_name.TabIndex = 13
        Me.chk_colCAS1_name.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chk_NoteDebut)
        Me.GroupBox4.Location = New System.Drawing.Point(2, 156)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(242, 40)
        Me.GroupBox4.TabIndex = 489
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Avant les tableaux"
        '
        'chk_NoteDebut
        '
        Me.chk_NoteDebut.AutoSize = True
        Me.chk_NoteDebut.Location = New System.Drawing.Point(7, 19)
        Me.chk_NoteDebut.Name = "chk_NoteDebut"
        Me.chk_NoteDebut.Size = New System.Drawing.Size(94, 17)
        Me.chk_NoteDebut.TabIndex = 382
        Me.chk_NoteDebut.Tag = "NOTE_DEBUT"
        Me.chk_NoteDebut.Text = "Note de début"
        Me.chk_NoteDebut.UseVisualStyleBackColor = True
        '
        'chk_PageJump
        '
        Me.chk_PageJump.AutoSize = True
        Me.chk_PageJump.Location = New System.Drawing.Point(7, 34)
        Me.chk_PageJump.Name = "chk_PageJump"
        Me.chk_PageJump.Size = New System.Drawing.Size(133, 17)
        Me.chk_PageJump.TabIndex = 475
        Me.chk_PageJump.Text = "#-1057#''saut de page"
        Me.chk_PageJump.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_LineType)
        Me.GroupBox2.Controls.Add(Me.chk_SortingInversed)
        Me.GroupBox2.Controls.Add(Me.lbl_LINsorting)
        Me.GroupBox2.Controls.Add(Me.cmb_LINsorting)
        Me.GroupBox2.Controls.Add(Me.cmb_NullValues)
        Me.GroupBox2.Controls.Add(Me.lbl_NullValues)
        Me.GroupBox2.Controls.Add(Me.cmb_TableHeader)
        Me.GroupBox2.Controls.Add(Me.lbl_TableHeader)
        Me.GroupBox2.Controls.Add(Me.cmb_Unit)
        Me.GroupBox2.Controls.Add(Me.chk_ColHead1)
        Me.GroupBox2.Controls.Add(Me.lbl_Unit)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(2, 250)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(242, 167)
        Me.GroupBox2.TabIndex = 490
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tableaux"
        '
        'lbl_LineType
        '
        Me.lbl_LineType.AutoSize = True
        Me.lbl_LineType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LineType.Location = New System.Drawing.Point(6, 141)
        Me.lbl_LineType.Name = "lbl_LineType"
        Me.lbl_LineType.Size = New System.Drawing.Size(39, 13)
        Me.lbl_LineType.TabIndex = 479
        Me.lbl_LineType.Text = "Label1"
        '
        'chk_SortingInversed
        '
        Me.chk_SortingInversed.AutoSize = True
        Me.chk_SortingInversed.Location = New System.Drawing.Point(105, 147)
        Me.chk_SortingInversed.Name = "chk_SortingInversed"
        Me.chk_SortingInversed.Size = New System.Drawing.Size(106, 17)
        Me.chk_SortingInversed.TabIndex = 478
        Me.chk_SortingInversed.Text = "tri décroissant"
        Me.chk_SortingInversed.UseVisualStyleBackColor = True
        '
        'lbl_LINsorting
        '
        Me.lbl_LINsorting.AutoSize = True
        Me.lbl_LINsorting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LINsorting.Location = New System.Drawing.Point(6, 123)
        Me.lbl_LINsorting.Name = "lbl_LINsorting"
        Me.lbl_LINsorting.Size = New System.Drawing.Size(80, 13)
        Me.lbl_LINsorting.TabIndex = 477
        Me.lbl_LINsorting.Text = "lignes triées par"
        '
        'cmb_LINsorting
        '
        Me.cmb_LINsorting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_LINsorting.FormattingEnabled = True
        Me.cmb_LINsorting.Location = New System.Drawing.Point(105, 120)
        Me.cmb_LINsorting.Name = "cmb_LINsorting"
        Me.cmb_LINsorting.Size = New System.Drawing.Size(127, 21)
        Me.cmb_LINsorting.TabIndex = 476
        '
        'cmb_NullValues
        '
        Me.cmb_NullValues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_NullValues.FormattingEnabled = True
        Me.cmb_NullValues.Location = New System.Drawing.Point(103, 95)
        Me.cmb_NullValues.Name = "cmb_NullValues"
        Me.cmb_NullValues.Size = New System.Drawing.Size(130, 21)
        Me.cmb_NullValues.TabIndex = 475
        Me.cmb_NullValues.Tag = "Null_Values"
        '
        'lbl_NullValues
        '
        Me.lbl_NullValues.AutoSize = True
        Me.lbl_NullValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NullValues.Location = New System.Drawing.Point(4, 98)
        Me.lbl_NullValues.Name = "lbl_NullValues"
        Me.lbl_NullValues.Size = New System.Drawing.Size(72, 13)
        Me.lbl_NullValues.TabIndex = 474
        Me.lbl_NullValues.Text = "Valeurs nulles"
        '
        'cmb_TableHeader
        '
        Me.cmb_TableHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TableHeader.FormattingEnabled = True
        Me.cmb_TableHeader.Location = New System.Drawing.Point(103, 13)
        Me.cmb_TableHeader.Name = "cmb_TableHeader"
        Me.cmb_TableHeader.Size = New System.Drawing.Size(130, 21)
        Me.cmb_TableHeader.TabIndex = 473
        '
        'lbl_TableHeader
        '
        Me.lbl_TableHeader.AutoSize = True
        Me.lbl_TableHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TableHeader.Location = New System.Drawing.Point(3, 16)
        Me.lbl_TableHeader.Name = "lbl_TableHeader"
        Me.lbl_TableHeader.Size = New System.Drawing.Size(91, 13)
        Me.lbl_TableHeader.TabIndex = 472
        Me.lbl_TableHeader.Text = "Entête de tableau"
        '
        'cmb_Unit
        '
        Me.cmb_Unit.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Unit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Unit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Unit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Unit.Location = New System.Drawing.Point(103, 40)
        Me.cmb_Unit.Name = "cmb_Unit"
        Me.cmb_Unit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Unit.Size = New System.Drawing.Size(130, 22)
        Me.cmb_Unit.TabIndex = 470
        '
        'chk_ColHead1
        '
        Me.chk_ColHead1.AutoSize = True
        Me.chk_ColHead1.BackColor = System.Drawing.Color.Transparent
        Me.chk_ColHead1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_ColHead1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ColHead1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_ColHead1.Location = New System.Drawing.Point(5, 68)
        Me.chk_ColHead1.Name = "chk_ColHead1"
        Me.chk_ColHead1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_ColHead1.Size = New System.Drawing.Size(200, 18)
        Me.chk_ColHead1.TabIndex = 468
        Me.chk_ColHead1.Text = "1 seule fois les entêtes de colonnes"
        Me.chk_ColHead1.UseVisualStyleBackColor = False
        '
        'lbl_Unit
        '
        Me.lbl_Unit.AutoSize = True
        Me.lbl_Unit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Unit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Unit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Unit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Unit.Location = New System.Drawing.Point(3, 43)
        Me.lbl_Unit.Name = "lbl_Unit"
        Me.lbl_Unit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Unit.Size = New System.Drawing.Size(68, 14)
        Me.lbl_Unit.TabIndex = 469
        Me.lbl_Unit.Text = "#-538#''units"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chk_lstcmb)
        Me.GroupBox3.Controls.Add(Me.chk_NoteFin)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 457)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(242, 68)
        Me.GroupBox3.TabIndex = 491
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Aprés le tableau"
        '
        'chk_lstcmb
        '
        Me.chk_lstcmb.AutoSize = True
        Me.chk_lstcmb.Location = New System.Drawing.Point(6, 19)
        Me.chk_lstcmb.Name = "chk_lstcmb"
        Me.chk_lstcmb.Size = New System.Drawing.Size(175, 17)
        Me.chk_lstcmb.TabIndex = 376
        Me.chk_lstcmb.Tag = "LSTCMB"
        Me.chk_lstcmb.Text = "Liste des combinaisons utilisées"
        Me.chk_lstcmb.UseVisualStyleBackColor = True
        '
        'chk_NoteFin
        '
        Me.chk_NoteFin.AutoSize = True
        Me.chk_NoteFin.Location = New System.Drawing.Point(6, 42)
        Me.chk_NoteFin.Name = "chk_NoteFin"
        Me.chk_NoteFin.Size = New System.Drawing.Size(78, 17)
        Me.chk_NoteFin.TabIndex = 383
        Me.chk_NoteFin.Tag = "NOTE_FIN"
        Me.chk_NoteFin.Text = "Note de fin"
        Me.chk_NoteFin.UseVisualStyleBackColor = True
        '
        'cmbPRNSCR_file
        '
        Me.cmbPRNSCR_file.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRNSCR_file.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPRNSCR_file.FormattingEnabled = True
        Me.cmbPRNSCR_file.Location = New System.Drawing.Point(7, 222)
        Me.cmbPRNSCR_file.Name = "cmbPRNSCR_file"
        Me.cmbPRNSCR_file.Size = New System.Drawing.Size(228, 22)
        Me.cmbPRNSCR_file.TabIndex = 494
        Me.cmbPRNSCR_file.Tag = "PRNSCR_File"
        '
        'cmbPRNSCR
        '
        Me.cmbPRNSCR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRNSCR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPRNSCR.FormattingEnabled = True
        Me.cmbPRNSCR.Location = New System.Drawing.Point(97, 202)
        Me.cmbPRNSCR.Name = "cmbPRNSCR"
        Me.cmbPRNSCR.Size = New System.Drawing.Size(138, 22)
        Me.cmbPRNSCR.TabIndex = 493
        Me.cmbPRNSCR.Tag = "PRNSCR"
        '
        'lblPRNSCR
        '
        Me.lblPRNSCR.AutoSize = True
        Me.lblPRNSCR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRNSCR.Location = New System.Drawing.Point(6, 205)
        Me.lblPRNSCR.Name = "lblPRNSCR"
        Me.lblPRNSCR.Size = New System.Drawing.Size(92, 14)
        Me.lblPRNSCR.TabIndex = 492
        Me.lblPRNSCR.Text = "#-945#''drawing"
        '
        'chk_PageJumpBetweenTables
        '
        Me.chk_PageJumpBetweenTables.AutoSize = True
        Me.chk_PageJumpBetweenTables.Location = New System.Drawing.Point(7, 423)
        Me.chk_PageJumpBetweenTables.Name = "chk_PageJumpBetweenTables"
        Me.chk_PageJumpBetweenTables.Size = New System.Drawing.Size(174, 17)
        Me.chk_PageJumpBetweenTables.TabIndex = 514
        Me.chk_PageJumpBetweenTables.Text = "saut de page entre les tableaux"
        Me.chk_PageJumpBetweenTables.UseVisualStyleBackColor = True
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Title.Location = New System.Drawing.Point(5, 78)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Title.TabIndex = 515
        Me.lbl_Title.Text = "Titre"
        '
        'cmb_TitleMode
        '
        Me.cmb_TitleMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TitleMode.FormattingEnabled = True
        Me.cmb_TitleMode.Location = New System.Drawing.Point(105, 75)
        Me.cmb_TitleMode.Name = "cmb_TitleMode"
        Me.cmb_TitleMode.Size = New System.Drawing.Size(126, 21)
        Me.cmb_TitleMode.TabIndex = 516
        '
        'lbl_TitleDefault
        '
        Me.lbl_TitleDefault.AutoSize = True
        Me.lbl_TitleDefault.Location = New System.Drawing.Point(6, 117)
        Me.lbl_TitleDefault.Name = "lbl_TitleDefault"
        Me.lbl_TitleDefault.Size = New System.Drawing.Size(39, 13)
        Me.lbl_TitleDefault.TabIndex = 517
        Me.lbl_TitleDefault.Text = "Label1"
        '
        'txt_TitleUser
        '
        Me.txt_TitleUser.Location = New System.Drawing.Point(9, 94)
        Me.txt_TitleUser.Name = "txt_TitleUser"
        Me.txt_TitleUser.Size = New System.Drawing.Size(222, 20)
        Me.txt_TitleUser.TabIndex = 518
        '
        'chk_Title_NoLineBefore
        '
        Me.chk_Title_NoLineBefore.AutoSize = True
        Me.chk_Title_NoLineBefore.Location = New System.Drawing.Point(7, 48)
        Me.chk_Title_NoLineBefore.Name = "chk_Title_NoLineBefore"
        Me.chk_Title_NoLineBefore.Size = New System.Drawing.Size(215, 17)
        Me.chk_Title_NoLineBefore.TabIndex = 519
        Me.chk_Title_NoLineBefore.Text = "aucune ligne avant le titre de la rubrique"
        Me.chk_Title_NoLineBefore.UseVisualStyleBackColor = True
        '
        'chk_Title_NoLineAfter
        '
        Me.chk_Title_NoLineAfter.AutoSize = True
        Me.chk_Title_NoLineAfter.Location = New System.Drawing.Point(9, 133)
        Me.chk_Title_NoLineAfter.Name = "chk_Title_NoLineAfter"
        Me.chk_Title_NoLineAfter.Size = New System.Drawing.Size(214, 17)
        Me.chk_Title_NoLineAfter.TabIndex = 520
        Me.chk_Title_NoLineAfter.Text = "aucune ligne aprés le titre de la rubrique"
        Me.chk_Title_NoLineAfter.UseVisualStyleBackColor = True
        '
        'frm_ECCombType
        '
        Me.frm_ECCombType.Controls.Add(Me.chk_ELS_qperm)
        Me.frm_ECCombType.Controls.Add(Me.chk_ELS_freq)
        Me.frm_ECCombType.Controls.Add(Me.chk_ELS_main)
        Me.frm_ECCombType.Controls.Add(Me.chk_ELU_sism)
        Me.frm_ECCombType.Controls.Add(Me.chk_ELU_acc)
        Me.frm_ECCombType.Controls.Add(Me.lbl_ECcomb_ELS)
        Me.frm_ECCombType.Controls.Add(Me.lbl_ECcomb_ELU)
        Me.frm_ECCombType.Controls.Add(Me.chk_ELU_main)
        Me.frm_ECCombType.Location = New System.Drawing.Point(274, 71)
        Me.frm_ECCombType.Name = "frm_ECCombType"
        Me.frm_ECCombType.Size = New System.Drawing.Size(141, 148)
        Me.frm_ECCombType.TabIndex = 521
        Me.frm_ECCombType.TabStop = False
        Me.frm_ECCombType.Text = "EC Comb Type"
        '
        'chk_ELS_qperm
        '
        Me.chk_ELS_qperm.AutoSize = True
        Me.chk_ELS_qperm.Location = New System.Drawing.Point(9, 128)
        Me.chk_ELS_qperm.Name = "chk_ELS_qperm"
        Me.chk_ELS_qperm.Size = New System.Drawing.Size(115, 17)
        Me.chk_ELS_qperm.TabIndex = 7
        Me.chk_ELS_qperm.Text = "quasi-permanentes"
        Me.chk_ELS_qperm.UseVisualStyleBackColor = True
        '
        'chk_ELS_freq
        '
        Me.chk_ELS_freq.AutoSize = True
        Me.chk_ELS_freq.Location = New System.Drawing.Point(9, 113)
        Me.chk_ELS_freq.Name = "chk_ELS_freq"
        Me.chk_ELS_freq.Size = New System.Drawing.Size(79, 17)
        Me.chk_ELS_freq.TabIndex = 6
        Me.chk_ELS_freq.Text = "Fréquentes"
        Me.chk_ELS_freq.UseVisualStyleBackColor = True
        '
        'chk_ELS_main
        '
        Me.chk_ELS_main.AutoSize = True
        Me.chk_ELS_main.Location = New System.Drawing.Point(9, 98)
        Me.chk_ELS_main.Name = "chk_ELS_main"
        Me.chk_ELS_main.Size = New System.Drawing.Size(100, 17)
        Me.chk_ELS_main.TabIndex = 5
        Me.chk_ELS_main.Text = "caractéristiques"
        Me.chk_ELS_main.UseVisualStyleBackColor = True
        '
        'chk_ELU_sism
        '
        Me.chk_ELU_sism.AutoSize = True
        Me.chk_ELU_sism.Location = New System.Drawing.Point(9, 62)
        Me.chk_ELU_sism.Name = "chk_ELU_sism"
        Me.chk_ELU_sism.Size = New System.Drawing.Size(73, 17)
        Me.chk_ELU_sism.TabIndex = 4
        Me.chk_ELU_sism.Text = "Sismiques"
        Me.chk_ELU_sism.UseVisualStyleBackColor = True
        '
        'chk_ELU_acc
        '
        Me.chk_ELU_acc.AutoSize = True
        Me.chk_ELU_acc.Location = New System.Drawing.Point(9, 46)
        Me.chk_ELU_acc.Name = "chk_ELU_acc"
        Me.chk_ELU_acc.Size = New System.Drawing.Size(89, 17)
        Me.chk_ELU_acc.TabIndex = 3
        Me.chk_ELU_acc.Text = "Accidentelles"
        Me.chk_ELU_acc.UseVisualStyleBackColor = True
        '
        'lbl_ECcomb_ELS
        '
        Me.lbl_ECcomb_ELS.AutoSize = True
        Me.lbl_ECcomb_ELS.Location = New System.Drawing.Point(6, 82)
        Me.lbl_ECcomb_ELS.Name = "lbl_ECcomb_ELS"
        Me.lbl_ECcomb_ELS.Size = New System.Drawing.Size(95, 13)
        Me.lbl_ECcomb_ELS.TabIndex = 2
        Me.lbl_ECcomb_ELS.Text = "Combinaisons ELS"
        '
        'lbl_ECcomb_ELU
        '
        Me.lbl_ECcomb_ELU.AutoSize = True
        Me.lbl_ECcomb_ELU.Location = New System.Drawing.Point(6, 16)
        Me.lbl_ECcomb_ELU.Name = "lbl_ECcomb_ELU"
        Me.lbl_ECcomb_ELU.Size = New System.Drawing.Size(96, 13)
        Me.lbl_ECcomb_ELU.TabIndex = 1
        Me.lbl_ECcomb_ELU.Text = "Combinaisons ELU"
        '
        'chk_ELU_main
        '
        Me.chk_ELU_main.AutoSize = True
        Me.chk_ELU_main.Location = New System.Drawing.Point(9, 32)
        Me.chk_ELU_main.Name = "chk_ELU_main"
        Me.chk_ELU_main.Size = New System.Drawing.Size(98, 17)
        Me.chk_ELU_main.TabIndex = 0
        Me.chk_ELU_main.Text = "Fondamentales"
        Me.chk_ELU_main.UseVisualStyleBackColor = True
        '
        'frm_COLgrp
        '
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe1_yg)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe1_xg)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe0_yg)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe0_xg)
        Me.frm_COLgrp.Controls.Add(Me.Label7)
        Me.frm_COLgrp.Controls.Add(Me.Label8)
        Me.frm_COLgrp.Controls.Add(Me.Label9)
        Me.frm_COLgrp.Controls.Add(Me.Label10)
        Me.frm_COLgrp.Controls.Add(Me.Label11)
        Me.frm_COLgrp.Controls.Add(Me.Label12)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_tauxCMBdetail)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_tauxCMBname)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_NameSecMat)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_att1)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_att0)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_rel1)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_rel0)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe1)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_noe0)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_taux)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_mat)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_sec)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_Len)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_NBselec)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_NBtotal)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_lstbar)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_name)
        Me.frm_COLgrp.Controls.Add(Me.chk_colGRP_nu)
        Me.frm_COLgrp.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLgrp.Location = New System.Drawing.Point(422, 172)
        Me.frm_COLgrp.Name = "frm_COLgrp"
        Me.frm_COLgrp.Size = New System.Drawing.Size(141, 362)
        Me.frm_COLgrp.TabIndex = 522
        Me.frm_COLgrp.TabStop = False
        Me.frm_COLgrp.Text = "colonnes groupes"
        '
        'chk_colGRP_noe1_yg
        '
        Me.chk_colGRP_noe1_yg.AutoSize = True
        Me.chk_colGRP_noe1_yg.Location = New System.Drawing.Point(92, 302)
        Me.chk_colGRP_noe1_yg.Name = "chk_colGRP_noe1_yg"
        Me.chk_colGRP_noe1_yg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe1_yg.TabIndex = 35
        Me.chk_colGRP_noe1_yg.UseVisualStyleBackColor = True
        '
        'chk_colGRP_noe1_xg
        '
        Me.chk_colGRP_noe1_xg.AutoSize = True
        Me.chk_colGRP_noe1_xg.Location = New System.Drawing.Point(76, 302)
        Me.chk_colGRP_noe1_xg.Name = "chk_colGRP_noe1_xg"
        Me.chk_colGRP_noe1_xg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe1_xg.TabIndex = 34
        Me.chk_colGRP_noe1_xg.UseVisualStyleBackColor = True
        '
        'chk_colGRP_noe0_yg
        '
        Me.chk_colGRP_noe0_yg.AutoSize = True
        Me.chk_colGRP_noe0_yg.Location = New System.Drawing.Point(92, 288)
        Me.chk_colGRP_noe0_yg.Name = "chk_colGRP_noe0_yg"
        Me.chk_colGRP_noe0_yg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe0_yg.TabIndex = 33
        Me.chk_colGRP_noe0_yg.UseVisualStyleBackColor = True
        '
        'chk_colGRP_noe0_xg
        '
        Me.chk_colGRP_noe0_xg.AutoSize = True
        Me.chk_colGRP_noe0_xg.Location = New System.Drawing.Point(76, 288)
        Me.chk_colGRP_noe0_xg.Name = "chk_colGRP_noe0_xg"
        Me.chk_colGRP_noe0_xg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe0_xg.TabIndex = 32
        Me.chk_colGRP_noe0_xg.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(5, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "noeuds YG"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(4, 286)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "noeuds XG"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(4, 272)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "joints num"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 257)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "relaxations"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(4, 242)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "noeuds num"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 225)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "extrémités"
        '
        'chk_colGRP_tauxCMBdetail
        '
        Me.chk_colGRP_tauxCMBdetail.AutoSize = True
        Me.chk_colGRP_tauxCMBdetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_tauxCMBdetail.Location = New System.Drawing.Point(27, 194)
        Me.chk_colGRP_tauxCMBdetail.Name = "chk_colGRP_tauxCMBdetail"
        Me.chk_colGRP_tauxCMBdetail.Size = New System.Drawing.Size(85, 17)
        Me.chk_colGRP_tauxCMBdetail.TabIndex = 19
        Me.chk_colGRP_tauxCMBdetail.Text = "cmb - details"
        Me.chk_colGRP_tauxCMBdetail.UseVisualStyleBackColor = True
        '
        'chk_colGRP_tauxCMBname
        '
        Me.chk_colGRP_tauxCMBname.AutoSize = True
        Me.chk_colGRP_tauxCMBname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_tauxCMBname.Location = New System.Drawing.Point(27, 178)
        Me.chk_colGRP_tauxCMBname.Name = "chk_colGRP_tauxCMBname"
        Me.chk_colGRP_tauxCMBname.Size = New System.Drawing.Size(80, 17)
        Me.chk_colGRP_tauxCMBname.TabIndex = 18
        Me.chk_colGRP_tauxCMBname.Text = "cmb - noms"
        Me.chk_colGRP_tauxCMBname.UseVisualStyleBackColor = True
        '
        'chk_colGRP_NameSecMat
        '
        Me.chk_colGRP_NameSecMat.AutoSize = True
        Me.chk_colGRP_NameSecMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_NameSecMat.Location = New System.Drawing.Point(25, 47)
        Me.chk_colGRP_NameSecMat.Name = "chk_colGRP_NameSecMat"
        Me.chk_colGRP_NameSecMat.Size = New System.Drawing.Size(106, 17)
        Me.chk_colGRP_NameSecMat.TabIndex = 17
        Me.chk_colGRP_NameSecMat.Text = "+Sections && Mat."
        Me.chk_colGRP_NameSecMat.UseVisualStyleBackColor = True
        '
        'chk_colGRP_att1
        '
        Me.chk_colGRP_att1.AutoSize = True
        Me.chk_colGRP_att1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_att1.Location = New System.Drawing.Point(92, 273)
        Me.chk_colGRP_att1.Name = "chk_colGRP_att1"
        Me.chk_colGRP_att1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_att1.TabIndex = 16
        Me.chk_colGRP_att1.UseVisualStyleBackColor = True
        '
        'chk_colGRP_att0
        '
        Me.chk_colGRP_att0.AutoSize = True
        Me.chk_colGRP_att0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_att0.Location = New System.Drawing.Point(76, 273)
        Me.chk_colGRP_att0.Name = "chk_colGRP_att0"
        Me.chk_colGRP_att0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_att0.TabIndex = 15
        Me.chk_colGRP_att0.UseVisualStyleBackColor = True
        '
        'chk_colGRP_rel1
        '
        Me.chk_colGRP_rel1.AutoSize = True
        Me.chk_colGRP_rel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_rel1.Location = New System.Drawing.Point(92, 257)
        Me.chk_colGRP_rel1.Name = "chk_colGRP_rel1"
        Me.chk_colGRP_rel1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_rel1.TabIndex = 14
        Me.chk_colGRP_rel1.UseVisualStyleBackColor = True
        '
        'chk_colGRP_rel0
        '
        Me.chk_colGRP_rel0.AutoSize = True
        Me.chk_colGRP_rel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_rel0.Location = New System.Drawing.Point(76, 258)
        Me.chk_colGRP_rel0.Name = "chk_colGRP_rel0"
        Me.chk_colGRP_rel0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_rel0.TabIndex = 13
        Me.chk_colGRP_rel0.UseVisualStyleBackColor = True
        '
        'chk_colGRP_noe1
        '
        Me.chk_colGRP_noe1.AutoSize = True
        Me.chk_colGRP_noe1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_noe1.Location = New System.Drawing.Point(92, 242)
        Me.chk_colGRP_noe1.Name = "chk_colGRP_noe1"
        Me.chk_colGRP_noe1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe1.TabIndex = 11
        Me.chk_colGRP_noe1.UseVisualStyleBackColor = True
        '
        'chk_colGRP_noe0
        '
        Me.chk_colGRP_noe0.AutoSize = True
        Me.chk_colGRP_noe0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_noe0.Location = New System.Drawing.Point(76, 242)
        Me.chk_colGRP_noe0.Name = "chk_colGRP_noe0"
        Me.chk_colGRP_noe0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colGRP_noe0.TabIndex = 10
        Me.chk_colGRP_noe0.UseVisualStyleBackColor = True
        '
        'chk_colGRP_taux
        '
        Me.chk_colGRP_taux.AutoSize = True
        Me.chk_colGRP_taux.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_taux.Location = New System.Drawing.Point(8, 161)
        Me.chk_colGRP_taux.Name = "chk_colGRP_taux"
        Me.chk_colGRP_taux.Size = New System.Drawing.Size(46, 17)
        Me.chk_colGRP_taux.TabIndex = 8
        Me.chk_colGRP_taux.Text = "taux"
        Me.chk_colGRP_taux.UseVisualStyleBackColor = True
        '
        'chk_colGRP_mat
        '
        Me.chk_colGRP_mat.AutoSize = True
        Me.chk_colGRP_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_mat.Location = New System.Drawing.Point(10, 144)
        Me.chk_colGRP_mat.Name = "chk_colGRP_mat"
        Me.chk_colGRP_mat.Size = New System.Drawing.Size(71, 17)
        Me.chk_colGRP_mat.TabIndex = 7
        Me.chk_colGRP_mat.Text = "matériaux"
        Me.chk_colGRP_mat.UseVisualStyleBackColor = True
        '
        'chk_colGRP_sec
        '
        Me.chk_colGRP_sec.AutoSize = True
        Me.chk_colGRP_sec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_sec.Location = New System.Drawing.Point(9, 130)
        Me.chk_colGRP_sec.Name = "chk_colGRP_sec"
        Me.chk_colGRP_sec.Size = New System.Drawing.Size(60, 17)
        Me.chk_colGRP_sec.TabIndex = 6
        Me.chk_colGRP_sec.Text = "section"
        Me.chk_colGRP_sec.UseVisualStyleBackColor = True
        '
        'chk_colGRP_Len
        '
        Me.chk_colGRP_Len.AutoSize = True
        Me.chk_colGRP_Len.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_Len.Location = New System.Drawing.Point(9, 115)
        Me.chk_colGRP_Len.Name = "chk_colGRP_Len"
        Me.chk_colGRP_Len.Size = New System.Drawing.Size(71, 17)
        Me.chk_colGRP_Len.TabIndex = 5
        Me.chk_colGRP_Len.Text = "Longueur"
        Me.chk_colGRP_Len.UseVisualStyleBackColor = True
        '
        'chk_colGRP_NBselec
        '
        Me.chk_colGRP_NBselec.AutoSize = True
        Me.chk_colGRP_NBselec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_NBselec.Location = New System.Drawing.Point(9, 99)
        Me.chk_colGRP_NBselec.Name = "chk_colGRP_NBselec"
        Me.chk_colGRP_NBselec.Size = New System.Drawing.Size(132, 17)
        Me.chk_colGRP_NBselec.TabIndex = 4
        Me.chk_colGRP_NBselec.Text = "n barres sélectionnées"
        Me.chk_colGRP_NBselec.UseVisualStyleBackColor = True
        '
        'chk_colGRP_NBtotal
        '
        Me.chk_colGRP_NBtotal.AutoSize = True
        Me.chk_colGRP_NBtotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_NBtotal.Location = New System.Drawing.Point(9, 83)
        Me.chk_colGRP_NBtotal.Name = "chk_colGRP_NBtotal"
        Me.chk_colGRP_NBtotal.Size = New System.Drawing.Size(87, 17)
        Me.chk_colGRP_NBtotal.TabIndex = 3
        Me.chk_colGRP_NBtotal.Text = "n barres total"
        Me.chk_colGRP_NBtotal.UseVisualStyleBackColor = True
        '
        'chk_colGRP_lstbar
        '
        Me.chk_colGRP_lstbar.AutoSize = True
        Me.chk_colGRP_lstbar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_lstbar.Location = New System.Drawing.Point(9, 67)
        Me.chk_colGRP_lstbar.Name = "chk_colGRP_lstbar"
        Me.chk_colGRP_lstbar.Size = New System.Drawing.Size(105, 17)
        Me.chk_colGRP_lstbar.TabIndex = 2
        Me.chk_colGRP_lstbar.Text = "liste totale barres"
        Me.chk_colGRP_lstbar.UseVisualStyleBackColor = True
        '
        'chk_colGRP_name
        '
        Me.chk_colGRP_name.AutoSize = True
        Me.chk_colGRP_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_name.Location = New System.Drawing.Point(9, 31)
        Me.chk_colGRP_name.Name = "chk_colGRP_name"
        Me.chk_colGRP_name.Size = New System.Drawing.Size(51, 17)
        Me.chk_colGRP_name.TabIndex = 1
        Me.chk_colGRP_name.Text = "noms"
        Me.chk_colGRP_name.UseVisualStyleBackColor = True
        '
        'chk_colGRP_nu
        '
        Me.chk_colGRP_nu.AutoSize = True
        Me.chk_colGRP_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colGRP_nu.Location = New System.Drawing.Point(9, 16)
        Me.chk_colGRP_nu.Name = "chk_colGRP_nu"
        Me.chk_colGRP_nu.Size = New System.Drawing.Size(66, 17)
        Me.chk_colGRP_nu.TabIndex = 0
        Me.chk_colGRP_nu.Text = "numéros"
        Me.chk_colGRP_nu.UseVisualStyleBackColor = True
        '
        'frm_COLcas
        '
        Me.frm_COLcas.Controls.Add(Me.lbl_colCAS_NameDetail)
        Me.frm_COLcas.Controls.Add(Me.frm_COLcas1)
        Me.frm_COLcas.Controls.Add(Me.lbl_colCAS_detail)
        Me.frm_COLcas.Controls.Add(Me.lbl_colCAS_name)
        Me.frm_COLcas.Controls.Add(Me.lbl_colCAS_nu)
        Me.frm_COLcas.Controls.Add(Me.frm_COLcas0)
        Me.frm_COLcas.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLcas.Location = New System.Drawing.Point(274, 219)
        Me.frm_COLcas.Name = "frm_COLcas"
        Me.frm_COLcas.Size = New System.Drawing.Size(141, 108)
        Me.frm_COLcas.TabIndex = 523
        Me.frm_COLcas.TabStop = False
        Me.frm_COLcas.Text = "colonnes chargements"
        '
        'lbl_colCAS_NameDetail
        '
        Me.lbl_colCAS_NameDetail.AutoSize = True
        Me.lbl_colCAS_NameDetail.Location = New System.Drawing.Point(12, 83)
        Me.lbl_colCAS_NameDetail.Name = "lbl_colCAS_NameDetail"
        Me.lbl_colCAS_NameDetail.Size = New System.Drawing.Size(34, 13)
        Me.lbl_colCAS_NameDetail.TabIndex = 17
        Me.lbl_colCAS_NameDetail.Text = "N && T"
        '
        'lbl_colCAS_detail
        '
        Me.lbl_colCAS_detail.AutoSize = True
        Me.lbl_colCAS_detail.Location = New System.Drawing.Point(9, 68)
        Me.lbl_colCAS_detail.Name = "lbl_colCAS_detail"
        Me.lbl_colCAS_detail.Size = New System.Drawing.Size(33, 13)
        Me.lbl_colCAS_detail.TabIndex = 15
        Me.lbl_colCAS_detail.Text = "Titres"
        '
        'lbl_colCAS_name
        '
        Me.lbl_colCAS_name.AutoSize = True
        Me.lbl_colCAS_name.Location = New System.Drawing.Point(12, 52)
        Me.lbl_colCAS_name.Name = "lbl_colCAS_name"
        Me.lbl_colCAS_name.Size = New System.Drawing.Size(32, 13)
        Me.lbl_colCAS_name.TabIndex = 14
        Me.lbl_colCAS_name.Text = "noms"
        '
        'lbl_colCAS_nu
        '
        Me.lbl_colCAS_nu.AutoSize = True
        Me.lbl_colCAS_nu.Location = New System.Drawing.Point(12, 37)
        Me.lbl_colCAS_nu.Name = "lbl_colCAS_nu"
        Me.lbl_colCAS_nu.Size = New System.Drawing.Size(47, 13)
        Me.lbl_colCAS_nu.TabIndex = 13
        Me.lbl_colCAS_nu.Text = "numéros"
        '
        'frm_COLnoe
        '
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_TYPname)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_FileY)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_FileX)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_APPnu)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_APPdetail)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_nupha)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_YG)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_XG)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_name)
        Me.frm_COLnoe.Controls.Add(Me.chk_colNOE_nu)
        Me.frm_COLnoe.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLnoe.Location = New System.Drawing.Point(278, 333)
        Me.frm_COLnoe.Name = "frm_COLnoe"
        Me.frm_COLnoe.Size = New System.Drawing.Size(138, 216)
        Me.frm_COLnoe.TabIndex = 524
        Me.frm_COLnoe.TabStop = False
        Me.frm_COLnoe.Text = "colonnes noeuds"
        '
        'chk_colNOE_TYPname
        '
        Me.chk_colNOE_TYPname.AutoSize = True
        Me.chk_colNOE_TYPname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_TYPname.Location = New System.Drawing.Point(7, 33)
        Me.chk_colNOE_TYPname.Name = "chk_colNOE_TYPname"
        Me.chk_colNOE_TYPname.Size = New System.Drawing.Size(55, 17)
        Me.chk_colNOE_TYPname.TabIndex = 20
        Me.chk_colNOE_TYPname.Text = "Types"
        Me.chk_colNOE_TYPname.UseVisualStyleBackColor = True
        '
        'chk_colNOE_FileY
        '
        Me.chk_colNOE_FileY.AutoSize = True
        Me.chk_colNOE_FileY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_FileY.Location = New System.Drawing.Point(9, 156)
        Me.chk_colNOE_FileY.Name = "chk_colNOE_FileY"
        Me.chk_colNOE_FileY.Size = New System.Drawing.Size(52, 17)
        Me.chk_colNOE_FileY.TabIndex = 19
        Me.chk_colNOE_FileY.Text = "File Y"
        Me.chk_colNOE_FileY.UseVisualStyleBackColor = True
        '
        'chk_colNOE_FileX
        '
        Me.chk_colNOE_FileX.AutoSize = True
        Me.chk_colNOE_FileX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_FileX.Location = New System.Drawing.Point(9, 140)
        Me.chk_colNOE_FileX.Name = "chk_colNOE_FileX"
        Me.chk_colNOE_FileX.Size = New System.Drawing.Size(52, 17)
        Me.chk_colNOE_FileX.TabIndex = 18
        Me.chk_colNOE_FileX.Text = "File X"
        Me.chk_colNOE_FileX.UseVisualStyleBackColor = True
        '
        'chk_colNOE_APPnu
        '
        Me.chk_colNOE_APPnu.AutoSize = True
        Me.chk_colNOE_APPnu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_APPnu.Location = New System.Drawing.Point(8, 121)
        Me.chk_colNOE_APPnu.Name = "chk_colNOE_APPnu"
        Me.chk_colNOE_APPnu.Size = New System.Drawing.Size(101, 17)
        Me.chk_colNOE_APPnu.TabIndex = 17
        Me.chk_colNOE_APPnu.Text = "Appuis numéros"
        Me.chk_colNOE_APPnu.UseVisualStyleBackColor = True
        '
        'chk_colNOE_APPdetail
        '
        Me.chk_colNOE_APPdetail.AutoSize = True
        Me.chk_colNOE_APPdetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_APPdetail.Location = New System.Drawing.Point(7, 105)
        Me.chk_colNOE_APPdetail.Name = "chk_colNOE_APPdetail"
        Me.chk_colNOE_APPdetail.Size = New System.Drawing.Size(93, 17)
        Me.chk_colNOE_APPdetail.TabIndex = 16
        Me.chk_colNOE_APPdetail.Text = "Appuis Détails"
        Me.chk_colNOE_APPdetail.UseVisualStyleBackColor = True
        '
        'chk_colNOE_nupha
        '
        Me.chk_colNOE_nupha.AutoSize = True
        Me.chk_colNOE_nupha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_nupha.Location = New System.Drawing.Point(7, 179)
        Me.chk_colNOE_nupha.Name = "chk_colNOE_nupha"
        Me.chk_colNOE_nupha.Size = New System.Drawing.Size(70, 17)
        Me.chk_colNOE_nupha.TabIndex = 15
        Me.chk_colNOE_nupha.Text = "nu phase"
        Me.chk_colNOE_nupha.UseVisualStyleBackColor = True
        '
        'chk_colNOE_YG
        '
        Me.chk_colNOE_YG.AutoSize = True
        Me.chk_colNOE_YG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_YG.Location = New System.Drawing.Point(7, 71)
        Me.chk_colNOE_YG.Name = "chk_colNOE_YG"
        Me.chk_colNOE_YG.Size = New System.Drawing.Size(64, 17)
        Me.chk_colNOE_YG.TabIndex = 14
        Me.chk_colNOE_YG.Text = "Y global"
        Me.chk_colNOE_YG.UseVisualStyleBackColor = True
        '
        'chk_colNOE_XG
        '
        Me.chk_colNOE_XG.AutoSize = True
        Me.chk_colNOE_XG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_XG.Location = New System.Drawing.Point(7, 56)
        Me.chk_colNOE_XG.Name = "chk_colNOE_XG"
        Me.chk_colNOE_XG.Size = New System.Drawing.Size(64, 17)
        Me.chk_colNOE_XG.TabIndex = 13
        Me.chk_colNOE_XG.Text = "X global"
        Me.chk_colNOE_XG.UseVisualStyleBackColor = True
        '
        'chk_colNOE_name
        '
        Me.chk_colNOE_name.AutoSize = True
        Me.chk_colNOE_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_name.Location = New System.Drawing.Point(7, 89)
        Me.chk_colNOE_name.Name = "chk_colNOE_name"
        Me.chk_colNOE_name.Size = New System.Drawing.Size(51, 17)
        Me.chk_colNOE_name.TabIndex = 12
        Me.chk_colNOE_name.Text = "noms"
        Me.chk_colNOE_name.UseVisualStyleBackColor = True
        '
        'chk_colNOE_nu
        '
        Me.chk_colNOE_nu.AutoSize = True
        Me.chk_colNOE_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNOE_nu.Location = New System.Drawing.Point(7, 19)
        Me.chk_colNOE_nu.Name = "chk_colNOE_nu"
        Me.chk_colNOE_nu.Size = New System.Drawing.Size(66, 17)
        Me.chk_colNOE_nu.TabIndex = 11
        Me.chk_colNOE_nu.Text = "numéros"
        Me.chk_colNOE_nu.UseVisualStyleBackColor = True
        '
        'frm_COLstr
        '
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_DIR2)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_DIR1)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_DIR0)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_nb)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_title)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_name)
        Me.frm_COLstr.Controls.Add(Me.chk_colSTR_label)
        Me.frm_COLstr.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLstr.Location = New System.Drawing.Point(421, 71)
        Me.frm_COLstr.Name = "frm_COLstr"
        Me.frm_COLstr.Size = New System.Drawing.Size(289, 95)
        Me.frm_COLstr.TabIndex = 525
        Me.frm_COLstr.TabStop = False
        Me.frm_COLstr.Text = "colonnes Structure"
        '
        'chk_colSTR_DIR2
        '
        Me.chk_colSTR_DIR2.AutoSize = True
        Me.chk_colSTR_DIR2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_DIR2.Location = New System.Drawing.Point(145, 48)
        Me.chk_colSTR_DIR2.Name = "chk_colSTR_DIR2"
        Me.chk_colSTR_DIR2.Size = New System.Drawing.Size(67, 17)
        Me.chk_colSTR_DIR2.TabIndex = 6
        Me.chk_colSTR_DIR2.Text = "Dossier2"
        Me.chk_colSTR_DIR2.UseVisualStyleBackColor = True
        '
        'chk_colSTR_DIR1
        '
        Me.chk_colSTR_DIR1.AutoSize = True
        Me.chk_colSTR_DIR1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_DIR1.Location = New System.Drawing.Point(145, 32)
        Me.chk_colSTR_DIR1.Name = "chk_colSTR_DIR1"
        Me.chk_colSTR_DIR1.Size = New System.Drawing.Size(67, 17)
        Me.chk_colSTR_DIR1.TabIndex = 5
        Me.chk_colSTR_DIR1.Text = "Dossier1"
        Me.chk_colSTR_DIR1.UseVisualStyleBackColor = True
        '
        'chk_colSTR_DIR0
        '
        Me.chk_colSTR_DIR0.AutoSize = True
        Me.chk_colSTR_DIR0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_DIR0.Location = New System.Drawing.Point(145, 16)
        Me.chk_colSTR_DIR0.Name = "chk_colSTR_DIR0"
        Me.chk_colSTR_DIR0.Size = New System.Drawing.Size(67, 17)
        Me.chk_colSTR_DIR0.TabIndex = 4
        Me.chk_colSTR_DIR0.Text = "Dossier0"
        Me.chk_colSTR_DIR0.UseVisualStyleBackColor = True
        '
        'chk_colSTR_nb
        '
        Me.chk_colSTR_nb.AutoSize = True
        Me.chk_colSTR_nb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_nb.Location = New System.Drawing.Point(9, 64)
        Me.chk_colSTR_nb.Name = "chk_colSTR_nb"
        Me.chk_colSTR_nb.Size = New System.Drawing.Size(68, 17)
        Me.chk_colSTR_nb.TabIndex = 3
        Me.chk_colSTR_nb.Text = "Nombres"
        Me.chk_colSTR_nb.UseVisualStyleBackColor = True
        '
        'chk_colSTR_title
        '
        Me.chk_colSTR_title.AutoSize = True
        Me.chk_colSTR_title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_title.Location = New System.Drawing.Point(9, 48)
        Me.chk_colSTR_title.Name = "chk_colSTR_title"
        Me.chk_colSTR_title.Size = New System.Drawing.Size(52, 17)
        Me.chk_colSTR_title.TabIndex = 2
        Me.chk_colSTR_title.Text = "Titres"
        Me.chk_colSTR_title.UseVisualStyleBackColor = True
        '
        'chk_colSTR_name
        '
        Me.chk_colSTR_name.AutoSize = True
        Me.chk_colSTR_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_name.Location = New System.Drawing.Point(9, 32)
        Me.chk_colSTR_name.Name = "chk_colSTR_name"
        Me.chk_colSTR_name.Size = New System.Drawing.Size(90, 17)
        Me.chk_colSTR_name.TabIndex = 1
        Me.chk_colSTR_name.Text = "Noms (fichier)"
        Me.chk_colSTR_name.UseVisualStyleBackColor = True
        '
        'chk_colSTR_label
        '
        Me.chk_colSTR_label.AutoSize = True
        Me.chk_colSTR_label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colSTR_label.Location = New System.Drawing.Point(9, 16)
        Me.chk_colSTR_label.Name = "chk_colSTR_label"
        Me.chk_colSTR_label.Size = New System.Drawing.Size(66, 17)
        Me.chk_colSTR_label.TabIndex = 0
        Me.chk_colSTR_label.Text = "Repères"
        Me.chk_colSTR_label.UseVisualStyleBackColor = True
        '
        'frm_COLbar
        '
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe1_yg)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe0_yg)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe1_xg)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe0_xg)
        Me.frm_COLbar.Controls.Add(Me.Label2)
        Me.frm_COLbar.Controls.Add(Me.Label1)
        Me.frm_COLbar.Controls.Add(Me.Label6)
        Me.frm_COLbar.Controls.Add(Me.Label5)
        Me.frm_COLbar.Controls.Add(Me.Label4)
        Me.frm_COLbar.Controls.Add(Me.Label3)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_tauxCMBdetail)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_att1)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_tauxCMBname)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_att0)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_rel1)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_rel0)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe1)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_noe0)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_taux)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_mat)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_sec)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_len)
        Me.frm_COLbar.Controls.Add(Me.chk_colBAR_nu)
        Me.frm_COLbar.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLbar.Location = New System.Drawing.Point(569, 172)
        Me.frm_COLbar.Name = "frm_COLbar"
        Me.frm_COLbar.Size = New System.Drawing.Size(119, 362)
        Me.frm_COLbar.TabIndex = 522
        Me.frm_COLbar.TabStop = False
        Me.frm_COLbar.Text = "colonnes barres"
        '
        'chk_colBAR_noe1_yg
        '
        Me.chk_colBAR_noe1_yg.AutoSize = True
        Me.chk_colBAR_noe1_yg.Location = New System.Drawing.Point(88, 301)
        Me.chk_colBAR_noe1_yg.Name = "chk_colBAR_noe1_yg"
        Me.chk_colBAR_noe1_yg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe1_yg.TabIndex = 29
        Me.chk_colBAR_noe1_yg.UseVisualStyleBackColor = True
        '
        'chk_colBAR_noe0_yg
        '
        Me.chk_colBAR_noe0_yg.AutoSize = True
        Me.chk_colBAR_noe0_yg.Location = New System.Drawing.Point(72, 301)
        Me.chk_colBAR_noe0_yg.Name = "chk_colBAR_noe0_yg"
        Me.chk_colBAR_noe0_yg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe0_yg.TabIndex = 28
        Me.chk_colBAR_noe0_yg.UseVisualStyleBackColor = True
        '
        'chk_colBAR_noe1_xg
        '
        Me.chk_colBAR_noe1_xg.AutoSize = True
        Me.chk_colBAR_noe1_xg.Location = New System.Drawing.Point(88, 286)
        Me.chk_colBAR_noe1_xg.Name = "chk_colBAR_noe1_xg"
        Me.chk_colBAR_noe1_xg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe1_xg.TabIndex = 27
        Me.chk_colBAR_noe1_xg.UseVisualStyleBackColor = True
        '
        'chk_colBAR_noe0_xg
        '
        Me.chk_colBAR_noe0_xg.AutoSize = True
        Me.chk_colBAR_noe0_xg.Location = New System.Drawing.Point(72, 286)
        Me.chk_colBAR_noe0_xg.Name = "chk_colBAR_noe0_xg"
        Me.chk_colBAR_noe0_xg.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe0_xg.TabIndex = 26
        Me.chk_colBAR_noe0_xg.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 301)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "noeuds YG"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "noeuds XG"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(5, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "joints num"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 257)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "relaxations"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "noeuds num"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 225)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "extrémités"
        '
        'chk_colBAR_tauxCMBdetail
        '
        Me.chk_colBAR_tauxCMBdetail.AutoSize = True
        Me.chk_colBAR_tauxCMBdetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_tauxCMBdetail.Location = New System.Drawing.Point(27, 192)
        Me.chk_colBAR_tauxCMBdetail.Name = "chk_colBAR_tauxCMBdetail"
        Me.chk_colBAR_tauxCMBdetail.Size = New System.Drawing.Size(85, 17)
        Me.chk_colBAR_tauxCMBdetail.TabIndex = 19
        Me.chk_colBAR_tauxCMBdetail.Text = "cmb - details"
        Me.chk_colBAR_tauxCMBdetail.UseVisualStyleBackColor = True
        '
        'chk_colBAR_att1
        '
        Me.chk_colBAR_att1.AutoSize = True
        Me.chk_colBAR_att1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_att1.Location = New System.Drawing.Point(88, 272)
        Me.chk_colBAR_att1.Name = "chk_colBAR_att1"
        Me.chk_colBAR_att1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_att1.TabIndex = 16
        Me.chk_colBAR_att1.UseVisualStyleBackColor = True
        '
        'chk_colBAR_tauxCMBname
        '
        Me.chk_colBAR_tauxCMBname.AutoSize = True
        Me.chk_colBAR_tauxCMBname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_tauxCMBname.Location = New System.Drawing.Point(27, 177)
        Me.chk_colBAR_tauxCMBname.Name = "chk_colBAR_tauxCMBname"
        Me.chk_colBAR_tauxCMBname.Size = New System.Drawing.Size(80, 17)
        Me.chk_colBAR_tauxCMBname.TabIndex = 18
        Me.chk_colBAR_tauxCMBname.Text = "cmb - noms"
        Me.chk_colBAR_tauxCMBname.UseVisualStyleBackColor = True
        '
        'chk_colBAR_att0
        '
        Me.chk_colBAR_att0.AutoSize = True
        Me.chk_colBAR_att0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_att0.Location = New System.Drawing.Point(72, 272)
        Me.chk_colBAR_att0.Name = "chk_colBAR_att0"
        Me.chk_colBAR_att0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_att0.TabIndex = 15
        Me.chk_colBAR_att0.UseVisualStyleBackColor = True
        '
        'chk_colBAR_rel1
        '
        Me.chk_colBAR_rel1.AutoSize = True
        Me.chk_colBAR_rel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_rel1.Location = New System.Drawing.Point(88, 257)
        Me.chk_colBAR_rel1.Name = "chk_colBAR_rel1"
        Me.chk_colBAR_rel1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_rel1.TabIndex = 14
        Me.chk_colBAR_rel1.UseVisualStyleBackColor = True
        '
        'chk_colBAR_rel0
        '
        Me.chk_colBAR_rel0.AutoSize = True
        Me.chk_colBAR_rel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_rel0.Location = New System.Drawing.Point(72, 257)
        Me.chk_colBAR_rel0.Name = "chk_colBAR_rel0"
        Me.chk_colBAR_rel0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_rel0.TabIndex = 13
        Me.chk_colBAR_rel0.UseVisualStyleBackColor = True
        '
        'chk_colBAR_noe1
        '
        Me.chk_colBAR_noe1.AutoSize = True
        Me.chk_colBAR_noe1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_noe1.Location = New System.Drawing.Point(88, 241)
        Me.chk_colBAR_noe1.Name = "chk_colBAR_noe1"
        Me.chk_colBAR_noe1.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe1.TabIndex = 11
        Me.chk_colBAR_noe1.UseVisualStyleBackColor = True
        '
        'chk_colBAR_noe0
        '
        Me.chk_colBAR_noe0.AutoSize = True
        Me.chk_colBAR_noe0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_noe0.Location = New System.Drawing.Point(72, 241)
        Me.chk_colBAR_noe0.Name = "chk_colBAR_noe0"
        Me.chk_colBAR_noe0.Size = New System.Drawing.Size(15, 14)
        Me.chk_colBAR_noe0.TabIndex = 10
        Me.chk_colBAR_noe0.UseVisualStyleBackColor = True
        '
        'chk_colBAR_taux
        '
        Me.chk_colBAR_taux.AutoSize = True
        Me.chk_colBAR_taux.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_taux.Location = New System.Drawing.Point(8, 161)
        Me.chk_colBAR_taux.Name = "chk_colBAR_taux"
        Me.chk_colBAR_taux.Size = New System.Drawing.Size(46, 17)
        Me.chk_colBAR_taux.TabIndex = 8
        Me.chk_colBAR_taux.Text = "taux"
        Me.chk_colBAR_taux.UseVisualStyleBackColor = True
        '
        'chk_colBAR_mat
        '
        Me.chk_colBAR_mat.AutoSize = True
        Me.chk_colBAR_mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_mat.Location = New System.Drawing.Point(8, 147)
        Me.chk_colBAR_mat.Name = "chk_colBAR_mat"
        Me.chk_colBAR_mat.Size = New System.Drawing.Size(71, 17)
        Me.chk_colBAR_mat.TabIndex = 7
        Me.chk_colBAR_mat.Text = "matériaux"
        Me.chk_colBAR_mat.UseVisualStyleBackColor = True
        '
        'chk_colBAR_sec
        '
        Me.chk_colBAR_sec.AutoSize = True
        Me.chk_colBAR_sec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_sec.Location = New System.Drawing.Point(8, 130)
        Me.chk_colBAR_sec.Name = "chk_colBAR_sec"
        Me.chk_colBAR_sec.Size = New System.Drawing.Size(60, 17)
        Me.chk_colBAR_sec.TabIndex = 6
        Me.chk_colBAR_sec.Text = "section"
        Me.chk_colBAR_sec.UseVisualStyleBackColor = True
        '
        'chk_colBAR_len
        '
        Me.chk_colBAR_len.AutoSize = True
        Me.chk_colBAR_len.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_len.Location = New System.Drawing.Point(8, 113)
        Me.chk_colBAR_len.Name = "chk_colBAR_len"
        Me.chk_colBAR_len.Size = New System.Drawing.Size(71, 17)
        Me.chk_colBAR_len.TabIndex = 5
        Me.chk_colBAR_len.Text = "Longueur"
        Me.chk_colBAR_len.UseVisualStyleBackColor = True
        '
        'chk_colBAR_nu
        '
        Me.chk_colBAR_nu.AutoSize = True
        Me.chk_colBAR_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colBAR_nu.Location = New System.Drawing.Point(9, 16)
        Me.chk_colBAR_nu.Name = "chk_colBAR_nu"
        Me.chk_colBAR_nu.Size = New System.Drawing.Size(66, 17)
        Me.chk_colBAR_nu.TabIndex = 0
        Me.chk_colBAR_nu.Text = "numéros"
        Me.chk_colBAR_nu.UseVisualStyleBackColor = True
        '
        'chk_colNIV_H
        '
        Me.chk_colNIV_H.AutoSize = True
        Me.chk_colNIV_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNIV_H.Location = New System.Drawing.Point(6, 55)
        Me.chk_colNIV_H.Name = "chk_colNIV_H"
        Me.chk_colNIV_H.Size = New System.Drawing.Size(67, 17)
        Me.chk_colNIV_H.TabIndex = 545
        Me.chk_colNIV_H.Text = "hauteurs"
        Me.chk_colNIV_H.UseVisualStyleBackColor = True
        '
        'chk_colNIV_YMIN
        '
        Me.chk_colNIV_YMIN.AutoSize = True
        Me.chk_colNIV_YMIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNIV_YMIN.Location = New System.Drawing.Point(6, 94)
        Me.chk_colNIV_YMIN.Name = "chk_colNIV_YMIN"
        Me.chk_colNIV_YMIN.Size = New System.Drawing.Size(61, 17)
        Me.chk_colNIV_YMIN.TabIndex = 544
        Me.chk_colNIV_YMIN.Text = "yg-ymin"
        Me.chk_colNIV_YMIN.UseVisualStyleBackColor = True
        '
        'chk_colNIV_nu
        '
        Me.chk_colNIV_nu.AutoSize = True
        Me.chk_colNIV_nu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNIV_nu.Location = New System.Drawing.Point(6, 19)
        Me.chk_colNIV_nu.Name = "chk_colNIV_nu"
        Me.chk_colNIV_nu.Size = New System.Drawing.Size(66, 17)
        Me.chk_colNIV_nu.TabIndex = 543
        Me.chk_colNIV_nu.Text = "numéros"
        Me.chk_colNIV_nu.UseVisualStyleBackColor = True
        '
        'chk_colNIV_yl
        '
        Me.chk_colNIV_yl.AutoSize = True
        Me.chk_colNIV_yl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNIV_yl.Location = New System.Drawing.Point(6, 78)
        Me.chk_colNIV_yl.Name = "chk_colNIV_yl"
        Me.chk_colNIV_yl.Size = New System.Drawing.Size(58, 17)
        Me.chk_colNIV_yl.TabIndex = 542
        Me.chk_colNIV_yl.Text = "Y local"
        Me.chk_colNIV_yl.UseVisualStyleBackColor = True
        '
        'chk_colNIV_YG
        '
        Me.chk_colNIV_YG.AutoSize = True
        Me.chk_colNIV_YG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_colNIV_YG.Location = New System.Drawing.Point(6, 38)
        Me.chk_colNIV_YG.Name = "chk_colNIV_YG"
        Me.chk_colNIV_YG.Size = New System.Drawing.Size(64, 17)
        Me.chk_colNIV_YG.TabIndex = 541
        Me.chk_colNIV_YG.Text = "Y global"
        Me.chk_colNIV_YG.UseVisualStyleBackColor = True
        '
        'frm_COLniv
        '
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POUgrpname)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POUsec)
        Me.frm_COLniv.Controls.Add(Me.lbl_NIV_pot)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POTgrp)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POUgrp)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POTbar)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_POUbar)
        Me.frm_COLniv.Controls.Add(Me.lbl_NIV_pou)
        Me.frm_COLniv.Controls.Add(Me.chk_NIV_lstNOE)
        Me.frm_COLniv.Controls.Add(Me.chk_colNIV_YG)
        Me.frm_COLniv.Controls.Add(Me.chk_colNIV_H)
        Me.frm_COLniv.Controls.Add(Me.chk_colNIV_yl)
        Me.frm_COLniv.Controls.Add(Me.chk_colNIV_YMIN)
        Me.frm_COLniv.Controls.Add(Me.chk_colNIV_nu)
        Me.frm_COLniv.ForeColor = System.Drawing.Color.Blue
        Me.frm_COLniv.Location = New System.Drawing.Point(694, 169)
        Me.frm_COLniv.Name = "frm_COLniv"
        Me.frm_COLniv.Size = New System.Drawing.Size(179, 360)
        Me.frm_COLniv.TabIndex = 546
        Me.frm_COLniv.TabStop = False
        Me.frm_COLniv.Text = "Colonnes Niveaux"
        '
        'lbl_NIV_pot
        '
        Me.lbl_NIV_pot.AutoSize = True
        Me.lbl_NIV_pot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NIV_pot.Location = New System.Drawing.Point(3, 239)
        Me.lbl_NIV_pot.Name = "lbl_NIV_pot"
        Me.lbl_NIV_pot.Size = New System.Drawing.Size(46, 13)
        Me.lbl_NIV_pot.TabIndex = 550
        Me.lbl_NIV_pot.Text = "Poteaux"
        '
        'chk_NIV_POTgrp
        '
        Me.chk_NIV_POTgrp.AutoSize = True
        Me.chk_NIV_POTgrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POTgrp.Location = New System.Drawing.Point(6, 270)
        Me.chk_NIV_POTgrp.Name = "chk_NIV_POTgrp"
        Me.chk_NIV_POTgrp.Size = New System.Drawing.Size(85, 17)
        Me.chk_NIV_POTgrp.TabIndex = 549
        Me.chk_NIV_POTgrp.Tag = "NIV_POTgrp"
        Me.chk_NIV_POTgrp.Text = "liste groupes"
        Me.chk_NIV_POTgrp.UseVisualStyleBackColor = True
        '
        'chk_NIV_POUgrp
        '
        Me.chk_NIV_POUgrp.AutoSize = True
        Me.chk_NIV_POUgrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POUgrp.Location = New System.Drawing.Point(6, 183)
        Me.chk_NIV_POUgrp.Name = "chk_NIV_POUgrp"
        Me.chk_NIV_POUgrp.Size = New System.Drawing.Size(85, 17)
        Me.chk_NIV_POUgrp.TabIndex = 549
        Me.chk_NIV_POUgrp.Tag = "NIV_POUgrp"
        Me.chk_NIV_POUgrp.Text = "liste groupes"
        Me.chk_NIV_POUgrp.UseVisualStyleBackColor = True
        '
        'chk_NIV_POTbar
        '
        Me.chk_NIV_POTbar.AutoSize = True
        Me.chk_NIV_POTbar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POTbar.Location = New System.Drawing.Point(6, 254)
        Me.chk_NIV_POTbar.Name = "chk_NIV_POTbar"
        Me.chk_NIV_POTbar.Size = New System.Drawing.Size(76, 17)
        Me.chk_NIV_POTbar.TabIndex = 548
        Me.chk_NIV_POTbar.Tag = "NIV_POTbar"
        Me.chk_NIV_POTbar.Text = "liste barres"
        Me.chk_NIV_POTbar.UseVisualStyleBackColor = True
        '
        'chk_NIV_POUbar
        '
        Me.chk_NIV_POUbar.AutoSize = True
        Me.chk_NIV_POUbar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POUbar.Location = New System.Drawing.Point(6, 167)
        Me.chk_NIV_POUbar.Name = "chk_NIV_POUbar"
        Me.chk_NIV_POUbar.Size = New System.Drawing.Size(76, 17)
        Me.chk_NIV_POUbar.TabIndex = 548
        Me.chk_NIV_POUbar.Tag = "NIV_POUbar"
        Me.chk_NIV_POUbar.Text = "liste barres"
        Me.chk_NIV_POUbar.UseVisualStyleBackColor = True
        '
        'lbl_NIV_pou
        '
        Me.lbl_NIV_pou.AutoSize = True
        Me.lbl_NIV_pou.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NIV_pou.Location = New System.Drawing.Point(3, 151)
        Me.lbl_NIV_pou.Name = "lbl_NIV_pou"
        Me.lbl_NIV_pou.Size = New System.Drawing.Size(43, 13)
        Me.lbl_NIV_pou.TabIndex = 547
        Me.lbl_NIV_pou.Text = "Poutres"
        '
        'chk_NIV_lstNOE
        '
        Me.chk_NIV_lstNOE.AutoSize = True
        Me.chk_NIV_lstNOE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_lstNOE.Location = New System.Drawing.Point(6, 129)
        Me.chk_NIV_lstNOE.Name = "chk_NIV_lstNOE"
        Me.chk_NIV_lstNOE.Size = New System.Drawing.Size(82, 17)
        Me.chk_NIV_lstNOE.TabIndex = 546
        Me.chk_NIV_lstNOE.Tag = "NIV_lstNOE"
        Me.chk_NIV_lstNOE.Text = "liste noeuds"
        Me.chk_NIV_lstNOE.UseVisualStyleBackColor = True
        '
        'chk_NIV_POUsec
        '
        Me.chk_NIV_POUsec.AutoSize = True
        Me.chk_NIV_POUsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POUsec.Location = New System.Drawing.Point(6, 200)
        Me.chk_NIV_POUsec.Name = "chk_NIV_POUsec"
        Me.chk_NIV_POUsec.Size = New System.Drawing.Size(67, 17)
        Me.chk_NIV_POUsec.TabIndex = 551
        Me.chk_NIV_POUsec.Tag = "NIV_POUsec"
        Me.chk_NIV_POUsec.Text = "Sections"
        Me.chk_NIV_POUsec.UseVisualStyleBackColor = True
        '
        'chk_NIV_POUgrpname
        '
        Me.chk_NIV_POUgrpname.AutoSize = True
        Me.chk_NIV_POUgrpname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NIV_POUgrpname.Location = New System.Drawing.Point(6, 218)
        Me.chk_NIV_POUgrpname.Name = "chk_NIV_POUgrpname"
        Me.chk_NIV_POUgrpname.Size = New System.Drawing.Size(92, 17)
        Me.chk_NIV_POUgrpname.TabIndex = 552
        Me.chk_NIV_POUgrpname.Tag = "NIV_POUgrpname"
        Me.chk_NIV_POUgrpname.Text = "groupes noms"
        Me.chk_NIV_POUgrpname.UseVisualStyleBackColor = True
        '
        'MX_RubricStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(970, 560)
        Me.Controls.Add(Me.frm_COLniv)
        Me.Controls.Add(Me.frm_COLstr)
        Me.Controls.Add(Me.frm_COLnoe)
        Me.Controls.Add(Me.frm_COLcas)
        Me.Controls.Add(Me.frm_COLbar)
        Me.Controls.Add(Me.frm_COLgrp)
        Me.Controls.Add(Me.frm_ECCombType)
        Me.Controls.Add(Me.chk_Title_NoLineAfter)
        Me.Controls.Add(Me.chk_Title_NoLineBefore)
        Me.Controls.Add(Me.txt_TitleUser)
        Me.Controls.Add(Me.chk_PageJump)
        Me.Controls.Add(Me.lbl_TitleDefault)
        Me.Controls.Add(Me.cmb_TitleMode)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.chk_PageJumpBetweenTables)
        Me.Controls.Add(Me.cmbPRNSCR_file)
        Me.Controls.Add(Me.cmbPRNSCR)
        Me.Controls.Add(Me.lblPRNSCR)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MX_RubricStyle"
        Me.Tag = "MX_RubricStyle"
        Me.Text = "MX_RubricStyle"
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_COLcas0.ResumeLayout(False)
        Me.frm_COLcas0.PerformLayout()
        Me.frm_COLcas1.ResumeLayout(False)
        Me.frm_COLcas1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.frm_ECCombType.ResumeLayout(False)
        Me.frm_ECCombType.PerformLayout()
        Me.frm_COLgrp.ResumeLayout(False)
        Me.frm_COLgrp.PerformLayout()
        Me.frm_COLcas.ResumeLayout(False)
        Me.frm_COLcas.PerformLayout()
        Me.frm_COLnoe.ResumeLayout(False)
        Me.frm_COLnoe.PerformLayout()
        Me.frm_COLstr.ResumeLayout(False)
        Me.frm_COLstr.PerformLayout()
        Me.frm_COLbar.ResumeLayout(False)
        Me.frm_COLbar.PerformLayout()
        Me.frm_COLniv.ResumeLayout(False)
        Me.frm_COLniv.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
