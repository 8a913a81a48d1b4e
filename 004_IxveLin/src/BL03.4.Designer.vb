Partial Friend Class BL03
    ' The part of the designer that creates and places the controls the other pieces declare:
    ' each control in the frame or tab page it is declared with, one under the other.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_ConnecTyp = New System.Windows.Forms.Label()
        Me.imgC_SEC = New System.Windows.Forms.PictureBox()
        Me.imgC_SEC_moins = New System.Windows.Forms.PictureBox()
        Me.imgC_SEC_plus = New System.Windows.Forms.PictureBox()
        Me._urtf_dim_1 = New System.Windows.Forms.Label()
        Me._urtf_dim_0 = New System.Windows.Forms.Label()
        Me.lbl_C_PosZ = New System.Windows.Forms.Label()
        Me.lbl_C_lng = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.imgC_Optim = New System.Windows.Forms.PictureBox()
        Me.imgL_Optim = New System.Windows.Forms.PictureBox()
        Me.cmbMAT = New System.Windows.Forms.ComboBox()
        Me.txtJEU_POU_AME = New System.Windows.Forms.TextBox()
        Me.txt_C_Dz = New System.Windows.Forms.TextBox()
        Me.cmb_C_PosZ = New System.Windows.Forms.ComboBox()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.chk_FiletageNoCis = New System.Windows.Forms.CheckBox()
        Me.chk_DeformationGenante = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me._cmbGRUG_Imposé_2 = New System.Windows.Forms.ComboBox()
        Me._cmbGRUG_Imposé_1 = New System.Windows.Forms.ComboBox()
        Me._cmbGRUG_Imposé_0 = New System.Windows.Forms.ComboBox()
        Me._txtGRUG_Long_2 = New System.Windows.Forms.TextBox()
        Me._txtGRUG_Haut_2 = New System.Windows.Forms.TextBox()
        Me._txtGRUG_Long_0 = New System.Windows.Forms.TextBox()
        Me._txtGRUG_Haut_0 = New System.Windows.Forms.TextBox()
        Me._txtGRUG_Long_1 = New System.Windows.Forms.TextBox()
        Me._txtGRUG_Haut_1 = New System.Windows.Forms.TextBox()
        Me._lbl_GRUG_Imposé_2 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Imposé_1 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Imposé_0 = New System.Windows.Forms.Label()
        Me.lblGRUG_LAT = New System.Windows.Forms.Label()
        Me._urtf_dim_6 = New System.Windows.Forms.Label()
        Me._urtf_dim_5 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Haut_2 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Long_2 = New System.Windows.Forms.Label()
        Me.lblGRUG_SUP = New System.Windows.Forms.Label()
        Me.lblGRUG_INF = New System.Windows.Forms.Label()
        Me._urtf_dim_7 = New System.Windows.Forms.Label()
        Me._urtf_dim_2 = New System.Windows.Forms.Label()
        Me._urtf_dim_3 = New System.Windows.Forms.Label()
        Me._urtf_dim_8 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Long_0 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Haut_0 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Long_1 = New System.Windows.Forms.Label()
        Me._lbl_GRUG_Haut_1 = New System.Windows.Forms.Label()
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdNBOU2 = New System.Windows.Forms.Button()
        Me.cmdANNUL_DISH = New System.Windows.Forms.Button()
        Me.cmdPINCE_DEF = New System.Windows.Forms.Button()
        Me.cmdTrusq_Milieu = New System.Windows.Forms.Button()
        Me.cmdOPTIM = New System.Windows.Forms.Button()
        Me._txtDistH_1 = New System.Windows.Forms.TextBox()
        Me._txtDistH_0 = New System.Windows.Forms.TextBox()
        Me.cmbClasseBou = New System.Windows.Forms.ComboBox()
        Me._cmbDiaBou_0 = New System.Windows.Forms.ComboBox()
        Me._cmbDiaBou_1 = New System.Windows.Forms.ComboBox()
        Me._txtTRUSQ_0 = New System.Windows.Forms.TextBox()
        Me._txtTRUSQ_1 = New System.Windows.Forms.TextBox()
        Me._txtPINCE_0 = New System.Windows.Forms.TextBox()
        Me._txtPINCE_1 = New System.Windows.Forms.TextBox()
        Me._imgOPTIM_BOU_1 = New System.Windows.Forms.PictureBox()
        Me._imgOPTIM_BOU_0 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblClasseBou = New System.Windows.Forms.Label()
        Me.lblDiaBou = New System.Windows.Forms.Label()
        Me._label100_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.lblTrusq = New System.Windows.Forms.Label()
        Me.lblPince = New System.Windows.Forms.Label()
        Me.lblNbrBou = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.lbBARRE1 = New System.Windows.Forms.Label()
        Me.cmdPRIM_SEC = New System.Windows.Forms.Label()
        Me.lblPRIM_SECTION = New System.Windows.Forms.Label()
        Me._imgSEC_plus_1 = New System.Windows.Forms.PictureBox()
        Me._imgsec_moins_1 = New System.Windows.Forms.PictureBox()
        Me._imgSEC_1 = New System.Windows.Forms.PictureBox()
        Me.lblANGLE = New System.Windows.Forms.Label()
        Me.lblBARRE2 = New System.Windows.Forms.Label()
        Me.cmdSOLIVE_SECTION = New System.Windows.Forms.Label()
        Me._imgSEC_plus_2 = New System.Windows.Forms.PictureBox()
        Me._imgsec_moins_2 = New System.Windows.Forms.PictureBox()
        Me._imgSEC_2 = New System.Windows.Forms.PictureBox()
        Me.lblDY = New System.Windows.Forms.Label()
        Me._urtf_dim_9 = New System.Windows.Forms.Label()
        Me.lblu_ANGLE = New System.Windows.Forms.Label()
        Me.lbl_DoubleSolive = New System.Windows.Forms.Label()
        Me.cmbP_MAT = New System.Windows.Forms.ComboBox()
        Me.cmbANGLE = New System.Windows.Forms.ComboBox()
        Me.txtDY = New System.Windows.Forms.TextBox()
        Me.cmbS_MAT = New System.Windows.Forms.ComboBox()
        Me.cmb_TypePorteur = New System.Windows.Forms.ComboBox()
        Me.cmb_DoubleSolive = New System.Windows.Forms.ComboBox()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdTAB_ATT = New System.Windows.Forms.Button()
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox()
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox()
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox()
        Me.lblTitre_Etude = New System.Windows.Forms.Label()
        Me.lblTitre_Structure = New System.Windows.Forms.Label()
        Me.lblTitre_Attache = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtRepChapitre = New System.Windows.Forms.TextBox()
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox()
        Me.lblOptEd = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.imgVISION = New System.Windows.Forms.PictureBox()
        Me.imgTRACER = New System.Windows.Forms.PictureBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox()
        Me.imgEFFORTS = New System.Windows.Forms.PictureBox()
        Me.imgCmbRdm = New System.Windows.Forms.PictureBox()
        Me.imgDISP = New System.Windows.Forms.PictureBox()
        Me.imgNOTE = New System.Windows.Forms.PictureBox()
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.cmbFicBLS = New System.Windows.Forms.ComboBox()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.cmdC_SECTION = New System.Windows.Forms.Label()
        Me.imgEDIT_MAT = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._urtf_dim_4 = New System.Windows.Forms.Label()
        Me.txt_C_lng = New System.Windows.Forms.NumericUpDown()
        Me.cmd_BOLT_12 = New System.Windows.Forms.Button()
        Me.cmd_BOLT_14 = New System.Windows.Forms.Button()
        Me.lbl_CorniereAilePorteur = New System.Windows.Forms.Label()
        Me.lbl_Connec_PosElt2 = New System.Windows.Forms.Label()
        Me._txtNbrBou_1 = New System.Windows.Forms.NumericUpDown()
        Me._txtNbrBou_0 = New System.Windows.Forms.NumericUpDown()
        Me.txt_ProfilesCollisionTolerance = New System.Windows.Forms.TextBox()
        Me._urtf_dim_10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmb_CorniereAilePorteur = New System.Windows.Forms.ComboBox()
        Me.cmb_Connec_PosElt2 = New System.Windows.Forms.ComboBox()
        Me.cmb_ConnecTyp = New System.Windows.Forms.ComboBox()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.UNITE_LONG = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmbDiaBou = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbGRUG_Imposé = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.imgOPTIM_BOU = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgSEC = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgSEC_plus = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgsec_moins = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.label100 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_GRUG_Haut = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_GRUG_Imposé = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl_GRUG_Long = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtDistH = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtGRUG_Haut = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtGRUG_Long = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtPINCE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtTRUSQ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.urtf_dim = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SuspendLayout()
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me.cmbDiaBou.SetIndex(Me._cmbDiaBou_0, CType(0, Short))
        Me.cmbDiaBou.SetIndex(Me._cmbDiaBou_1, CType(1, Short))
        Me.cmbGRUG_Imposé.SetIndex(Me._cmbGRUG_Imposé_2, CType(2, Short))
        Me.cmbGRUG_Imposé.SetIndex(Me._cmbGRUG_Imposé_1, CType(1, Short))
        Me.cmbGRUG_Imposé.SetIndex(Me._cmbGRUG_Imposé_0, CType(0, Short))
        Me.imgOPTIM_BOU.SetIndex(Me._imgOPTIM_BOU_1, CType(1, Short))
        Me.imgOPTIM_BOU.SetIndex(Me._imgOPTIM_BOU_0, CType(0, Short))
        Me.imgSEC.SetIndex(Me._imgSEC_1, CType(1, Short))
        Me.imgSEC.SetIndex(Me._imgSEC_2, CType(2, Short))
        Me.imgSEC_plus.SetIndex(Me._imgSEC_plus_1, CType(1, Short))
        Me.imgSEC_plus.SetIndex(Me._imgSEC_plus_2, CType(2, Short))
        Me.imgsec_moins.SetIndex(Me._imgsec_moins_1, CType(1, Short))
        Me.imgsec_moins.SetIndex(Me._imgsec_moins_2, CType(2, Short))
        Me.label100.SetIndex(Me._label100_0, CType(0, Short))
        Me.lbl_GRUG_Haut.SetIndex(Me._lbl_GRUG_Haut_2, CType(2, Short))
        Me.lbl_GRUG_Haut.SetIndex(Me._lbl_GRUG_Haut_0, CType(0, Short))
        Me.lbl_GRUG_Haut.SetIndex(Me._lbl_GRUG_Haut_1, CType(1, Short))
        Me.lbl_GRUG_Imposé.SetIndex(Me._lbl_GRUG_Imposé_2, CType(2, Short))
        Me.lbl_GRUG_Imposé.SetIndex(Me._lbl_GRUG_Imposé_1, CType(1, Short))
        Me.lbl_GRUG_Imposé.SetIndex(Me._lbl_GRUG_Imposé_0, CType(0, Short))
        Me.lbl_GRUG_Long.SetIndex(Me._lbl_GRUG_Long_2, CType(2, Short))
        Me.lbl_GRUG_Long.SetIndex(Me._lbl_GRUG_Long_0, CType(0, Short))
        Me.lbl_GRUG_Long.SetIndex(Me._lbl_GRUG_Long_1, CType(1, Short))
        Me.txtDistH.SetIndex(Me._txtDistH_1, CType(1, Short))
        Me.txtDistH.SetIndex(Me._txtDistH_0, CType(0, Short))
        Me.txtGRUG_Haut.SetIndex(Me._txtGRUG_Haut_2, CType(2, Short))
        Me.txtGRUG_Haut.SetIndex(Me._txtGRUG_Haut_0, CType(0, Short))
        Me.txtGRUG_Haut.SetIndex(Me._txtGRUG_Haut_1, CType(1, Short))
        Me.txtGRUG_Long.SetIndex(Me._txtGRUG_Long_2, CType(2, Short))
        Me.txtGRUG_Long.SetIndex(Me._txtGRUG_Long_0, CType(0, Short))
        Me.txtGRUG_Long.SetIndex(Me._txtGRUG_Long_1, CType(1, Short))
        Me.txtPINCE.SetIndex(Me._txtPINCE_0, CType(0, Short))
        Me.txtPINCE.SetIndex(Me._txtPINCE_1, CType(1, Short))
        Me.txtTRUSQ.SetIndex(Me._txtTRUSQ_0, CType(0, Short))
        Me.txtTRUSQ.SetIndex(Me._txtTRUSQ_1, CType(1, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_1, CType(1, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_6, CType(6, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_5, CType(5, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_7, CType(7, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_2, CType(2, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_3, CType(3, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_8, CType(8, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_9, CType(9, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_4, CType(4, Short))
        Me.urtf_dim.SetIndex(Me._urtf_dim_10, CType(10, Short))
        Me.lbl_ConnecTyp.Name = "lbl_ConnecTyp"
        Me.lbl_ConnecTyp.Text = "Type de connecteur"
        Me.lbl_ConnecTyp.Location = New System.Drawing.Point(8, 8)
        Me.lbl_ConnecTyp.Size = New System.Drawing.Size(150, 17)
        Me.imgC_SEC.Name = "imgC_SEC"
        Me.imgC_SEC.Location = New System.Drawing.Point(8, 31)
        Me.imgC_SEC.Size = New System.Drawing.Size(24, 24)
        Me.imgC_SEC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgC_SEC_moins.Name = "imgC_SEC_moins"
        Me.imgC_SEC_moins.Location = New System.Drawing.Point(8, 61)
        Me.imgC_SEC_moins.Size = New System.Drawing.Size(24, 24)
        Me.imgC_SEC_moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgC_SEC_plus.Name = "imgC_SEC_plus"
        Me.imgC_SEC_plus.Location = New System.Drawing.Point(8, 91)
        Me.imgC_SEC_plus.Size = New System.Drawing.Size(24, 24)
        Me.imgC_SEC_plus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._urtf_dim_1.Name = "_urtf_dim_1"
        Me._urtf_dim_1.Text = "urtf dim"
        Me._urtf_dim_1.Location = New System.Drawing.Point(8, 121)
        Me._urtf_dim_1.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_0.Name = "_urtf_dim_0"
        Me._urtf_dim_0.Text = "urtf dim"
        Me._urtf_dim_0.Location = New System.Drawing.Point(8, 144)
        Me._urtf_dim_0.Size = New System.Drawing.Size(150, 17)
        Me.lbl_C_PosZ.Name = "lbl_C_PosZ"
        Me.lbl_C_PosZ.Text = "Position verticale"
        Me.lbl_C_PosZ.Location = New System.Drawing.Point(8, 167)
        Me.lbl_C_PosZ.Size = New System.Drawing.Size(150, 17)
        Me.lbl_C_lng.Name = "lbl_C_lng"
        Me.lbl_C_lng.Text = "#-654#''Longueur"
        Me.lbl_C_lng.Location = New System.Drawing.Point(8, 194)
        Me.lbl_C_lng.Size = New System.Drawing.Size(150, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Jeu"
        Me.Label8.Location = New System.Drawing.Point(8, 217)
        Me.Label8.Size = New System.Drawing.Size(150, 17)
        Me.imgC_Optim.Name = "imgC_Optim"
        Me.imgC_Optim.Location = New System.Drawing.Point(8, 240)
        Me.imgC_Optim.Size = New System.Drawing.Size(24, 24)
        Me.imgC_Optim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgL_Optim.Name = "imgL_Optim"
        Me.imgL_Optim.Location = New System.Drawing.Point(8, 270)
        Me.imgL_Optim.Size = New System.Drawing.Size(24, 24)
        Me.imgL_Optim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmbMAT.Name = "cmbMAT"
        Me.cmbMAT.Location = New System.Drawing.Point(8, 300)
        Me.cmbMAT.Size = New System.Drawing.Size(110, 21)
        Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtJEU_POU_AME.Name = "txtJEU_POU_AME"
        Me.txtJEU_POU_AME.Location = New System.Drawing.Point(8, 327)
        Me.txtJEU_POU_AME.Size = New System.Drawing.Size(80, 20)
        Me.txt_C_Dz.Name = "txt_C_Dz"
        Me.txt_C_Dz.Location = New System.Drawing.Point(280, 8)
        Me.txt_C_Dz.Size = New System.Drawing.Size(80, 20)
        Me.cmb_C_PosZ.Name = "cmb_C_PosZ"
        Me.cmb_C_PosZ.Location = New System.Drawing.Point(162, 167)
        Me.cmb_C_PosZ.Size = New System.Drawing.Size(110, 21)
        Me.cmb_C_PosZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Text = "#-718#''Cornières"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(552, 367)
        Me.chk_FiletageNoCis.Name = "chk_FiletageNoCis"
        Me.chk_FiletageNoCis.Text = "#44#''Filetages non cisaillés"
        Me.chk_FiletageNoCis.Location = New System.Drawing.Point(8, 8)
        Me.chk_FiletageNoCis.Size = New System.Drawing.Size(160, 17)
        Me.chk_DeformationGenante.Name = "chk_DeformationGenante"
        Me.chk_DeformationGenante.Text = "#-767#''Déformation gênante"
        Me.chk_DeformationGenante.Location = New System.Drawing.Point(8, 31)
        Me.chk_DeformationGenante.Size = New System.Drawing.Size(160, 17)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Text = "Calcul"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(552, 367)
        Me._cmbGRUG_Imposé_2.Name = "_cmbGRUG_Imposé_2"
        Me._cmbGRUG_Imposé_2.Location = New System.Drawing.Point(162, 8)
        Me._cmbGRUG_Imposé_2.Size = New System.Drawing.Size(110, 21)
        Me._cmbGRUG_Imposé_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbGRUG_Imposé_1.Name = "_cmbGRUG_Imposé_1"
        Me._cmbGRUG_Imposé_1.Location = New System.Drawing.Point(162, 35)
        Me._cmbGRUG_Imposé_1.Size = New System.Drawing.Size(110, 21)
        Me._cmbGRUG_Imposé_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbGRUG_Imposé_0.Name = "_cmbGRUG_Imposé_0"
        Me._cmbGRUG_Imposé_0.Location = New System.Drawing.Point(162, 62)
        Me._cmbGRUG_Imposé_0.Size = New System.Drawing.Size(110, 21)
        Me._cmbGRUG_Imposé_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._txtGRUG_Long_2.Name = "_txtGRUG_Long_2"
        Me._txtGRUG_Long_2.Location = New System.Drawing.Point(162, 184)
        Me._txtGRUG_Long_2.Size = New System.Drawing.Size(80, 20)
        Me._txtGRUG_Haut_2.Name = "_txtGRUG_Haut_2"
        Me._txtGRUG_Haut_2.Location = New System.Drawing.Point(162, 158)
        Me._txtGRUG_Haut_2.Size = New System.Drawing.Size(80, 20)
        Me._txtGRUG_Long_0.Name = "_txtGRUG_Long_0"
        Me._txtGRUG_Long_0.Location = New System.Drawing.Point(434, 8)
        Me._txtGRUG_Long_0.Size = New System.Drawing.Size(80, 20)
        Me._txtGRUG_Haut_0.Name = "_txtGRUG_Haut_0"
        Me._txtGRUG_Haut_0.Location = New System.Drawing.Point(434, 34)
        Me._txtGRUG_Haut_0.Size = New System.Drawing.Size(80, 20)
        Me._txtGRUG_Long_1.Name = "_txtGRUG_Long_1"
        Me._txtGRUG_Long_1.Location = New System.Drawing.Point(434, 60)
        Me._txtGRUG_Long_1.Size = New System.Drawing.Size(80, 20)
        Me._txtGRUG_Haut_1.Name = "_txtGRUG_Haut_1"
        Me._txtGRUG_Haut_1.Location = New System.Drawing.Point(434, 86)
        Me._txtGRUG_Haut_1.Size = New System.Drawing.Size(80, 20)
        Me._lbl_GRUG_Imposé_2.Name = "_lbl_GRUG_Imposé_2"
        Me._lbl_GRUG_Imposé_2.Text = "Imposé"
        Me._lbl_GRUG_Imposé_2.Location = New System.Drawing.Point(8, 8)
        Me._lbl_GRUG_Imposé_2.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Imposé_1.Name = "_lbl_GRUG_Imposé_1"
        Me._lbl_GRUG_Imposé_1.Text = "Imposé"
        Me._lbl_GRUG_Imposé_1.Location = New System.Drawing.Point(8, 35)
        Me._lbl_GRUG_Imposé_1.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Imposé_0.Name = "_lbl_GRUG_Imposé_0"
        Me._lbl_GRUG_Imposé_0.Text = "Imposé"
        Me._lbl_GRUG_Imposé_0.Location = New System.Drawing.Point(8, 62)
        Me._lbl_GRUG_Imposé_0.Size = New System.Drawing.Size(150, 17)
        Me.lblGRUG_LAT.Name = "lblGRUG_LAT"
        Me.lblGRUG_LAT.Text = "Grugeage latéral"
        Me.lblGRUG_LAT.Location = New System.Drawing.Point(8, 89)
        Me.lblGRUG_LAT.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_6.Name = "_urtf_dim_6"
        Me._urtf_dim_6.Text = "urtf dim"
        Me._urtf_dim_6.Location = New System.Drawing.Point(8, 112)
        Me._urtf_dim_6.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_5.Name = "_urtf_dim_5"
        Me._urtf_dim_5.Text = "urtf dim"
        Me._urtf_dim_5.Location = New System.Drawing.Point(8, 135)
        Me._urtf_dim_5.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Haut_2.Name = "_lbl_GRUG_Haut_2"
        Me._lbl_GRUG_Haut_2.Text = "#-671#''Hauteur"
        Me._lbl_GRUG_Haut_2.Location = New System.Drawing.Point(8, 158)
        Me._lbl_GRUG_Haut_2.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Long_2.Name = "_lbl_GRUG_Long_2"
        Me._lbl_GRUG_Long_2.Text = "#-654#''Longueur"
        Me._lbl_GRUG_Long_2.Location = New System.Drawing.Point(8, 184)
        Me._lbl_GRUG_Long_2.Size = New System.Drawing.Size(150, 17)
        Me.lblGRUG_SUP.Name = "lblGRUG_SUP"
        Me.lblGRUG_SUP.Text = "Grugeage supérieur"
        Me.lblGRUG_SUP.Location = New System.Drawing.Point(8, 210)
        Me.lblGRUG_SUP.Size = New System.Drawing.Size(150, 17)
        Me.lblGRUG_INF.Name = "lblGRUG_INF"
        Me.lblGRUG_INF.Text = "Grugeage inférieur"
        Me.lblGRUG_INF.Location = New System.Drawing.Point(8, 233)
        Me.lblGRUG_INF.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_7.Name = "_urtf_dim_7"
        Me._urtf_dim_7.Text = "urtf dim"
        Me._urtf_dim_7.Location = New System.Drawing.Point(8, 256)
        Me._urtf_dim_7.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_2.Name = "_urtf_dim_2"
        Me._urtf_dim_2.Text = "urtf dim"
        Me._urtf_dim_2.Location = New System.Drawing.Point(8, 279)
        Me._urtf_dim_2.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_3.Name = "_urtf_dim_3"
        Me._urtf_dim_3.Text = "urtf dim"
        Me._urtf_dim_3.Location = New System.Drawing.Point(8, 302)
        Me._urtf_dim_3.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_8.Name = "_urtf_dim_8"
        Me._urtf_dim_8.Text = "urtf dim"
        Me._urtf_dim_8.Location = New System.Drawing.Point(8, 325)
        Me._urtf_dim_8.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Long_0.Name = "_lbl_GRUG_Long_0"
        Me._lbl_GRUG_Long_0.Text = "#-654#''Longueur"
        Me._lbl_GRUG_Long_0.Location = New System.Drawing.Point(280, 8)
        Me._lbl_GRUG_Long_0.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Haut_0.Name = "_lbl_GRUG_Haut_0"
        Me._lbl_GRUG_Haut_0.Text = "#-671#''Hauteur"
        Me._lbl_GRUG_Haut_0.Location = New System.Drawing.Point(280, 34)
        Me._lbl_GRUG_Haut_0.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Long_1.Name = "_lbl_GRUG_Long_1"
        Me._lbl_GRUG_Long_1.Text = "#-654#''Longueur"
        Me._lbl_GRUG_Long_1.Location = New System.Drawing.Point(280, 60)
        Me._lbl_GRUG_Long_1.Size = New System.Drawing.Size(150, 17)
        Me._lbl_GRUG_Haut_1.Name = "_lbl_GRUG_Haut_1"
        Me._lbl_GRUG_Haut_1.Text = "#-671#''Hauteur"
        Me._lbl_GRUG_Haut_1.Location = New System.Drawing.Point(280, 86)
        Me._lbl_GRUG_Haut_1.Size = New System.Drawing.Size(150, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Non : automatique"
        Me.Label10.Location = New System.Drawing.Point(280, 112)
        Me.Label10.Size = New System.Drawing.Size(150, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Oui : imposé"
        Me.Label9.Location = New System.Drawing.Point(280, 135)
        Me.Label9.Size = New System.Drawing.Size(150, 17)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Text = "Grugeages"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(552, 367)
        Me.cmdNBOU2.Name = "cmdNBOU2"
        Me.cmdNBOU2.Text = "2 boulons"
        Me.cmdNBOU2.Location = New System.Drawing.Point(8, 8)
        Me.cmdNBOU2.Size = New System.Drawing.Size(100, 23)
        Me.cmdANNUL_DISH.Name = "cmdANNUL_DISH"
        Me.cmdANNUL_DISH.Text = "Annuler dist. H"
        Me.cmdANNUL_DISH.Location = New System.Drawing.Point(8, 37)
        Me.cmdANNUL_DISH.Size = New System.Drawing.Size(100, 23)
        Me.cmdPINCE_DEF.Name = "cmdPINCE_DEF"
        Me.cmdPINCE_DEF.Text = "Pinces 1,5 d"
        Me.cmdPINCE_DEF.Location = New System.Drawing.Point(8, 66)
        Me.cmdPINCE_DEF.Size = New System.Drawing.Size(100, 23)
        Me.cmdTrusq_Milieu.Name = "cmdTrusq_Milieu"
        Me.cmdTrusq_Milieu.Text = "Trusq. milieu"
        Me.cmdTrusq_Milieu.Location = New System.Drawing.Point(8, 95)
        Me.cmdTrusq_Milieu.Size = New System.Drawing.Size(100, 23)
        Me.cmdOPTIM.Name = "cmdOPTIM"
        Me.cmdOPTIM.Text = "Nombre optimal"
        Me.cmdOPTIM.Location = New System.Drawing.Point(8, 124)
        Me.cmdOPTIM.Size = New System.Drawing.Size(100, 23)
        Me._txtDistH_1.Name = "_txtDistH_1"
        Me._txtDistH_1.Location = New System.Drawing.Point(8, 153)
        Me._txtDistH_1.Size = New System.Drawing.Size(80, 20)
        Me._txtDistH_0.Name = "_txtDistH_0"
        Me._txtDistH_0.Location = New System.Drawing.Point(8, 179)
        Me._txtDistH_0.Size = New System.Drawing.Size(80, 20)
        Me.cmbClasseBou.Name = "cmbClasseBou"
        Me.cmbClasseBou.Location = New System.Drawing.Point(280, 114)
        Me.cmbClasseBou.Size = New System.Drawing.Size(110, 21)
        Me.cmbClasseBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDiaBou_0.Name = "_cmbDiaBou_0"
        Me._cmbDiaBou_0.Location = New System.Drawing.Point(8, 205)
        Me._cmbDiaBou_0.Size = New System.Drawing.Size(110, 21)
        Me._cmbDiaBou_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDiaBou_1.Name = "_cmbDiaBou_1"
        Me._cmbDiaBou_1.Location = New System.Drawing.Point(8, 232)
        Me._cmbDiaBou_1.Size = New System.Drawing.Size(110, 21)
        Me._cmbDiaBou_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._txtTRUSQ_0.Name = "_txtTRUSQ_0"
        Me._txtTRUSQ_0.Location = New System.Drawing.Point(8, 259)
        Me._txtTRUSQ_0.Size = New System.Drawing.Size(80, 20)
        Me._txtTRUSQ_1.Name = "_txtTRUSQ_1"
        Me._txtTRUSQ_1.Location = New System.Drawing.Point(8, 285)
        Me._txtTRUSQ_1.Size = New System.Drawing.Size(80, 20)
        Me._txtPINCE_0.Name = "_txtPINCE_0"
        Me._txtPINCE_0.Location = New System.Drawing.Point(8, 311)
        Me._txtPINCE_0.Size = New System.Drawing.Size(80, 20)
        Me._txtPINCE_1.Name = "_txtPINCE_1"
        Me._txtPINCE_1.Location = New System.Drawing.Point(8, 337)
        Me._txtPINCE_1.Size = New System.Drawing.Size(80, 20)
        Me._imgOPTIM_BOU_1.Name = "_imgOPTIM_BOU_1"
        Me._imgOPTIM_BOU_1.Location = New System.Drawing.Point(126, 8)
        Me._imgOPTIM_BOU_1.Size = New System.Drawing.Size(24, 24)
        Me._imgOPTIM_BOU_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgOPTIM_BOU_0.Name = "_imgOPTIM_BOU_0"
        Me._imgOPTIM_BOU_0.Location = New System.Drawing.Point(126, 38)
        Me._imgOPTIM_BOU_0.Size = New System.Drawing.Size(24, 24)
        Me._imgOPTIM_BOU_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Porté"
        Me.Label7.Location = New System.Drawing.Point(126, 68)
        Me.Label7.Size = New System.Drawing.Size(150, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Porteur"
        Me.Label6.Location = New System.Drawing.Point(126, 91)
        Me.Label6.Size = New System.Drawing.Size(150, 17)
        Me.lblClasseBou.Name = "lblClasseBou"
        Me.lblClasseBou.Text = "#-745#''Classe"
        Me.lblClasseBou.Location = New System.Drawing.Point(126, 114)
        Me.lblClasseBou.Size = New System.Drawing.Size(150, 17)
        Me.lblDiaBou.Name = "lblDiaBou"
        Me.lblDiaBou.Text = "#-732#''Diamètre"
        Me.lblDiaBou.Location = New System.Drawing.Point(126, 141)
        Me.lblDiaBou.Size = New System.Drawing.Size(150, 17)
        Me._label100_0.Name = "_label100_0"
        Me._label100_0.Text = "Distance horizontale"
        Me._label100_0.Location = New System.Drawing.Point(126, 164)
        Me._label100_0.Size = New System.Drawing.Size(150, 17)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.Text = "#-450#''Optimiser"
        Me._Label1_1.Location = New System.Drawing.Point(126, 187)
        Me._Label1_1.Size = New System.Drawing.Size(150, 17)
        Me.lblTrusq.Name = "lblTrusq"
        Me.lblTrusq.Text = "Trusquinage"
        Me.lblTrusq.Location = New System.Drawing.Point(126, 210)
        Me.lblTrusq.Size = New System.Drawing.Size(150, 17)
        Me.lblPince.Name = "lblPince"
        Me.lblPince.Text = "Pince"
        Me.lblPince.Location = New System.Drawing.Point(126, 233)
        Me.lblPince.Size = New System.Drawing.Size(150, 17)
        Me.lblNbrBou.Name = "lblNbrBou"
        Me.lblNbrBou.Text = "#-653#''Nombre"
        Me.lblNbrBou.Location = New System.Drawing.Point(126, 256)
        Me.lblNbrBou.Size = New System.Drawing.Size(150, 17)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Text = "#-613#''bouS"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(552, 367)
        Me.lbBARRE1.Name = "lbBARRE1"
        Me.lbBARRE1.Text = "Porteur"
        Me.lbBARRE1.Location = New System.Drawing.Point(8, 8)
        Me.lbBARRE1.Size = New System.Drawing.Size(150, 17)
        Me.cmdPRIM_SEC.Name = "cmdPRIM_SEC"
        Me.cmdPRIM_SEC.Text = "PRIM SEC"
        Me.cmdPRIM_SEC.Location = New System.Drawing.Point(8, 31)
        Me.cmdPRIM_SEC.Size = New System.Drawing.Size(150, 17)
        Me.lblPRIM_SECTION.Name = "lblPRIM_SECTION"
        Me.lblPRIM_SECTION.Text = "#-548#''sec"
        Me.lblPRIM_SECTION.Location = New System.Drawing.Point(8, 54)
        Me.lblPRIM_SECTION.Size = New System.Drawing.Size(150, 17)
        Me._imgSEC_plus_1.Name = "_imgSEC_plus_1"
        Me._imgSEC_plus_1.Location = New System.Drawing.Point(8, 77)
        Me._imgSEC_plus_1.Size = New System.Drawing.Size(24, 24)
        Me._imgSEC_plus_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgsec_moins_1.Name = "_imgsec_moins_1"
        Me._imgsec_moins_1.Location = New System.Drawing.Point(8, 107)
        Me._imgsec_moins_1.Size = New System.Drawing.Size(24, 24)
        Me._imgsec_moins_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSEC_1.Name = "_imgSEC_1"
        Me._imgSEC_1.Location = New System.Drawing.Point(8, 137)
        Me._imgSEC_1.Size = New System.Drawing.Size(24, 24)
        Me._imgSEC_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblANGLE.Name = "lblANGLE"
        Me.lblANGLE.Text = "Angle"
        Me.lblANGLE.Location = New System.Drawing.Point(8, 167)
        Me.lblANGLE.Size = New System.Drawing.Size(150, 17)
        Me.lblBARRE2.Name = "lblBARRE2"
        Me.lblBARRE2.Text = "BARRE2"
        Me.lblBARRE2.Location = New System.Drawing.Point(8, 194)
        Me.lblBARRE2.Size = New System.Drawing.Size(150, 17)
        Me.cmdSOLIVE_SECTION.Name = "cmdSOLIVE_SECTION"
        Me.cmdSOLIVE_SECTION.Text = "SOLIVE SECTION"
        Me.cmdSOLIVE_SECTION.Location = New System.Drawing.Point(8, 217)
        Me.cmdSOLIVE_SECTION.Size = New System.Drawing.Size(150, 17)
        Me._imgSEC_plus_2.Name = "_imgSEC_plus_2"
        Me._imgSEC_plus_2.Location = New System.Drawing.Point(8, 240)
        Me._imgSEC_plus_2.Size = New System.Drawing.Size(24, 24)
        Me._imgSEC_plus_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgsec_moins_2.Name = "_imgsec_moins_2"
        Me._imgsec_moins_2.Location = New System.Drawing.Point(8, 270)
        Me._imgsec_moins_2.Size = New System.Drawing.Size(24, 24)
        Me._imgsec_moins_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgSEC_2.Name = "_imgSEC_2"
        Me._imgSEC_2.Location = New System.Drawing.Point(8, 300)
        Me._imgSEC_2.Size = New System.Drawing.Size(24, 24)
        Me._imgSEC_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblDY.Name = "lblDY"
        Me.lblDY.Text = "Décalage vertical"
        Me.lblDY.Location = New System.Drawing.Point(8, 330)
        Me.lblDY.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_9.Name = "_urtf_dim_9"
        Me._urtf_dim_9.Text = "urtf dim"
        Me._urtf_dim_9.Location = New System.Drawing.Point(280, 8)
        Me._urtf_dim_9.Size = New System.Drawing.Size(150, 17)
        Me.lblu_ANGLE.Name = "lblu_ANGLE"
        Me.lblu_ANGLE.Text = "degrés"
        Me.lblu_ANGLE.Location = New System.Drawing.Point(280, 31)
        Me.lblu_ANGLE.Size = New System.Drawing.Size(150, 17)
        Me.lbl_DoubleSolive.Name = "lbl_DoubleSolive"
        Me.lbl_DoubleSolive.Text = "Double solive"
        Me.lbl_DoubleSolive.Location = New System.Drawing.Point(280, 54)
        Me.lbl_DoubleSolive.Size = New System.Drawing.Size(150, 17)
        Me.cmbP_MAT.Name = "cmbP_MAT"
        Me.cmbP_MAT.Location = New System.Drawing.Point(280, 81)
        Me.cmbP_MAT.Size = New System.Drawing.Size(110, 21)
        Me.cmbP_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbANGLE.Name = "cmbANGLE"
        Me.cmbANGLE.Location = New System.Drawing.Point(162, 167)
        Me.cmbANGLE.Size = New System.Drawing.Size(110, 21)
        Me.cmbANGLE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDY.Name = "txtDY"
        Me.txtDY.Location = New System.Drawing.Point(162, 330)
        Me.txtDY.Size = New System.Drawing.Size(80, 20)
        Me.cmbS_MAT.Name = "cmbS_MAT"
        Me.cmbS_MAT.Location = New System.Drawing.Point(280, 108)
        Me.cmbS_MAT.Size = New System.Drawing.Size(110, 21)
        Me.cmbS_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TypePorteur.Name = "cmb_TypePorteur"
        Me.cmb_TypePorteur.Location = New System.Drawing.Point(280, 135)
        Me.cmb_TypePorteur.Size = New System.Drawing.Size(110, 21)
        Me.cmb_TypePorteur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DoubleSolive.Name = "cmb_DoubleSolive"
        Me.cmb_DoubleSolive.Location = New System.Drawing.Point(434, 54)
        Me.cmb_DoubleSolive.Size = New System.Drawing.Size(110, 21)
        Me.cmb_DoubleSolive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Text = "#-481#''Barres"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(552, 367)
        Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
        Me.cmdTAB_ATT.Text = "Table attaches"
        Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 18)
        Me.cmdTAB_ATT.Size = New System.Drawing.Size(100, 23)
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.Location = New System.Drawing.Point(162, 47)
        Me.txtTitre_Etude.Size = New System.Drawing.Size(80, 20)
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.Location = New System.Drawing.Point(162, 73)
        Me.txtTitre_Structure.Size = New System.Drawing.Size(80, 20)
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.Location = New System.Drawing.Point(162, 99)
        Me.txtTitre_Attache.Size = New System.Drawing.Size(80, 20)
        Me.lblTitre_Etude.Name = "lblTitre_Etude"
        Me.lblTitre_Etude.Text = "#-850#''étude"
        Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 47)
        Me.lblTitre_Etude.Size = New System.Drawing.Size(150, 17)
        Me.lblTitre_Structure.Name = "lblTitre_Structure"
        Me.lblTitre_Structure.Text = "#-851#''structure"
        Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 73)
        Me.lblTitre_Structure.Size = New System.Drawing.Size(150, 17)
        Me.lblTitre_Attache.Name = "lblTitre_Attache"
        Me.lblTitre_Attache.Text = "#-388#''Attache"
        Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 99)
        Me.lblTitre_Attache.Size = New System.Drawing.Size(150, 17)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Text = "#-849#''Titres"
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Size = New System.Drawing.Size(250, 129)
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.Location = New System.Drawing.Point(8, 18)
        Me.txtRepChapitre.Size = New System.Drawing.Size(80, 20)
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.Location = New System.Drawing.Point(8, 44)
        Me.txtRepChapitr2.Size = New System.Drawing.Size(80, 20)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.Text = "OptEd"
        Me.lblOptEd.Location = New System.Drawing.Point(8, 70)
        Me.lblOptEd.Size = New System.Drawing.Size(150, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "préfixe"
        Me.Label13.Location = New System.Drawing.Point(8, 93)
        Me.Label13.Size = New System.Drawing.Size(150, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "suffixe"
        Me.Label11.Location = New System.Drawing.Point(8, 116)
        Me.Label11.Size = New System.Drawing.Size(150, 17)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Text = "Pagination"
        Me.Frame4.Location = New System.Drawing.Point(8, 143)
        Me.Frame4.Size = New System.Drawing.Size(166, 143)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Text = "#-853#''Gén"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(552, 367)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Location = New System.Drawing.Point(4, 34)
        Me.SSTab1.Size = New System.Drawing.Size(560, 393)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Location = New System.Drawing.Point(4, 4)
        Me.imgVISION.Size = New System.Drawing.Size(24, 24)
        Me.imgVISION.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Location = New System.Drawing.Point(32, 4)
        Me.imgTRACER.Size = New System.Drawing.Size(24, 24)
        Me.imgTRACER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Location = New System.Drawing.Point(60, 4)
        Me.imgSAVE.Size = New System.Drawing.Size(24, 24)
        Me.imgSAVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(88, 4)
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(116, 4)
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Location = New System.Drawing.Point(144, 4)
        Me.imgEFFORTS.Size = New System.Drawing.Size(24, 24)
        Me.imgEFFORTS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCmbRdm.Name = "imgCmbRdm"
        Me.imgCmbRdm.Location = New System.Drawing.Point(172, 4)
        Me.imgCmbRdm.Size = New System.Drawing.Size(24, 24)
        Me.imgCmbRdm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Location = New System.Drawing.Point(200, 4)
        Me.imgDISP.Size = New System.Drawing.Size(24, 24)
        Me.imgDISP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Location = New System.Drawing.Point(228, 4)
        Me.imgNOTE.Size = New System.Drawing.Size(24, 24)
        Me.imgNOTE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(256, 4)
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(24, 24)
        Me.imgAPPLIQUER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Location = New System.Drawing.Point(284, 4)
        Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
        Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Location = New System.Drawing.Point(312, 4)
        Me.imgVALIDER.Size = New System.Drawing.Size(24, 24)
        Me.imgVALIDER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Location = New System.Drawing.Point(340, 4)
        Me.imgQUIT.Size = New System.Drawing.Size(24, 24)
        Me.imgQUIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmbFicBLS.Name = "cmbFicBLS"
        Me.cmbFicBLS.Location = New System.Drawing.Point(4, 433)
        Me.cmbFicBLS.Size = New System.Drawing.Size(110, 21)
        Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.Text = "#-450#''Optimiser"
        Me._Label1_0.Location = New System.Drawing.Point(172, 433)
        Me._Label1_0.Size = New System.Drawing.Size(150, 17)
        Me.cmdC_SECTION.Name = "cmdC_SECTION"
        Me.cmdC_SECTION.Text = "C SECTION"
        Me.cmdC_SECTION.Location = New System.Drawing.Point(340, 433)
        Me.cmdC_SECTION.Size = New System.Drawing.Size(150, 17)
        Me.imgEDIT_MAT.Name = "imgEDIT_MAT"
        Me.imgEDIT_MAT.Location = New System.Drawing.Point(368, 4)
        Me.imgEDIT_MAT.Size = New System.Drawing.Size(24, 24)
        Me.imgEDIT_MAT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "#-513#''mat"
        Me.Label2.Location = New System.Drawing.Point(4, 460)
        Me.Label2.Size = New System.Drawing.Size(150, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Décalage des cornières"
        Me.Label3.Location = New System.Drawing.Point(172, 460)
        Me.Label3.Size = New System.Drawing.Size(150, 17)
        Me._urtf_dim_4.Name = "_urtf_dim_4"
        Me._urtf_dim_4.Text = "urtf dim"
        Me._urtf_dim_4.Location = New System.Drawing.Point(340, 460)
        Me._urtf_dim_4.Size = New System.Drawing.Size(150, 17)
        Me.txt_C_lng.Name = "txt_C_lng"
        Me.txt_C_lng.Location = New System.Drawing.Point(4, 483)
        Me.txt_C_lng.Size = New System.Drawing.Size(60, 20)
        Me.cmd_BOLT_12.Name = "cmd_BOLT_12"
        Me.cmd_BOLT_12.Text = "M12"
        Me.cmd_BOLT_12.Location = New System.Drawing.Point(172, 483)
        Me.cmd_BOLT_12.Size = New System.Drawing.Size(100, 23)
        Me.cmd_BOLT_14.Name = "cmd_BOLT_14"
        Me.cmd_BOLT_14.Text = "M14"
        Me.cmd_BOLT_14.Location = New System.Drawing.Point(340, 483)
        Me.cmd_BOLT_14.Size = New System.Drawing.Size(100, 23)
        Me.lbl_CorniereAilePorteur.Name = "lbl_CorniereAilePorteur"
        Me.lbl_CorniereAilePorteur.Text = "Aile sur le porteur"
        Me.lbl_CorniereAilePorteur.Location = New System.Drawing.Point(4, 512)
        Me.lbl_CorniereAilePorteur.Size = New System.Drawing.Size(150, 17)
        Me.lbl_Connec_PosElt2.Name = "lbl_Connec_PosElt2"
        Me.lbl_Connec_PosElt2.Text = "Côté"
        Me.lbl_Connec_PosElt2.Location = New System.Drawing.Point(172, 512)
        Me.lbl_Connec_PosElt2.Size = New System.Drawing.Size(150, 17)
        Me._txtNbrBou_1.Name = "_txtNbrBou_1"
        Me._txtNbrBou_1.Location = New System.Drawing.Point(340, 512)
        Me._txtNbrBou_1.Size = New System.Drawing.Size(60, 20)
        Me._txtNbrBou_0.Name = "_txtNbrBou_0"
        Me._txtNbrBou_0.Location = New System.Drawing.Point(4, 538)
        Me._txtNbrBou_0.Size = New System.Drawing.Size(60, 20)
        Me.txt_ProfilesCollisionTolerance.Name = "txt_ProfilesCollisionTolerance"
        Me.txt_ProfilesCollisionTolerance.Location = New System.Drawing.Point(172, 538)
        Me.txt_ProfilesCollisionTolerance.Size = New System.Drawing.Size(80, 20)
        Me._urtf_dim_10.Name = "_urtf_dim_10"
        Me._urtf_dim_10.Text = "urtf dim"
        Me._urtf_dim_10.Location = New System.Drawing.Point(340, 538)
        Me._urtf_dim_10.Size = New System.Drawing.Size(150, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Tolérance recouvrement"
        Me.Label12.Location = New System.Drawing.Point(4, 564)
        Me.Label12.Size = New System.Drawing.Size(150, 17)
        Me.cmb_CorniereAilePorteur.Name = "cmb_CorniereAilePorteur"
        Me.cmb_CorniereAilePorteur.Location = New System.Drawing.Point(172, 564)
        Me.cmb_CorniereAilePorteur.Size = New System.Drawing.Size(110, 21)
        Me.cmb_CorniereAilePorteur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Connec_PosElt2.Name = "cmb_Connec_PosElt2"
        Me.cmb_Connec_PosElt2.Location = New System.Drawing.Point(340, 564)
        Me.cmb_Connec_PosElt2.Size = New System.Drawing.Size(110, 21)
        Me.cmb_Connec_PosElt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ConnecTyp.Name = "cmb_ConnecTyp"
        Me.cmb_ConnecTyp.Location = New System.Drawing.Point(4, 591)
        Me.cmb_ConnecTyp.Size = New System.Drawing.Size(110, 21)
        Me.cmb_ConnecTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShapeContainer1.Shapes.Add(Me.Line1)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me._SSTab1_TabPage2.Controls.Add(Me.ShapeContainer1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_ConnecTyp)
        Me._SSTab1_TabPage0.Controls.Add(Me.imgC_SEC)
        Me._SSTab1_TabPage0.Controls.Add(Me.imgC_SEC_moins)
        Me._SSTab1_TabPage0.Controls.Add(Me.imgC_SEC_plus)
        Me._SSTab1_TabPage0.Controls.Add(Me._urtf_dim_1)
        Me._SSTab1_TabPage0.Controls.Add(Me._urtf_dim_0)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_C_PosZ)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbl_C_lng)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage0.Controls.Add(Me.imgC_Optim)
        Me._SSTab1_TabPage0.Controls.Add(Me.imgL_Optim)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbMAT)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtJEU_POU_AME)
        Me._SSTab1_TabPage0.Controls.Add(Me.txt_C_Dz)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmb_C_PosZ)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_FiletageNoCis)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_DeformationGenante)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbGRUG_Imposé_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbGRUG_Imposé_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbGRUG_Imposé_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Long_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Haut_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Long_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Haut_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Long_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtGRUG_Haut_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Imposé_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Imposé_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Imposé_0)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblGRUG_LAT)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_6)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_5)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Haut_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Long_2)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblGRUG_SUP)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblGRUG_INF)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_7)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_2)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_3)
        Me._SSTab1_TabPage2.Controls.Add(Me._urtf_dim_8)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Long_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Haut_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Long_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._lbl_GRUG_Haut_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdNBOU2)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdANNUL_DISH)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdPINCE_DEF)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdTrusq_Milieu)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmdOPTIM)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtDistH_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtDistH_0)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbClasseBou)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbDiaBou_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbDiaBou_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtTRUSQ_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtTRUSQ_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtPINCE_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtPINCE_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._imgOPTIM_BOU_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._imgOPTIM_BOU_0)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblClasseBou)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblDiaBou)
        Me._SSTab1_TabPage3.Controls.Add(Me._label100_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._Label1_1)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTrusq)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblPince)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblNbrBou)
        Me._SSTab1_TabPage4.Controls.Add(Me.lbBARRE1)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmdPRIM_SEC)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblPRIM_SECTION)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgSEC_plus_1)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgsec_moins_1)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgSEC_1)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblANGLE)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblBARRE2)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmdSOLIVE_SECTION)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgSEC_plus_2)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgsec_moins_2)
        Me._SSTab1_TabPage4.Controls.Add(Me._imgSEC_2)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblDY)
        Me._SSTab1_TabPage4.Controls.Add(Me._urtf_dim_9)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblu_ANGLE)
        Me._SSTab1_TabPage4.Controls.Add(Me.lbl_DoubleSolive)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmbP_MAT)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmbANGLE)
        Me._SSTab1_TabPage4.Controls.Add(Me.txtDY)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmbS_MAT)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmb_TypePorteur)
        Me._SSTab1_TabPage4.Controls.Add(Me.cmb_DoubleSolive)
        Me.Frame1.Controls.Add(Me.cmdTAB_ATT)
        Me.Frame1.Controls.Add(Me.txtTitre_Etude)
        Me.Frame1.Controls.Add(Me.txtTitre_Structure)
        Me.Frame1.Controls.Add(Me.txtTitre_Attache)
        Me.Frame1.Controls.Add(Me.lblTitre_Etude)
        Me.Frame1.Controls.Add(Me.lblTitre_Structure)
        Me.Frame1.Controls.Add(Me.lblTitre_Attache)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame4)
        Me.Frame4.Controls.Add(Me.txtRepChapitre)
        Me.Frame4.Controls.Add(Me.txtRepChapitr2)
        Me.Frame4.Controls.Add(Me.lblOptEd)
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgCmbRdm)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me.cmdC_SECTION)
        Me.Controls.Add(Me.imgEDIT_MAT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me._urtf_dim_4)
        Me.Controls.Add(Me.txt_C_lng)
        Me.Controls.Add(Me.cmd_BOLT_12)
        Me.Controls.Add(Me.cmd_BOLT_14)
        Me.Controls.Add(Me.lbl_CorniereAilePorteur)
        Me.Controls.Add(Me.lbl_Connec_PosElt2)
        Me.Controls.Add(Me._txtNbrBou_1)
        Me.Controls.Add(Me._txtNbrBou_0)
        Me.Controls.Add(Me.txt_ProfilesCollisionTolerance)
        Me.Controls.Add(Me._urtf_dim_10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmb_CorniereAilePorteur)
        Me.Controls.Add(Me.cmb_Connec_PosElt2)
        Me.Controls.Add(Me.cmb_ConnecTyp)
        Me.ClientSize = New System.Drawing.Size(572, 622)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "BL03"
        Me.Text = "Articulation de poutre par cornières"
        Me.ResumeLayout(False)
    End Sub
End Class
