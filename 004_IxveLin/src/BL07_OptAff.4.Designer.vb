Partial Class BL07_OptAff
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAffPointAccroch = New System.Windows.Forms.CheckBox()
        Me.lbl_Elev_Msk_D = New System.Windows.Forms.Label()
        Me.lbl_Elev_Msk_G = New System.Windows.Forms.Label()
        Me._chk_PA_xl_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Pla_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanD_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanG_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanJ_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanJ_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanG_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanD_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Pla_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_xl_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanJ_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanG_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_PlanD_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Pla_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_xl_2 = New System.Windows.Forms.CheckBox()
        Me.dOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dSave = New System.Windows.Forms.SaveFileDialog()
        Me.dFont = New System.Windows.Forms.FontDialog()
        Me.dColor = New System.Windows.Forms.ColorDialog()
        Me.dPrint = New System.Windows.Forms.PrintDialog()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.chk_NoErrPouG = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frm_Elev_Masquer = New System.Windows.Forms.GroupBox()
        Me.lblALL_frm_Elev_Masquer = New System.Windows.Forms.Label()
        Me.chkElev_mskWLDd = New System.Windows.Forms.CheckBox()
        Me.chkElev_mskWLDg = New System.Windows.Forms.CheckBox()
        Me.chkElev_mskPOUg = New System.Windows.Forms.CheckBox()
        Me.chkElev_mskPOUd = New System.Windows.Forms.CheckBox()
        Me.chkElev_mskPLAg = New System.Windows.Forms.CheckBox()
        Me.chkElev_mskPLAd = New System.Windows.Forms.CheckBox()
        Me.lbl_Elev_Msk_WLD = New System.Windows.Forms.Label()
        Me.lbl_Elev_Msk_PLA = New System.Windows.Forms.Label()
        Me.lbl_Elev_Msk_POU = New System.Windows.Forms.Label()
        Me.frmELEV_WLD = New System.Windows.Forms.GroupBox()
        Me.cmb_Elev_WldS = New System.Windows.Forms.ComboBox()
        Me.cmb_Elev_WldP = New System.Windows.Forms.ComboBox()
        Me.chk_Elev_WldS = New System.Windows.Forms.CheckBox()
        Me.chk_Elev_WldP = New System.Windows.Forms.CheckBox()
        Me.chg_Elev_NomProf = New System.Windows.Forms.CheckBox()
        Me.frmElev_Bou = New System.Windows.Forms.GroupBox()
        Me.cmb_Elev_Bou2TXT = New System.Windows.Forms.ComboBox()
        Me.cmb_Elev_Bou1TXT = New System.Windows.Forms.ComboBox()
        Me.chkElevBou_Cotations = New System.Windows.Forms.CheckBox()
        Me.chkElevBou_Axes = New System.Windows.Forms.CheckBox()
        Me.chkElevBou_Trous = New System.Windows.Forms.CheckBox()
        Me.lbl_Elev_Bou2TXT = New System.Windows.Forms.Label()
        Me.lbl_Elev_Bou1TXT = New System.Windows.Forms.Label()
        Me._frmPA_0 = New System.Windows.Forms.GroupBox()
        Me._chk_PA_Pou_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_dimAILE_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Used_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nuAILE_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_yg_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_xg_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nu_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Epure_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Bou_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxePou_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxeAile_0 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Aile_0 = New System.Windows.Forms.CheckBox()
        Me._lblPA_Textes_0 = New System.Windows.Forms.Label()
        Me._lblPA_Lignes_0 = New System.Windows.Forms.Label()
        Me._lblPA_Plans_0 = New System.Windows.Forms.Label()
        Me.chkElev_Epure = New System.Windows.Forms.CheckBox()
        Me.chkElev_PouAxe = New System.Windows.Forms.CheckBox()
        Me.chkElev_TraitCoupe = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblPlaCot = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._frmPA_1 = New System.Windows.Forms.GroupBox()
        Me._chk_PA_Pou_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_dimAILE_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Used_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nuAILE_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Aile_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxeAile_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxePou_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Bou_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Epure_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nu_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_xg_1 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_yg_1 = New System.Windows.Forms.CheckBox()
        Me._lblPA_Plans_1 = New System.Windows.Forms.Label()
        Me._lblPA_Lignes_1 = New System.Windows.Forms.Label()
        Me._lblPA_Textes_1 = New System.Windows.Forms.Label()
        Me.chk_Pla_DebordSup_Cot = New System.Windows.Forms.CheckBox()
        Me.chk_Pla_DebordInf_Cot = New System.Windows.Forms.CheckBox()
        Me.frmPLAT_WLD = New System.Windows.Forms.GroupBox()
        Me.chk_Plat_WldP = New System.Windows.Forms.CheckBox()
        Me.cmb_Plat_WldP = New System.Windows.Forms.ComboBox()
        Me.chk_Plat_WldS = New System.Windows.Forms.CheckBox()
        Me.cmb_Plat_WldS = New System.Windows.Forms.ComboBox()
        Me.frm_PLAT_bou = New System.Windows.Forms.GroupBox()
        Me.cmb_Plat_Bou2TXT = New System.Windows.Forms.ComboBox()
        Me.cmb_Plat_Bou1TXT = New System.Windows.Forms.ComboBox()
        Me.lbl_Plat_Bou2TXT = New System.Windows.Forms.Label()
        Me.lbl_Plat_Bou1TXT = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkPers_Epure = New System.Windows.Forms.CheckBox()
        Me.chkPers_TraitCoupe = New System.Windows.Forms.CheckBox()
        Me._frmPA_2 = New System.Windows.Forms.GroupBox()
        Me._chk_PA_Pou_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_dimAILE_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nuAILE_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Used_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Aile_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxeAile_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_AxePou_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Bou_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_Epure_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_nu_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_xg_2 = New System.Windows.Forms.CheckBox()
        Me._chk_PA_yg_2 = New System.Windows.Forms.CheckBox()
        Me._lblPA_Plans_2 = New System.Windows.Forms.Label()
        Me._lblPA_Lignes_2 = New System.Windows.Forms.Label()
        Me._lblPA_Textes_2 = New System.Windows.Forms.Label()
        Me.frmPERS_WLD = New System.Windows.Forms.GroupBox()
        Me.cmb_Pers_WldS = New System.Windows.Forms.ComboBox()
        Me.cmb_Pers_WldP = New System.Windows.Forms.ComboBox()
        Me.chk_Pers_WldS = New System.Windows.Forms.CheckBox()
        Me.chk_Pers_WldP = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.frmDivers_Notas = New System.Windows.Forms.GroupBox()
        Me.chk_NotasBOU_G_MzSup = New System.Windows.Forms.CheckBox()
        Me.chk_NotasBOU_G_MzInf = New System.Windows.Forms.CheckBox()
        Me.chk_NotasBOU_G_Nx = New System.Windows.Forms.CheckBox()
        Me.chk_NotasBOU_D_MzSup = New System.Windows.Forms.CheckBox()
        Me.chk_NotasBOU_D_MzInf = New System.Windows.Forms.CheckBox()
        Me.chk_NotasBOU_D_Nx = New System.Windows.Forms.CheckBox()
        Me.lbl_NotasBOU = New System.Windows.Forms.Label()
        Me.lbl_NotasBOU_MzSup = New System.Windows.Forms.Label()
        Me.lbl_NotasBOU_G = New System.Windows.Forms.Label()
        Me.lbl_NotasBOU_D = New System.Windows.Forms.Label()
        Me.lbl_NotasBOU_MzInf = New System.Windows.Forms.Label()
        Me.lbl_NotasBOU_Nx = New System.Windows.Forms.Label()
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox()
        Me.imgTPL = New System.Windows.Forms.PictureBox()
        Me.imgUNIT = New System.Windows.Forms.PictureBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.imgLOAD = New System.Windows.Forms.PictureBox()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me.imgCOULEURS = New System.Windows.Forms.PictureBox()
        Me.imgMINI = New System.Windows.Forms.PictureBox()
        Me.imgMAXI = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.chk_PA_Aile = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_AxeAile = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_AxePou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_Bou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_Epure = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_Pla = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_PlanD = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_PlanG = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_PlanJ = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_Pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_Used = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_dimAILE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_nu = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_nuAILE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_xg = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_xl = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk_PA_yg = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.frmPA = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lblPA_Lignes = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblPA_Plans = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblPA_Textes = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTitreDessin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.frm_Elev_Masquer.SuspendLayout()
        Me.frmELEV_WLD.SuspendLayout()
        Me.frmElev_Bou.SuspendLayout()
        Me._frmPA_0.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._frmPA_1.SuspendLayout()
        Me.frmPLAT_WLD.SuspendLayout()
        Me.frm_PLAT_bou.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me._frmPA_2.SuspendLayout()
        Me.frmPERS_WLD.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.frmDivers_Notas.SuspendLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Aile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_AxeAile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_AxePou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Bou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Epure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Pla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_PlanD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_PlanG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_PlanJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Pou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_Used, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_dimAILE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_nu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_nuAILE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_xg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_xl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_PA_yg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmPA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPA_Lignes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPA_Plans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPA_Textes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAffPointAccroch
        '
        Me.chkAffPointAccroch.BackColor = System.Drawing.Color.Transparent
        Me.chkAffPointAccroch.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAffPointAccroch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAffPointAccroch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAffPointAccroch.Location = New System.Drawing.Point(8, 47)
        Me.chkAffPointAccroch.Name = "chkAffPointAccroch"
        Me.chkAffPointAccroch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAffPointAccroch.Size = New System.Drawing.Size(173, 24)
        Me.chkAffPointAccroch.TabIndex = 77
        Me.chkAffPointAccroch.Text = "Points d'accrochage"
        Me.ToolTip1.SetToolTip(Me.chkAffPointAccroch, "raccourci=N")
        Me.chkAffPointAccroch.UseVisualStyleBackColor = False
        '
        'lbl_Elev_Msk_D
        '
        Me.lbl_Elev_Msk_D.AutoSize = True
        Me.lbl_Elev_Msk_D.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Msk_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Msk_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Msk_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Msk_D.Location = New System.Drawing.Point(120, 37)
        Me.lbl_Elev_Msk_D.Name = "lbl_Elev_Msk_D"
        Me.lbl_Elev_Msk_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Msk_D.Size = New System.Drawing.Size(119, 14)
        Me.lbl_Elev_Msk_D.TabIndex = 105
        Me.lbl_Elev_Msk_D.Text = "#-802#''initiale de droite"
        Me.ToolTip1.SetToolTip(Me.lbl_Elev_Msk_D, "#-676#''droite")
        '
        'lbl_Elev_Msk_G
        '
        Me.lbl_Elev_Msk_G.AutoSize = True
        Me.lbl_Elev_Msk_G.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Msk_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Msk_G.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Msk_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Msk_G.Location = New System.Drawing.Point(92, 37)
        Me.lbl_Elev_Msk_G.Name = "lbl_Elev_Msk_G"
        Me.lbl_Elev_Msk_G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Msk_G.Size = New System.Drawing.Size(128, 14)
        Me.lbl_Elev_Msk_G.TabIndex = 104
        Me.lbl_Elev_Msk_G.Text = "#-801#''initiale de gauche"
        Me.ToolTip1.SetToolTip(Me.lbl_Elev_Msk_G, "#-675#''gauche")
        '
        '_chk_PA_xl_0
        '
        Me._chk_PA_xl_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xl.SetIndex(Me._chk_PA_xl_0, CType(0, Short))
        Me._chk_PA_xl_0.Location = New System.Drawing.Point(98, 120)
        Me._chk_PA_xl_0.Name = "_chk_PA_xl_0"
        Me._chk_PA_xl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xl_0.Size = New System.Drawing.Size(45, 22)
        Me._chk_PA_xl_0.TabIndex = 23
        Me._chk_PA_xl_0.Text = "XL"
        Me.ToolTip1.SetToolTip(Me._chk_PA_xl_0, "Abscisse locale")
        Me._chk_PA_xl_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_Pla_0
        '
        Me._chk_PA_Pla_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pla_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pla_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pla_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pla.SetIndex(Me._chk_PA_Pla_0, CType(0, Short))
        Me._chk_PA_Pla_0.Location = New System.Drawing.Point(7, 140)
        Me._chk_PA_Pla_0.Name = "_chk_PA_Pla_0"
        Me._chk_PA_Pla_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pla_0.Size = New System.Drawing.Size(73, 16)
        Me._chk_PA_Pla_0.TabIndex = 16
        Me._chk_PA_Pla_0.Text = "Platines"
        Me.ToolTip1.SetToolTip(Me._chk_PA_Pla_0, "Dessus&dessous platines")
        Me._chk_PA_Pla_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanD_0
        '
        Me._chk_PA_PlanD_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanD_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanD.SetIndex(Me._chk_PA_PlanD_0, CType(0, Short))
        Me._chk_PA_PlanD_0.Location = New System.Drawing.Point(98, 32)
        Me._chk_PA_PlanD_0.Name = "_chk_PA_PlanD_0"
        Me._chk_PA_PlanD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanD_0.Size = New System.Drawing.Size(43, 18)
        Me._chk_PA_PlanD_0.TabIndex = 11
        Me._chk_PA_PlanD_0.Text = "D"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanD_0, "Plan Platine Droite")
        Me._chk_PA_PlanD_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanG_0
        '
        Me._chk_PA_PlanG_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanG_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanG.SetIndex(Me._chk_PA_PlanG_0, CType(0, Short))
        Me._chk_PA_PlanG_0.Location = New System.Drawing.Point(16, 32)
        Me._chk_PA_PlanG_0.Name = "_chk_PA_PlanG_0"
        Me._chk_PA_PlanG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanG_0.Size = New System.Drawing.Size(42, 18)
        Me._chk_PA_PlanG_0.TabIndex = 10
        Me._chk_PA_PlanG_0.Text = "G"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanG_0, "Plan Platine Gauche")
        Me._chk_PA_PlanG_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanJ_0
        '
        Me._chk_PA_PlanJ_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanJ_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanJ_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanJ_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanJ.SetIndex(Me._chk_PA_PlanJ_0, CType(0, Short))
        Me._chk_PA_PlanJ_0.Location = New System.Drawing.Point(60, 32)
        Me._chk_PA_PlanJ_0.Name = "_chk_PA_PlanJ_0"
        Me._chk_PA_PlanJ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanJ_0.Size = New System.Drawing.Size(34, 18)
        Me._chk_PA_PlanJ_0.TabIndex = 8
        Me._chk_PA_PlanJ_0.Text = "J"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanJ_0, "Plan du joint")
        Me._chk_PA_PlanJ_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanJ_1
        '
        Me._chk_PA_PlanJ_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanJ_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanJ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanJ_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanJ.SetIndex(Me._chk_PA_PlanJ_1, CType(1, Short))
        Me._chk_PA_PlanJ_1.Location = New System.Drawing.Point(71, 32)
        Me._chk_PA_PlanJ_1.Name = "_chk_PA_PlanJ_1"
        Me._chk_PA_PlanJ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanJ_1.Size = New System.Drawing.Size(33, 21)
        Me._chk_PA_PlanJ_1.TabIndex = 43
        Me._chk_PA_PlanJ_1.Text = "J"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanJ_1, "Plan du joint")
        Me._chk_PA_PlanJ_1.UseVisualStyleBackColor = False
        Me._chk_PA_PlanJ_1.Visible = False
        '
        '_chk_PA_PlanG_1
        '
        Me._chk_PA_PlanG_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanG_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanG.SetIndex(Me._chk_PA_PlanG_1, CType(1, Short))
        Me._chk_PA_PlanG_1.Location = New System.Drawing.Point(7, 32)
        Me._chk_PA_PlanG_1.Name = "_chk_PA_PlanG_1"
        Me._chk_PA_PlanG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanG_1.Size = New System.Drawing.Size(41, 21)
        Me._chk_PA_PlanG_1.TabIndex = 42
        Me._chk_PA_PlanG_1.Text = "G"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanG_1, "Plan Platine Gauche")
        Me._chk_PA_PlanG_1.UseVisualStyleBackColor = False
        Me._chk_PA_PlanG_1.Visible = False
        '
        '_chk_PA_PlanD_1
        '
        Me._chk_PA_PlanD_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanD_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanD_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanD_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanD.SetIndex(Me._chk_PA_PlanD_1, CType(1, Short))
        Me._chk_PA_PlanD_1.Location = New System.Drawing.Point(120, 32)
        Me._chk_PA_PlanD_1.Name = "_chk_PA_PlanD_1"
        Me._chk_PA_PlanD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanD_1.Size = New System.Drawing.Size(37, 21)
        Me._chk_PA_PlanD_1.TabIndex = 41
        Me._chk_PA_PlanD_1.Text = "D"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanD_1, "Plan Platine Droite")
        Me._chk_PA_PlanD_1.UseVisualStyleBackColor = False
        Me._chk_PA_PlanD_1.Visible = False
        '
        '_chk_PA_Pla_1
        '
        Me._chk_PA_Pla_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pla_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pla_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pla_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pla.SetIndex(Me._chk_PA_Pla_1, CType(1, Short))
        Me._chk_PA_Pla_1.Location = New System.Drawing.Point(7, 145)
        Me._chk_PA_Pla_1.Name = "_chk_PA_Pla_1"
        Me._chk_PA_Pla_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pla_1.Size = New System.Drawing.Size(89, 22)
        Me._chk_PA_Pla_1.TabIndex = 37
        Me._chk_PA_Pla_1.Text = "Platines"
        Me.ToolTip1.SetToolTip(Me._chk_PA_Pla_1, "Dessus&dessous platines")
        Me._chk_PA_Pla_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_xl_1
        '
        Me._chk_PA_xl_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xl.SetIndex(Me._chk_PA_xl_1, CType(1, Short))
        Me._chk_PA_xl_1.Location = New System.Drawing.Point(120, 131)
        Me._chk_PA_xl_1.Name = "_chk_PA_xl_1"
        Me._chk_PA_xl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xl_1.Size = New System.Drawing.Size(45, 18)
        Me._chk_PA_xl_1.TabIndex = 31
        Me._chk_PA_xl_1.Text = "XL"
        Me.ToolTip1.SetToolTip(Me._chk_PA_xl_1, "Abscisse locale")
        Me._chk_PA_xl_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanJ_2
        '
        Me._chk_PA_PlanJ_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanJ_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanJ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanJ_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanJ.SetIndex(Me._chk_PA_PlanJ_2, CType(2, Short))
        Me._chk_PA_PlanJ_2.Location = New System.Drawing.Point(70, 34)
        Me._chk_PA_PlanJ_2.Name = "_chk_PA_PlanJ_2"
        Me._chk_PA_PlanJ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanJ_2.Size = New System.Drawing.Size(33, 17)
        Me._chk_PA_PlanJ_2.TabIndex = 60
        Me._chk_PA_PlanJ_2.Text = "J"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanJ_2, "Plan du joint")
        Me._chk_PA_PlanJ_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanG_2
        '
        Me._chk_PA_PlanG_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanG_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanG_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanG.SetIndex(Me._chk_PA_PlanG_2, CType(2, Short))
        Me._chk_PA_PlanG_2.Location = New System.Drawing.Point(16, 32)
        Me._chk_PA_PlanG_2.Name = "_chk_PA_PlanG_2"
        Me._chk_PA_PlanG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanG_2.Size = New System.Drawing.Size(34, 21)
        Me._chk_PA_PlanG_2.TabIndex = 59
        Me._chk_PA_PlanG_2.Text = "G"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanG_2, "Plan Platine Gauche")
        Me._chk_PA_PlanG_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_PlanD_2
        '
        Me._chk_PA_PlanD_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_PlanD_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_PlanD_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_PlanD_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_PlanD.SetIndex(Me._chk_PA_PlanD_2, CType(2, Short))
        Me._chk_PA_PlanD_2.Location = New System.Drawing.Point(120, 32)
        Me._chk_PA_PlanD_2.Name = "_chk_PA_PlanD_2"
        Me._chk_PA_PlanD_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_PlanD_2.Size = New System.Drawing.Size(37, 21)
        Me._chk_PA_PlanD_2.TabIndex = 58
        Me._chk_PA_PlanD_2.Text = "D"
        Me.ToolTip1.SetToolTip(Me._chk_PA_PlanD_2, "Plan Platine Droite")
        Me._chk_PA_PlanD_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_Pla_2
        '
        Me._chk_PA_Pla_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pla_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pla_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pla_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pla.SetIndex(Me._chk_PA_Pla_2, CType(2, Short))
        Me._chk_PA_Pla_2.Location = New System.Drawing.Point(8, 137)
        Me._chk_PA_Pla_2.Name = "_chk_PA_Pla_2"
        Me._chk_PA_Pla_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pla_2.Size = New System.Drawing.Size(97, 23)
        Me._chk_PA_Pla_2.TabIndex = 54
        Me._chk_PA_Pla_2.Text = "Platines"
        Me.ToolTip1.SetToolTip(Me._chk_PA_Pla_2, "Dessus&dessous platines")
        Me._chk_PA_Pla_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_xl_2
        '
        Me._chk_PA_xl_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xl.SetIndex(Me._chk_PA_xl_2, CType(2, Short))
        Me._chk_PA_xl_2.Location = New System.Drawing.Point(120, 123)
        Me._chk_PA_xl_2.Name = "_chk_PA_xl_2"
        Me._chk_PA_xl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xl_2.Size = New System.Drawing.Size(49, 14)
        Me._chk_PA_xl_2.TabIndex = 48
        Me._chk_PA_xl_2.Text = "XL"
        Me.ToolTip1.SetToolTip(Me._chk_PA_xl_2, "Abscisse locale")
        Me._chk_PA_xl_2.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 40)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 4
        Me.SSTab1.Size = New System.Drawing.Size(475, 304)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.chkAffPointAccroch)
        Me._SSTab1_TabPage0.Controls.Add(Me.chk_NoErrPouG)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(467, 278)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Général"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'chk_NoErrPouG
        '
        Me.chk_NoErrPouG.BackColor = System.Drawing.Color.Transparent
        Me.chk_NoErrPouG.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NoErrPouG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NoErrPouG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NoErrPouG.Location = New System.Drawing.Point(228, 47)
        Me.chk_NoErrPouG.Name = "chk_NoErrPouG"
        Me.chk_NoErrPouG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NoErrPouG.Size = New System.Drawing.Size(236, 33)
        Me.chk_NoErrPouG.TabIndex = 118
        Me.chk_NoErrPouG.Text = "Ne pas afficher les erreurs de la poutre gauche"
        Me.chk_NoErrPouG.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.frm_Elev_Masquer)
        Me._SSTab1_TabPage1.Controls.Add(Me.frmELEV_WLD)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_Elev_NomProf)
        Me._SSTab1_TabPage1.Controls.Add(Me.frmElev_Bou)
        Me._SSTab1_TabPage1.Controls.Add(Me._frmPA_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkElev_Epure)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkElev_PouAxe)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkElev_TraitCoupe)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(467, 278)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Elévation"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'frm_Elev_Masquer
        '
        Me.frm_Elev_Masquer.BackColor = System.Drawing.Color.Transparent
        Me.frm_Elev_Masquer.Controls.Add(Me.lblALL_frm_Elev_Masquer)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskWLDd)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskWLDg)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskPOUg)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskPOUd)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskPLAg)
        Me.frm_Elev_Masquer.Controls.Add(Me.chkElev_mskPLAd)
        Me.frm_Elev_Masquer.Controls.Add(Me.lbl_Elev_Msk_D)
        Me.frm_Elev_Masquer.Controls.Add(Me.lbl_Elev_Msk_G)
        Me.frm_Elev_Masquer.Controls.Add(Me.lbl_Elev_Msk_WLD)
        Me.frm_Elev_Masquer.Controls.Add(Me.lbl_Elev_Msk_PLA)
        Me.frm_Elev_Masquer.Controls.Add(Me.lbl_Elev_Msk_POU)
        Me.frm_Elev_Masquer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_Elev_Masquer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_Elev_Masquer.Location = New System.Drawing.Point(124, 4)
        Me.frm_Elev_Masquer.Name = "frm_Elev_Masquer"
        Me.frm_Elev_Masquer.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_Elev_Masquer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_Elev_Masquer.Size = New System.Drawing.Size(153, 104)
        Me.frm_Elev_Masquer.TabIndex = 94
        Me.frm_Elev_Masquer.TabStop = False
        Me.frm_Elev_Masquer.Text = "#-435#''Masquer"
        '
        'lblALL_frm_Elev_Masquer
        '
        Me.lblALL_frm_Elev_Masquer.AutoSize = True
        Me.lblALL_frm_Elev_Masquer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALL_frm_Elev_Masquer.Location = New System.Drawing.Point(8, 18)
        Me.lblALL_frm_Elev_Masquer.Name = "lblALL_frm_Elev_Masquer"
        Me.lblALL_frm_Elev_Masquer.Size = New System.Drawing.Size(55, 14)
        Me.lblALL_frm_Elev_Masquer.TabIndex = 106
        Me.lblALL_frm_Elev_Masquer.Text = "Tout/Rien"
        '
        'chkElev_mskWLDd
        '
        Me.chkElev_mskWLDd.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskWLDd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskWLDd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskWLDd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskWLDd.Location = New System.Drawing.Point(120, 85)
        Me.chkElev_mskWLDd.Name = "chkElev_mskWLDd"
        Me.chkElev_mskWLDd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskWLDd.Size = New System.Drawing.Size(14, 13)
        Me.chkElev_mskWLDd.TabIndex = 103
        Me.chkElev_mskWLDd.UseVisualStyleBackColor = False
        '
        'chkElev_mskWLDg
        '
        Me.chkElev_mskWLDg.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskWLDg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskWLDg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskWLDg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskWLDg.Location = New System.Drawing.Point(104, 85)
        Me.chkElev_mskWLDg.Name = "chkElev_mskWLDg"
        Me.chkElev_mskWLDg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskWLDg.Size = New System.Drawing.Size(14, 13)
        Me.chkElev_mskWLDg.TabIndex = 102
        Me.chkElev_mskWLDg.UseVisualStyleBackColor = False
        '
        'chkElev_mskPOUg
        '
        Me.chkElev_mskPOUg.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPOUg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPOUg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPOUg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPOUg.Location = New System.Drawing.Point(104, 53)
        Me.chkElev_mskPOUg.Name = "chkElev_mskPOUg"
        Me.chkElev_mskPOUg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPOUg.Size = New System.Drawing.Size(14, 13)
        Me.chkElev_mskPOUg.TabIndex = 101
        Me.chkElev_mskPOUg.UseVisualStyleBackColor = False
        '
        'chkElev_mskPOUd
        '
        Me.chkElev_mskPOUd.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPOUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPOUd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPOUd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPOUd.Location = New System.Drawing.Point(120, 53)
        Me.chkElev_mskPOUd.Name = "chkElev_mskPOUd"
        Me.chkElev_mskPOUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPOUd.Size = New System.Drawing.Size(14, 13)
        Me.chkElev_mskPOUd.TabIndex = 100
        Me.chkElev_mskPOUd.UseVisualStyleBackColor = False
        '
        'chkElev_mskPLAg
        '
        Me.chkElev_mskPLAg.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPLAg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPLAg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPLAg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPLAg.Location = New System.Drawing.Point(104, 69)
        Me.chkElev_mskPLAg.Name = "chkElev_mskPLAg"
        Me.chkElev_mskPLAg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPLAg.Size = New System.Drawing.Size(14, 13)
        Me.chkElev_mskPLAg.TabIndex = 99
        Me.chkElev_mskPLAg.UseVisualStyleBackColor = False
        '
        'chkElev_mskPLAd
        '
        Me.chkElev_mskPLAd.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPLAd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPLAd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPLAd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPLAd.Location = New System.Drawing.Point(120, 69)
        Me.chkElev_mskPLAd.Name = "chkElev_mskPLAd"
        Me.chkElev_mskPLAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPLAd.Size = New System.Drawing.Size(14, 17)
        Me.chkElev_mskPLAd.TabIndex = 98
        Me.chkElev_mskPLAd.UseVisualStyleBackColor = False
        '
        'lbl_Elev_Msk_WLD
        '
        Me.lbl_Elev_Msk_WLD.AutoSize = True
        Me.lbl_Elev_Msk_WLD.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Msk_WLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Msk_WLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Msk_WLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Msk_WLD.Location = New System.Drawing.Point(8, 85)
        Me.lbl_Elev_Msk_WLD.Name = "lbl_Elev_Msk_WLD"
        Me.lbl_Elev_Msk_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Msk_WLD.Size = New System.Drawing.Size(91, 14)
        Me.lbl_Elev_Msk_WLD.TabIndex = 97
        Me.lbl_Elev_Msk_WLD.Text = "#-757#''soudures"
        '
        'lbl_Elev_Msk_PLA
        '
        Me.lbl_Elev_Msk_PLA.AutoSize = True
        Me.lbl_Elev_Msk_PLA.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Msk_PLA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Msk_PLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Msk_PLA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Msk_PLA.Location = New System.Drawing.Point(8, 69)
        Me.lbl_Elev_Msk_PLA.Name = "lbl_Elev_Msk_PLA"
        Me.lbl_Elev_Msk_PLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Msk_PLA.Size = New System.Drawing.Size(59, 14)
        Me.lbl_Elev_Msk_PLA.TabIndex = 96
        Me.lbl_Elev_Msk_PLA.Text = "#-657#''Pla"
        '
        'lbl_Elev_Msk_POU
        '
        Me.lbl_Elev_Msk_POU.AutoSize = True
        Me.lbl_Elev_Msk_POU.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Msk_POU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Msk_POU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Msk_POU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Msk_POU.Location = New System.Drawing.Point(8, 53)
        Me.lbl_Elev_Msk_POU.Name = "lbl_Elev_Msk_POU"
        Me.lbl_Elev_Msk_POU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Msk_POU.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Elev_Msk_POU.TabIndex = 95
        Me.lbl_Elev_Msk_POU.Text = "#-453#''pou"
        '
        'frmELEV_WLD
        '
        Me.frmELEV_WLD.BackColor = System.Drawing.Color.Transparent
        Me.frmELEV_WLD.Controls.Add(Me.cmb_Elev_WldS)
        Me.frmELEV_WLD.Controls.Add(Me.cmb_Elev_WldP)
        Me.frmELEV_WLD.Controls.Add(Me.chk_Elev_WldS)
        Me.frmELEV_WLD.Controls.Add(Me.chk_Elev_WldP)
        Me.frmELEV_WLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmELEV_WLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmELEV_WLD.Location = New System.Drawing.Point(8, 200)
        Me.frmELEV_WLD.Name = "frmELEV_WLD"
        Me.frmELEV_WLD.Padding = New System.Windows.Forms.Padding(0)
        Me.frmELEV_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmELEV_WLD.Size = New System.Drawing.Size(273, 65)
        Me.frmELEV_WLD.TabIndex = 84
        Me.frmELEV_WLD.TabStop = False
        Me.frmELEV_WLD.Text = "#-757#''soudures"
        '
        'cmb_Elev_WldS
        '
        Me.cmb_Elev_WldS.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Elev_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Elev_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Elev_WldS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Elev_WldS.Location = New System.Drawing.Point(80, 40)
        Me.cmb_Elev_WldS.Name = "cmb_Elev_WldS"
        Me.cmb_Elev_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Elev_WldS.Size = New System.Drawing.Size(185, 22)
        Me.cmb_Elev_WldS.TabIndex = 91
        Me.cmb_Elev_WldS.Text = "Combo1"
        '
        'cmb_Elev_WldP
        '
        Me.cmb_Elev_WldP.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Elev_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Elev_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Elev_WldP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Elev_WldP.Location = New System.Drawing.Point(80, 16)
        Me.cmb_Elev_WldP.Name = "cmb_Elev_WldP"
        Me.cmb_Elev_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Elev_WldP.Size = New System.Drawing.Size(185, 22)
        Me.cmb_Elev_WldP.TabIndex = 90
        Me.cmb_Elev_WldP.Text = "Combo1"
        '
        'chk_Elev_WldS
        '
        Me.chk_Elev_WldS.BackColor = System.Drawing.Color.Transparent
        Me.chk_Elev_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Elev_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Elev_WldS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Elev_WldS.Location = New System.Drawing.Point(3, 40)
        Me.chk_Elev_WldS.Name = "chk_Elev_WldS"
        Me.chk_Elev_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Elev_WldS.Size = New System.Drawing.Size(49, 22)
        Me.chk_Elev_WldS.TabIndex = 87
        Me.chk_Elev_WldS.Text = "Ame"
        Me.chk_Elev_WldS.UseVisualStyleBackColor = False
        '
        'chk_Elev_WldP
        '
        Me.chk_Elev_WldP.BackColor = System.Drawing.Color.Transparent
        Me.chk_Elev_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Elev_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Elev_WldP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Elev_WldP.Location = New System.Drawing.Point(3, 16)
        Me.chk_Elev_WldP.Name = "chk_Elev_WldP"
        Me.chk_Elev_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Elev_WldP.Size = New System.Drawing.Size(65, 18)
        Me.chk_Elev_WldP.TabIndex = 86
        Me.chk_Elev_WldP.Text = "Ailes"
        Me.chk_Elev_WldP.UseVisualStyleBackColor = False
        '
        'chg_Elev_NomProf
        '
        Me.chg_Elev_NomProf.BackColor = System.Drawing.Color.Transparent
        Me.chg_Elev_NomProf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Elev_NomProf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Elev_NomProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Elev_NomProf.Location = New System.Drawing.Point(8, 76)
        Me.chg_Elev_NomProf.Name = "chg_Elev_NomProf"
        Me.chg_Elev_NomProf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Elev_NomProf.Size = New System.Drawing.Size(113, 18)
        Me.chg_Elev_NomProf.TabIndex = 78
        Me.chg_Elev_NomProf.Text = "Nom profilés"
        Me.chg_Elev_NomProf.UseVisualStyleBackColor = False
        '
        'frmElev_Bou
        '
        Me.frmElev_Bou.BackColor = System.Drawing.Color.Transparent
        Me.frmElev_Bou.Controls.Add(Me.cmb_Elev_Bou2TXT)
        Me.frmElev_Bou.Controls.Add(Me.cmb_Elev_Bou1TXT)
        Me.frmElev_Bou.Controls.Add(Me.chkElevBou_Cotations)
        Me.frmElev_Bou.Controls.Add(Me.chkElevBou_Axes)
        Me.frmElev_Bou.Controls.Add(Me.chkElevBou_Trous)
        Me.frmElev_Bou.Controls.Add(Me.lbl_Elev_Bou2TXT)
        Me.frmElev_Bou.Controls.Add(Me.lbl_Elev_Bou1TXT)
        Me.frmElev_Bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmElev_Bou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmElev_Bou.Location = New System.Drawing.Point(7, 105)
        Me.frmElev_Bou.Name = "frmElev_Bou"
        Me.frmElev_Bou.Padding = New System.Windows.Forms.Padding(0)
        Me.frmElev_Bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmElev_Bou.Size = New System.Drawing.Size(273, 97)
        Me.frmElev_Bou.TabIndex = 24
        Me.frmElev_Bou.TabStop = False
        Me.frmElev_Bou.Text = "#-613#''bou"
        '
        'cmb_Elev_Bou2TXT
        '
        Me.cmb_Elev_Bou2TXT.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Elev_Bou2TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Elev_Bou2TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Elev_Bou2TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Elev_Bou2TXT.Location = New System.Drawing.Point(96, 40)
        Me.cmb_Elev_Bou2TXT.Name = "cmb_Elev_Bou2TXT"
        Me.cmb_Elev_Bou2TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Elev_Bou2TXT.Size = New System.Drawing.Size(169, 22)
        Me.cmb_Elev_Bou2TXT.TabIndex = 108
        Me.cmb_Elev_Bou2TXT.Text = "Combo1"
        '
        'cmb_Elev_Bou1TXT
        '
        Me.cmb_Elev_Bou1TXT.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Elev_Bou1TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Elev_Bou1TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Elev_Bou1TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Elev_Bou1TXT.Location = New System.Drawing.Point(96, 16)
        Me.cmb_Elev_Bou1TXT.Name = "cmb_Elev_Bou1TXT"
        Me.cmb_Elev_Bou1TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Elev_Bou1TXT.Size = New System.Drawing.Size(169, 22)
        Me.cmb_Elev_Bou1TXT.TabIndex = 106
        Me.cmb_Elev_Bou1TXT.Text = "Combo1"
        '
        'chkElevBou_Cotations
        '
        Me.chkElevBou_Cotations.BackColor = System.Drawing.Color.Transparent
        Me.chkElevBou_Cotations.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElevBou_Cotations.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElevBou_Cotations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElevBou_Cotations.Location = New System.Drawing.Point(11, 71)
        Me.chkElevBou_Cotations.Name = "chkElevBou_Cotations"
        Me.chkElevBou_Cotations.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElevBou_Cotations.Size = New System.Drawing.Size(90, 18)
        Me.chkElevBou_Cotations.TabIndex = 28
        Me.chkElevBou_Cotations.Text = "#-447#''cot"
        Me.chkElevBou_Cotations.UseVisualStyleBackColor = False
        '
        'chkElevBou_Axes
        '
        Me.chkElevBou_Axes.BackColor = System.Drawing.Color.Transparent
        Me.chkElevBou_Axes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElevBou_Axes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElevBou_Axes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElevBou_Axes.Location = New System.Drawing.Point(101, 71)
        Me.chkElevBou_Axes.Name = "chkElevBou_Axes"
        Me.chkElevBou_Axes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElevBou_Axes.Size = New System.Drawing.Size(87, 18)
        Me.chkElevBou_Axes.TabIndex = 27
        Me.chkElevBou_Axes.Text = "#-125#''Axe"
        Me.chkElevBou_Axes.UseVisualStyleBackColor = False
        '
        'chkElevBou_Trous
        '
        Me.chkElevBou_Trous.BackColor = System.Drawing.Color.Transparent
        Me.chkElevBou_Trous.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElevBou_Trous.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElevBou_Trous.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElevBou_Trous.Location = New System.Drawing.Point(208, 71)
        Me.chkElevBou_Trous.Name = "chkElevBou_Trous"
        Me.chkElevBou_Trous.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElevBou_Trous.Size = New System.Drawing.Size(57, 18)
        Me.chkElevBou_Trous.TabIndex = 26
        Me.chkElevBou_Trous.Text = "Trous"
        Me.chkElevBou_Trous.UseVisualStyleBackColor = False
        '
        'lbl_Elev_Bou2TXT
        '
        Me.lbl_Elev_Bou2TXT.AutoSize = True
        Me.lbl_Elev_Bou2TXT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Bou2TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Bou2TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Bou2TXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Bou2TXT.Location = New System.Drawing.Point(8, 40)
        Me.lbl_Elev_Bou2TXT.Name = "lbl_Elev_Bou2TXT"
        Me.lbl_Elev_Bou2TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Bou2TXT.Size = New System.Drawing.Size(51, 14)
        Me.lbl_Elev_Bou2TXT.TabIndex = 107
        Me.lbl_Elev_Bou2TXT.Text = "Textes G"
        '
        'lbl_Elev_Bou1TXT
        '
        Me.lbl_Elev_Bou1TXT.AutoSize = True
        Me.lbl_Elev_Bou1TXT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Elev_Bou1TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Elev_Bou1TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Elev_Bou1TXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Elev_Bou1TXT.Location = New System.Drawing.Point(8, 16)
        Me.lbl_Elev_Bou1TXT.Name = "lbl_Elev_Bou1TXT"
        Me.lbl_Elev_Bou1TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Elev_Bou1TXT.Size = New System.Drawing.Size(50, 14)
        Me.lbl_Elev_Bou1TXT.TabIndex = 25
        Me.lbl_Elev_Bou1TXT.Text = "Textes D"
        '
        '_frmPA_0
        '
        Me._frmPA_0.BackColor = System.Drawing.Color.Transparent
        Me._frmPA_0.Controls.Add(Me._chk_PA_Pou_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_dimAILE_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_Used_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_nuAILE_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_xl_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_yg_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_xg_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_nu_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_Epure_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_Bou_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_Pla_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_AxePou_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_AxeAile_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_Aile_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_PlanD_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_PlanG_0)
        Me._frmPA_0.Controls.Add(Me._chk_PA_PlanJ_0)
        Me._frmPA_0.Controls.Add(Me._lblPA_Textes_0)
        Me._frmPA_0.Controls.Add(Me._lblPA_Lignes_0)
        Me._frmPA_0.Controls.Add(Me._lblPA_Plans_0)
        Me._frmPA_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPA_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPA.SetIndex(Me._frmPA_0, CType(0, Short))
        Me._frmPA_0.Location = New System.Drawing.Point(279, 17)
        Me._frmPA_0.Name = "_frmPA_0"
        Me._frmPA_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmPA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmPA_0.Size = New System.Drawing.Size(185, 248)
        Me._frmPA_0.TabIndex = 7
        Me._frmPA_0.TabStop = False
        Me._frmPA_0.Text = "Accrochages"
        '
        '_chk_PA_Pou_0
        '
        Me._chk_PA_Pou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pou.SetIndex(Me._chk_PA_Pou_0, CType(0, Short))
        Me._chk_PA_Pou_0.Location = New System.Drawing.Point(8, 104)
        Me._chk_PA_Pou_0.Name = "_chk_PA_Pou_0"
        Me._chk_PA_Pou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pou_0.Size = New System.Drawing.Size(73, 19)
        Me._chk_PA_Pou_0.TabIndex = 115
        Me._chk_PA_Pou_0.Text = "Poutres"
        Me._chk_PA_Pou_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_dimAILE_0
        '
        Me._chk_PA_dimAILE_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_dimAILE_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_dimAILE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_dimAILE_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_dimAILE.SetIndex(Me._chk_PA_dimAILE_0, CType(0, Short))
        Me._chk_PA_dimAILE_0.Location = New System.Drawing.Point(98, 159)
        Me._chk_PA_dimAILE_0.Name = "_chk_PA_dimAILE_0"
        Me._chk_PA_dimAILE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_dimAILE_0.Size = New System.Drawing.Size(86, 18)
        Me._chk_PA_dimAILE_0.TabIndex = 70
        Me._chk_PA_dimAILE_0.Text = "Dim Ailes"
        Me._chk_PA_dimAILE_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_Used_0
        '
        Me._chk_PA_Used_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Used_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Used_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Used_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Used.SetIndex(Me._chk_PA_Used_0, CType(0, Short))
        Me._chk_PA_Used_0.Location = New System.Drawing.Point(6, 196)
        Me._chk_PA_Used_0.Name = "_chk_PA_Used_0"
        Me._chk_PA_Used_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Used_0.Size = New System.Drawing.Size(101, 21)
        Me._chk_PA_Used_0.TabIndex = 67
        Me._chk_PA_Used_0.Text = "Points utilisés"
        Me._chk_PA_Used_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_nuAILE_0
        '
        Me._chk_PA_nuAILE_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nuAILE_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nuAILE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nuAILE_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nuAILE.SetIndex(Me._chk_PA_nuAILE_0, CType(0, Short))
        Me._chk_PA_nuAILE_0.Location = New System.Drawing.Point(98, 140)
        Me._chk_PA_nuAILE_0.Name = "_chk_PA_nuAILE_0"
        Me._chk_PA_nuAILE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nuAILE_0.Size = New System.Drawing.Size(84, 18)
        Me._chk_PA_nuAILE_0.TabIndex = 64
        Me._chk_PA_nuAILE_0.Text = "Num Ailes"
        Me._chk_PA_nuAILE_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_yg_0
        '
        Me._chk_PA_yg_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_yg_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_yg_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_yg_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_yg.SetIndex(Me._chk_PA_yg_0, CType(0, Short))
        Me._chk_PA_yg_0.Location = New System.Drawing.Point(98, 104)
        Me._chk_PA_yg_0.Name = "_chk_PA_yg_0"
        Me._chk_PA_yg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_yg_0.Size = New System.Drawing.Size(49, 19)
        Me._chk_PA_yg_0.TabIndex = 22
        Me._chk_PA_yg_0.Text = "YG"
        Me._chk_PA_yg_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_xg_0
        '
        Me._chk_PA_xg_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xg_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xg_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xg_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xg.SetIndex(Me._chk_PA_xg_0, CType(0, Short))
        Me._chk_PA_xg_0.Location = New System.Drawing.Point(98, 88)
        Me._chk_PA_xg_0.Name = "_chk_PA_xg_0"
        Me._chk_PA_xg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xg_0.Size = New System.Drawing.Size(57, 21)
        Me._chk_PA_xg_0.TabIndex = 21
        Me._chk_PA_xg_0.Text = "XG"
        Me._chk_PA_xg_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_nu_0
        '
        Me._chk_PA_nu_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nu_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nu_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nu_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nu.SetIndex(Me._chk_PA_nu_0, CType(0, Short))
        Me._chk_PA_nu_0.Location = New System.Drawing.Point(98, 72)
        Me._chk_PA_nu_0.Name = "_chk_PA_nu_0"
        Me._chk_PA_nu_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nu_0.Size = New System.Drawing.Size(49, 14)
        Me._chk_PA_nu_0.TabIndex = 20
        Me._chk_PA_nu_0.Text = "N°"
        Me._chk_PA_nu_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_Epure_0
        '
        Me._chk_PA_Epure_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Epure_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Epure_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Epure_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Epure.SetIndex(Me._chk_PA_Epure_0, CType(0, Short))
        Me._chk_PA_Epure_0.Location = New System.Drawing.Point(6, 176)
        Me._chk_PA_Epure_0.Name = "_chk_PA_Epure_0"
        Me._chk_PA_Epure_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Epure_0.Size = New System.Drawing.Size(81, 22)
        Me._chk_PA_Epure_0.TabIndex = 18
        Me._chk_PA_Epure_0.Text = "Epures"
        Me._chk_PA_Epure_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_Bou_0
        '
        Me._chk_PA_Bou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Bou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Bou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Bou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Bou.SetIndex(Me._chk_PA_Bou_0, CType(0, Short))
        Me._chk_PA_Bou_0.Location = New System.Drawing.Point(6, 159)
        Me._chk_PA_Bou_0.Name = "_chk_PA_Bou_0"
        Me._chk_PA_Bou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Bou_0.Size = New System.Drawing.Size(73, 16)
        Me._chk_PA_Bou_0.TabIndex = 17
        Me._chk_PA_Bou_0.Text = "Boulons"
        Me._chk_PA_Bou_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxePou_0
        '
        Me._chk_PA_AxePou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxePou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxePou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxePou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxePou.SetIndex(Me._chk_PA_AxePou_0, CType(0, Short))
        Me._chk_PA_AxePou_0.Location = New System.Drawing.Point(7, 120)
        Me._chk_PA_AxePou_0.Name = "_chk_PA_AxePou_0"
        Me._chk_PA_AxePou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxePou_0.Size = New System.Drawing.Size(97, 22)
        Me._chk_PA_AxePou_0.TabIndex = 14
        Me._chk_PA_AxePou_0.Text = "Axes Poutres"
        Me._chk_PA_AxePou_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxeAile_0
        '
        Me._chk_PA_AxeAile_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxeAile_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxeAile_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxeAile_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxeAile.SetIndex(Me._chk_PA_AxeAile_0, CType(0, Short))
        Me._chk_PA_AxeAile_0.Location = New System.Drawing.Point(8, 83)
        Me._chk_PA_AxeAile_0.Name = "_chk_PA_AxeAile_0"
        Me._chk_PA_AxeAile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxeAile_0.Size = New System.Drawing.Size(81, 26)
        Me._chk_PA_AxeAile_0.TabIndex = 13
        Me._chk_PA_AxeAile_0.Text = "Axes Ailes"
        Me._chk_PA_AxeAile_0.UseVisualStyleBackColor = False
        '
        '_chk_PA_Aile_0
        '
        Me._chk_PA_Aile_0.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Aile_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Aile_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Aile_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Aile.SetIndex(Me._chk_PA_Aile_0, CType(0, Short))
        Me._chk_PA_Aile_0.Location = New System.Drawing.Point(8, 69)
        Me._chk_PA_Aile_0.Name = "_chk_PA_Aile_0"
        Me._chk_PA_Aile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Aile_0.Size = New System.Drawing.Size(57, 17)
        Me._chk_PA_Aile_0.TabIndex = 12
        Me._chk_PA_Aile_0.Text = "Ailes"
        Me._chk_PA_Aile_0.UseVisualStyleBackColor = False
        '
        '_lblPA_Textes_0
        '
        Me._lblPA_Textes_0.AutoSize = True
        Me._lblPA_Textes_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Textes_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Textes_0.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Textes_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Textes.SetIndex(Me._lblPA_Textes_0, CType(0, Short))
        Me._lblPA_Textes_0.Location = New System.Drawing.Point(98, 56)
        Me._lblPA_Textes_0.Name = "_lblPA_Textes_0"
        Me._lblPA_Textes_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Textes_0.Size = New System.Drawing.Size(45, 14)
        Me._lblPA_Textes_0.TabIndex = 19
        Me._lblPA_Textes_0.Text = "Textes"
        '
        '_lblPA_Lignes_0
        '
        Me._lblPA_Lignes_0.AutoSize = True
        Me._lblPA_Lignes_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Lignes_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Lignes_0.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Lignes_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Lignes.SetIndex(Me._lblPA_Lignes_0, CType(0, Short))
        Me._lblPA_Lignes_0.Location = New System.Drawing.Point(8, 56)
        Me._lblPA_Lignes_0.Name = "_lblPA_Lignes_0"
        Me._lblPA_Lignes_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Lignes_0.Size = New System.Drawing.Size(42, 14)
        Me._lblPA_Lignes_0.TabIndex = 15
        Me._lblPA_Lignes_0.Text = "Points"
        '
        '_lblPA_Plans_0
        '
        Me._lblPA_Plans_0.AutoSize = True
        Me._lblPA_Plans_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Plans_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Plans_0.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Plans_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Plans.SetIndex(Me._lblPA_Plans_0, CType(0, Short))
        Me._lblPA_Plans_0.Location = New System.Drawing.Point(8, 16)
        Me._lblPA_Plans_0.Name = "_lblPA_Plans_0"
        Me._lblPA_Plans_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Plans_0.Size = New System.Drawing.Size(37, 14)
        Me._lblPA_Plans_0.TabIndex = 9
        Me._lblPA_Plans_0.Text = "Plans"
        '
        'chkElev_Epure
        '
        Me.chkElev_Epure.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_Epure.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_Epure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_Epure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_Epure.Location = New System.Drawing.Point(8, 56)
        Me.chkElev_Epure.Name = "chkElev_Epure"
        Me.chkElev_Epure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_Epure.Size = New System.Drawing.Size(105, 18)
        Me.chkElev_Epure.TabIndex = 4
        Me.chkElev_Epure.Text = "Lignes d'épure"
        Me.chkElev_Epure.UseVisualStyleBackColor = False
        '
        'chkElev_PouAxe
        '
        Me.chkElev_PouAxe.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_PouAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_PouAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_PouAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_PouAxe.Location = New System.Drawing.Point(8, 9)
        Me.chkElev_PouAxe.Name = "chkElev_PouAxe"
        Me.chkElev_PouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_PouAxe.Size = New System.Drawing.Size(137, 27)
        Me.chkElev_PouAxe.TabIndex = 2
        Me.chkElev_PouAxe.Text = "Axes poutres"
        Me.chkElev_PouAxe.UseVisualStyleBackColor = False
        '
        'chkElev_TraitCoupe
        '
        Me.chkElev_TraitCoupe.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_TraitCoupe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_TraitCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_TraitCoupe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_TraitCoupe.Location = New System.Drawing.Point(8, 33)
        Me.chkElev_TraitCoupe.Name = "chkElev_TraitCoupe"
        Me.chkElev_TraitCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_TraitCoupe.Size = New System.Drawing.Size(113, 21)
        Me.chkElev_TraitCoupe.TabIndex = 1
        Me.chkElev_TraitCoupe.Text = "Traits de coupes"
        Me.chkElev_TraitCoupe.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPlaCot)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage2.Controls.Add(Me._frmPA_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Pla_DebordSup_Cot)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Pla_DebordInf_Cot)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmPLAT_WLD)
        Me._SSTab1_TabPage2.Controls.Add(Me.frm_PLAT_bou)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(467, 278)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Platines"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'lblPlaCot
        '
        Me.lblPlaCot.AutoSize = True
        Me.lblPlaCot.BackColor = System.Drawing.Color.Transparent
        Me.lblPlaCot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPlaCot.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaCot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlaCot.Location = New System.Drawing.Point(8, 12)
        Me.lblPlaCot.Name = "lblPlaCot"
        Me.lblPlaCot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlaCot.Size = New System.Drawing.Size(98, 14)
        Me.lblPlaCot.TabIndex = 29
        Me.lblPlaCot.Text = "#-447#''cotations"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 14)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Débords"
        '
        '_frmPA_1
        '
        Me._frmPA_1.BackColor = System.Drawing.Color.Transparent
        Me._frmPA_1.Controls.Add(Me._chk_PA_Pou_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_dimAILE_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_Used_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_nuAILE_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_PlanJ_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_PlanG_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_PlanD_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_Aile_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_AxeAile_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_AxePou_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_Pla_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_Bou_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_Epure_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_nu_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_xg_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_yg_1)
        Me._frmPA_1.Controls.Add(Me._chk_PA_xl_1)
        Me._frmPA_1.Controls.Add(Me._lblPA_Plans_1)
        Me._frmPA_1.Controls.Add(Me._lblPA_Lignes_1)
        Me._frmPA_1.Controls.Add(Me._lblPA_Textes_1)
        Me._frmPA_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPA_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPA.SetIndex(Me._frmPA_1, CType(1, Short))
        Me._frmPA_1.Location = New System.Drawing.Point(279, 12)
        Me._frmPA_1.Name = "_frmPA_1"
        Me._frmPA_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmPA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmPA_1.Size = New System.Drawing.Size(185, 241)
        Me._frmPA_1.TabIndex = 30
        Me._frmPA_1.TabStop = False
        Me._frmPA_1.Text = "Accrochages"
        '
        '_chk_PA_Pou_1
        '
        Me._chk_PA_Pou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pou.SetIndex(Me._chk_PA_Pou_1, CType(1, Short))
        Me._chk_PA_Pou_1.Location = New System.Drawing.Point(7, 108)
        Me._chk_PA_Pou_1.Name = "_chk_PA_Pou_1"
        Me._chk_PA_Pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pou_1.Size = New System.Drawing.Size(73, 23)
        Me._chk_PA_Pou_1.TabIndex = 116
        Me._chk_PA_Pou_1.Text = "Poutres"
        Me._chk_PA_Pou_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_dimAILE_1
        '
        Me._chk_PA_dimAILE_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_dimAILE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_dimAILE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_dimAILE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_dimAILE.SetIndex(Me._chk_PA_dimAILE_1, CType(1, Short))
        Me._chk_PA_dimAILE_1.Location = New System.Drawing.Point(73, 167)
        Me._chk_PA_dimAILE_1.Name = "_chk_PA_dimAILE_1"
        Me._chk_PA_dimAILE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_dimAILE_1.Size = New System.Drawing.Size(89, 23)
        Me._chk_PA_dimAILE_1.TabIndex = 69
        Me._chk_PA_dimAILE_1.Text = "Dim Ailes"
        Me._chk_PA_dimAILE_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_Used_1
        '
        Me._chk_PA_Used_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Used_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Used_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Used_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Used.SetIndex(Me._chk_PA_Used_1, CType(1, Short))
        Me._chk_PA_Used_1.Location = New System.Drawing.Point(7, 203)
        Me._chk_PA_Used_1.Name = "_chk_PA_Used_1"
        Me._chk_PA_Used_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Used_1.Size = New System.Drawing.Size(121, 17)
        Me._chk_PA_Used_1.TabIndex = 66
        Me._chk_PA_Used_1.Text = "Points utilisés"
        Me._chk_PA_Used_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_nuAILE_1
        '
        Me._chk_PA_nuAILE_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nuAILE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nuAILE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nuAILE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nuAILE.SetIndex(Me._chk_PA_nuAILE_1, CType(1, Short))
        Me._chk_PA_nuAILE_1.Location = New System.Drawing.Point(73, 149)
        Me._chk_PA_nuAILE_1.Name = "_chk_PA_nuAILE_1"
        Me._chk_PA_nuAILE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nuAILE_1.Size = New System.Drawing.Size(89, 18)
        Me._chk_PA_nuAILE_1.TabIndex = 65
        Me._chk_PA_nuAILE_1.Text = "Num Ailes"
        Me._chk_PA_nuAILE_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_Aile_1
        '
        Me._chk_PA_Aile_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Aile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Aile_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Aile_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Aile.SetIndex(Me._chk_PA_Aile_1, CType(1, Short))
        Me._chk_PA_Aile_1.Location = New System.Drawing.Point(8, 72)
        Me._chk_PA_Aile_1.Name = "_chk_PA_Aile_1"
        Me._chk_PA_Aile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Aile_1.Size = New System.Drawing.Size(68, 23)
        Me._chk_PA_Aile_1.TabIndex = 40
        Me._chk_PA_Aile_1.Text = "Ailes"
        Me._chk_PA_Aile_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxeAile_1
        '
        Me._chk_PA_AxeAile_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxeAile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxeAile_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxeAile_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxeAile.SetIndex(Me._chk_PA_AxeAile_1, CType(1, Short))
        Me._chk_PA_AxeAile_1.Location = New System.Drawing.Point(7, 93)
        Me._chk_PA_AxeAile_1.Name = "_chk_PA_AxeAile_1"
        Me._chk_PA_AxeAile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxeAile_1.Size = New System.Drawing.Size(81, 18)
        Me._chk_PA_AxeAile_1.TabIndex = 39
        Me._chk_PA_AxeAile_1.Text = "Axe Ailes"
        Me._chk_PA_AxeAile_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxePou_1
        '
        Me._chk_PA_AxePou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxePou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxePou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxePou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxePou.SetIndex(Me._chk_PA_AxePou_1, CType(1, Short))
        Me._chk_PA_AxePou_1.Location = New System.Drawing.Point(7, 127)
        Me._chk_PA_AxePou_1.Name = "_chk_PA_AxePou_1"
        Me._chk_PA_AxePou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxePou_1.Size = New System.Drawing.Size(97, 22)
        Me._chk_PA_AxePou_1.TabIndex = 38
        Me._chk_PA_AxePou_1.Text = "Axes Poutres"
        Me._chk_PA_AxePou_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_Bou_1
        '
        Me._chk_PA_Bou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Bou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Bou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Bou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Bou.SetIndex(Me._chk_PA_Bou_1, CType(1, Short))
        Me._chk_PA_Bou_1.Location = New System.Drawing.Point(7, 167)
        Me._chk_PA_Bou_1.Name = "_chk_PA_Bou_1"
        Me._chk_PA_Bou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Bou_1.Size = New System.Drawing.Size(73, 15)
        Me._chk_PA_Bou_1.TabIndex = 36
        Me._chk_PA_Bou_1.Text = "Boulons"
        Me._chk_PA_Bou_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_Epure_1
        '
        Me._chk_PA_Epure_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Epure_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Epure_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Epure_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Epure.SetIndex(Me._chk_PA_Epure_1, CType(1, Short))
        Me._chk_PA_Epure_1.Location = New System.Drawing.Point(7, 183)
        Me._chk_PA_Epure_1.Name = "_chk_PA_Epure_1"
        Me._chk_PA_Epure_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Epure_1.Size = New System.Drawing.Size(81, 18)
        Me._chk_PA_Epure_1.TabIndex = 35
        Me._chk_PA_Epure_1.Text = "Epures"
        Me._chk_PA_Epure_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_nu_1
        '
        Me._chk_PA_nu_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nu_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nu_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nu_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nu.SetIndex(Me._chk_PA_nu_1, CType(1, Short))
        Me._chk_PA_nu_1.Location = New System.Drawing.Point(120, 72)
        Me._chk_PA_nu_1.Name = "_chk_PA_nu_1"
        Me._chk_PA_nu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nu_1.Size = New System.Drawing.Size(49, 23)
        Me._chk_PA_nu_1.TabIndex = 34
        Me._chk_PA_nu_1.Text = "N°"
        Me._chk_PA_nu_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_xg_1
        '
        Me._chk_PA_xg_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xg_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xg_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xg_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xg.SetIndex(Me._chk_PA_xg_1, CType(1, Short))
        Me._chk_PA_xg_1.Location = New System.Drawing.Point(120, 93)
        Me._chk_PA_xg_1.Name = "_chk_PA_xg_1"
        Me._chk_PA_xg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xg_1.Size = New System.Drawing.Size(45, 18)
        Me._chk_PA_xg_1.TabIndex = 33
        Me._chk_PA_xg_1.Text = "XG"
        Me._chk_PA_xg_1.UseVisualStyleBackColor = False
        '
        '_chk_PA_yg_1
        '
        Me._chk_PA_yg_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_yg_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_yg_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_yg_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_yg.SetIndex(Me._chk_PA_yg_1, CType(1, Short))
        Me._chk_PA_yg_1.Location = New System.Drawing.Point(120, 112)
        Me._chk_PA_yg_1.Name = "_chk_PA_yg_1"
        Me._chk_PA_yg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_yg_1.Size = New System.Drawing.Size(49, 19)
        Me._chk_PA_yg_1.TabIndex = 32
        Me._chk_PA_yg_1.Text = "YG"
        Me._chk_PA_yg_1.UseVisualStyleBackColor = False
        '
        '_lblPA_Plans_1
        '
        Me._lblPA_Plans_1.AutoSize = True
        Me._lblPA_Plans_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Plans_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Plans_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Plans_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Plans.SetIndex(Me._lblPA_Plans_1, CType(1, Short))
        Me._lblPA_Plans_1.Location = New System.Drawing.Point(4, 15)
        Me._lblPA_Plans_1.Name = "_lblPA_Plans_1"
        Me._lblPA_Plans_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Plans_1.Size = New System.Drawing.Size(37, 14)
        Me._lblPA_Plans_1.TabIndex = 46
        Me._lblPA_Plans_1.Text = "Plans"
        Me._lblPA_Plans_1.Visible = False
        '
        '_lblPA_Lignes_1
        '
        Me._lblPA_Lignes_1.AutoSize = True
        Me._lblPA_Lignes_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Lignes_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Lignes_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Lignes_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Lignes.SetIndex(Me._lblPA_Lignes_1, CType(1, Short))
        Me._lblPA_Lignes_1.Location = New System.Drawing.Point(8, 56)
        Me._lblPA_Lignes_1.Name = "_lblPA_Lignes_1"
        Me._lblPA_Lignes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Lignes_1.Size = New System.Drawing.Size(42, 14)
        Me._lblPA_Lignes_1.TabIndex = 45
        Me._lblPA_Lignes_1.Text = "Points"
        '
        '_lblPA_Textes_1
        '
        Me._lblPA_Textes_1.AutoSize = True
        Me._lblPA_Textes_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Textes_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Textes_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Textes_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Textes.SetIndex(Me._lblPA_Textes_1, CType(1, Short))
        Me._lblPA_Textes_1.Location = New System.Drawing.Point(117, 56)
        Me._lblPA_Textes_1.Name = "_lblPA_Textes_1"
        Me._lblPA_Textes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Textes_1.Size = New System.Drawing.Size(45, 14)
        Me._lblPA_Textes_1.TabIndex = 44
        Me._lblPA_Textes_1.Text = "Textes"
        '
        'chk_Pla_DebordSup_Cot
        '
        Me.chk_Pla_DebordSup_Cot.BackColor = System.Drawing.Color.Transparent
        Me.chk_Pla_DebordSup_Cot.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Pla_DebordSup_Cot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pla_DebordSup_Cot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Pla_DebordSup_Cot.Location = New System.Drawing.Point(72, 28)
        Me.chk_Pla_DebordSup_Cot.Name = "chk_Pla_DebordSup_Cot"
        Me.chk_Pla_DebordSup_Cot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Pla_DebordSup_Cot.Size = New System.Drawing.Size(81, 18)
        Me.chk_Pla_DebordSup_Cot.TabIndex = 73
        Me.chk_Pla_DebordSup_Cot.Text = "dessus"
        Me.chk_Pla_DebordSup_Cot.UseVisualStyleBackColor = False
        '
        'chk_Pla_DebordInf_Cot
        '
        Me.chk_Pla_DebordInf_Cot.BackColor = System.Drawing.Color.Transparent
        Me.chk_Pla_DebordInf_Cot.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Pla_DebordInf_Cot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pla_DebordInf_Cot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Pla_DebordInf_Cot.Location = New System.Drawing.Point(72, 52)
        Me.chk_Pla_DebordInf_Cot.Name = "chk_Pla_DebordInf_Cot"
        Me.chk_Pla_DebordInf_Cot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Pla_DebordInf_Cot.Size = New System.Drawing.Size(72, 17)
        Me.chk_Pla_DebordInf_Cot.TabIndex = 74
        Me.chk_Pla_DebordInf_Cot.Text = "dessous"
        Me.chk_Pla_DebordInf_Cot.UseVisualStyleBackColor = False
        '
        'frmPLAT_WLD
        '
        Me.frmPLAT_WLD.BackColor = System.Drawing.Color.Transparent
        Me.frmPLAT_WLD.Controls.Add(Me.chk_Plat_WldP)
        Me.frmPLAT_WLD.Controls.Add(Me.cmb_Plat_WldP)
        Me.frmPLAT_WLD.Controls.Add(Me.chk_Plat_WldS)
        Me.frmPLAT_WLD.Controls.Add(Me.cmb_Plat_WldS)
        Me.frmPLAT_WLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPLAT_WLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPLAT_WLD.Location = New System.Drawing.Point(11, 179)
        Me.frmPLAT_WLD.Name = "frmPLAT_WLD"
        Me.frmPLAT_WLD.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPLAT_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPLAT_WLD.Size = New System.Drawing.Size(273, 74)
        Me.frmPLAT_WLD.TabIndex = 79
        Me.frmPLAT_WLD.TabStop = False
        Me.frmPLAT_WLD.Text = "#-757#''soudures"
        '
        'chk_Plat_WldP
        '
        Me.chk_Plat_WldP.BackColor = System.Drawing.Color.Transparent
        Me.chk_Plat_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Plat_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Plat_WldP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Plat_WldP.Location = New System.Drawing.Point(8, 18)
        Me.chk_Plat_WldP.Name = "chk_Plat_WldP"
        Me.chk_Plat_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Plat_WldP.Size = New System.Drawing.Size(57, 18)
        Me.chk_Plat_WldP.TabIndex = 83
        Me.chk_Plat_WldP.Text = "ailes"
        Me.chk_Plat_WldP.UseVisualStyleBackColor = False
        '
        'cmb_Plat_WldP
        '
        Me.cmb_Plat_WldP.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Plat_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Plat_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Plat_WldP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Plat_WldP.Location = New System.Drawing.Point(72, 16)
        Me.cmb_Plat_WldP.Name = "cmb_Plat_WldP"
        Me.cmb_Plat_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Plat_WldP.Size = New System.Drawing.Size(193, 22)
        Me.cmb_Plat_WldP.TabIndex = 82
        Me.cmb_Plat_WldP.Text = "Combo1"
        '
        'chk_Plat_WldS
        '
        Me.chk_Plat_WldS.BackColor = System.Drawing.Color.Transparent
        Me.chk_Plat_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Plat_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Plat_WldS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Plat_WldS.Location = New System.Drawing.Point(8, 40)
        Me.chk_Plat_WldS.Name = "chk_Plat_WldS"
        Me.chk_Plat_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Plat_WldS.Size = New System.Drawing.Size(57, 22)
        Me.chk_Plat_WldS.TabIndex = 81
        Me.chk_Plat_WldS.Text = "ame"
        Me.chk_Plat_WldS.UseVisualStyleBackColor = False
        '
        'cmb_Plat_WldS
        '
        Me.cmb_Plat_WldS.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Plat_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Plat_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Plat_WldS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Plat_WldS.Location = New System.Drawing.Point(72, 40)
        Me.cmb_Plat_WldS.Name = "cmb_Plat_WldS"
        Me.cmb_Plat_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Plat_WldS.Size = New System.Drawing.Size(193, 22)
        Me.cmb_Plat_WldS.TabIndex = 80
        Me.cmb_Plat_WldS.Text = "Combo1"
        '
        'frm_PLAT_bou
        '
        Me.frm_PLAT_bou.BackColor = System.Drawing.Color.Transparent
        Me.frm_PLAT_bou.Controls.Add(Me.cmb_Plat_Bou2TXT)
        Me.frm_PLAT_bou.Controls.Add(Me.cmb_Plat_Bou1TXT)
        Me.frm_PLAT_bou.Controls.Add(Me.lbl_Plat_Bou2TXT)
        Me.frm_PLAT_bou.Controls.Add(Me.lbl_Plat_Bou1TXT)
        Me.frm_PLAT_bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_PLAT_bou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_PLAT_bou.Location = New System.Drawing.Point(11, 105)
        Me.frm_PLAT_bou.Name = "frm_PLAT_bou"
        Me.frm_PLAT_bou.Padding = New System.Windows.Forms.Padding(0)
        Me.frm_PLAT_bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm_PLAT_bou.Size = New System.Drawing.Size(273, 65)
        Me.frm_PLAT_bou.TabIndex = 110
        Me.frm_PLAT_bou.TabStop = False
        Me.frm_PLAT_bou.Text = "#-613#''bou"
        '
        'cmb_Plat_Bou2TXT
        '
        Me.cmb_Plat_Bou2TXT.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Plat_Bou2TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Plat_Bou2TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Plat_Bou2TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Plat_Bou2TXT.Location = New System.Drawing.Point(80, 40)
        Me.cmb_Plat_Bou2TXT.Name = "cmb_Plat_Bou2TXT"
        Me.cmb_Plat_Bou2TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Plat_Bou2TXT.Size = New System.Drawing.Size(185, 22)
        Me.cmb_Plat_Bou2TXT.TabIndex = 114
        Me.cmb_Plat_Bou2TXT.Text = "Combo2"
        '
        'cmb_Plat_Bou1TXT
        '
        Me.cmb_Plat_Bou1TXT.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Plat_Bou1TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Plat_Bou1TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Plat_Bou1TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Plat_Bou1TXT.Location = New System.Drawing.Point(80, 16)
        Me.cmb_Plat_Bou1TXT.Name = "cmb_Plat_Bou1TXT"
        Me.cmb_Plat_Bou1TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Plat_Bou1TXT.Size = New System.Drawing.Size(185, 22)
        Me.cmb_Plat_Bou1TXT.TabIndex = 113
        Me.cmb_Plat_Bou1TXT.Text = "Combo1"
        '
        'lbl_Plat_Bou2TXT
        '
        Me.lbl_Plat_Bou2TXT.AutoSize = True
        Me.lbl_Plat_Bou2TXT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Plat_Bou2TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Plat_Bou2TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Plat_Bou2TXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Plat_Bou2TXT.Location = New System.Drawing.Point(8, 40)
        Me.lbl_Plat_Bou2TXT.Name = "lbl_Plat_Bou2TXT"
        Me.lbl_Plat_Bou2TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Plat_Bou2TXT.Size = New System.Drawing.Size(48, 14)
        Me.lbl_Plat_Bou2TXT.TabIndex = 112
        Me.lbl_Plat_Bou2TXT.Text = "textes G"
        '
        'lbl_Plat_Bou1TXT
        '
        Me.lbl_Plat_Bou1TXT.AutoSize = True
        Me.lbl_Plat_Bou1TXT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Plat_Bou1TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Plat_Bou1TXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Plat_Bou1TXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Plat_Bou1TXT.Location = New System.Drawing.Point(8, 16)
        Me.lbl_Plat_Bou1TXT.Name = "lbl_Plat_Bou1TXT"
        Me.lbl_Plat_Bou1TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Plat_Bou1TXT.Size = New System.Drawing.Size(47, 14)
        Me.lbl_Plat_Bou1TXT.TabIndex = 111
        Me.lbl_Plat_Bou1TXT.Text = "textes D"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me.chkPers_Epure)
        Me._SSTab1_TabPage4.Controls.Add(Me.chkPers_TraitCoupe)
        Me._SSTab1_TabPage4.Controls.Add(Me._frmPA_2)
        Me._SSTab1_TabPage4.Controls.Add(Me.frmPERS_WLD)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(467, 278)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "#-724#''pers"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'chkPers_Epure
        '
        Me.chkPers_Epure.BackColor = System.Drawing.Color.Transparent
        Me.chkPers_Epure.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPers_Epure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPers_Epure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPers_Epure.Location = New System.Drawing.Point(8, 36)
        Me.chkPers_Epure.Name = "chkPers_Epure"
        Me.chkPers_Epure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPers_Epure.Size = New System.Drawing.Size(145, 20)
        Me.chkPers_Epure.TabIndex = 5
        Me.chkPers_Epure.Text = "Lignes épure"
        Me.chkPers_Epure.UseVisualStyleBackColor = False
        '
        'chkPers_TraitCoupe
        '
        Me.chkPers_TraitCoupe.BackColor = System.Drawing.Color.Transparent
        Me.chkPers_TraitCoupe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPers_TraitCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPers_TraitCoupe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPers_TraitCoupe.Location = New System.Drawing.Point(8, 12)
        Me.chkPers_TraitCoupe.Name = "chkPers_TraitCoupe"
        Me.chkPers_TraitCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPers_TraitCoupe.Size = New System.Drawing.Size(153, 18)
        Me.chkPers_TraitCoupe.TabIndex = 6
        Me.chkPers_TraitCoupe.Text = "Traits de coupes"
        Me.chkPers_TraitCoupe.UseVisualStyleBackColor = False
        '
        '_frmPA_2
        '
        Me._frmPA_2.BackColor = System.Drawing.Color.Transparent
        Me._frmPA_2.Controls.Add(Me._chk_PA_Pou_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_dimAILE_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_nuAILE_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_Used_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_PlanJ_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_PlanG_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_PlanD_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_Aile_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_AxeAile_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_AxePou_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_Pla_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_Bou_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_Epure_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_nu_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_xg_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_yg_2)
        Me._frmPA_2.Controls.Add(Me._chk_PA_xl_2)
        Me._frmPA_2.Controls.Add(Me._lblPA_Plans_2)
        Me._frmPA_2.Controls.Add(Me._lblPA_Lignes_2)
        Me._frmPA_2.Controls.Add(Me._lblPA_Textes_2)
        Me._frmPA_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPA_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPA.SetIndex(Me._frmPA_2, CType(2, Short))
        Me._frmPA_2.Location = New System.Drawing.Point(270, 3)
        Me._frmPA_2.Name = "_frmPA_2"
        Me._frmPA_2.Padding = New System.Windows.Forms.Padding(0)
        Me._frmPA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmPA_2.Size = New System.Drawing.Size(194, 250)
        Me._frmPA_2.TabIndex = 47
        Me._frmPA_2.TabStop = False
        Me._frmPA_2.Text = "Accrochages"
        '
        '_chk_PA_Pou_2
        '
        Me._chk_PA_Pou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Pou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Pou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Pou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Pou.SetIndex(Me._chk_PA_Pou_2, CType(2, Short))
        Me._chk_PA_Pou_2.Location = New System.Drawing.Point(8, 104)
        Me._chk_PA_Pou_2.Name = "_chk_PA_Pou_2"
        Me._chk_PA_Pou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Pou_2.Size = New System.Drawing.Size(73, 16)
        Me._chk_PA_Pou_2.TabIndex = 117
        Me._chk_PA_Pou_2.Text = "Poutres"
        Me._chk_PA_Pou_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_dimAILE_2
        '
        Me._chk_PA_dimAILE_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_dimAILE_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_dimAILE_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_dimAILE_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_dimAILE.SetIndex(Me._chk_PA_dimAILE_2, CType(2, Short))
        Me._chk_PA_dimAILE_2.Location = New System.Drawing.Point(87, 159)
        Me._chk_PA_dimAILE_2.Name = "_chk_PA_dimAILE_2"
        Me._chk_PA_dimAILE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_dimAILE_2.Size = New System.Drawing.Size(89, 16)
        Me._chk_PA_dimAILE_2.TabIndex = 72
        Me._chk_PA_dimAILE_2.Text = "Dim Ailes"
        Me._chk_PA_dimAILE_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_nuAILE_2
        '
        Me._chk_PA_nuAILE_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nuAILE_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nuAILE_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nuAILE_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nuAILE.SetIndex(Me._chk_PA_nuAILE_2, CType(2, Short))
        Me._chk_PA_nuAILE_2.Location = New System.Drawing.Point(87, 140)
        Me._chk_PA_nuAILE_2.Name = "_chk_PA_nuAILE_2"
        Me._chk_PA_nuAILE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nuAILE_2.Size = New System.Drawing.Size(89, 17)
        Me._chk_PA_nuAILE_2.TabIndex = 71
        Me._chk_PA_nuAILE_2.Text = "Num Ailes"
        Me._chk_PA_nuAILE_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_Used_2
        '
        Me._chk_PA_Used_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Used_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Used_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Used_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Used.SetIndex(Me._chk_PA_Used_2, CType(2, Short))
        Me._chk_PA_Used_2.Location = New System.Drawing.Point(6, 195)
        Me._chk_PA_Used_2.Name = "_chk_PA_Used_2"
        Me._chk_PA_Used_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Used_2.Size = New System.Drawing.Size(121, 26)
        Me._chk_PA_Used_2.TabIndex = 68
        Me._chk_PA_Used_2.Text = "Points utilisés"
        Me._chk_PA_Used_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_Aile_2
        '
        Me._chk_PA_Aile_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Aile_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Aile_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Aile_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Aile.SetIndex(Me._chk_PA_Aile_2, CType(2, Short))
        Me._chk_PA_Aile_2.Location = New System.Drawing.Point(8, 67)
        Me._chk_PA_Aile_2.Name = "_chk_PA_Aile_2"
        Me._chk_PA_Aile_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Aile_2.Size = New System.Drawing.Size(73, 21)
        Me._chk_PA_Aile_2.TabIndex = 57
        Me._chk_PA_Aile_2.Text = "Ailes"
        Me._chk_PA_Aile_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxeAile_2
        '
        Me._chk_PA_AxeAile_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxeAile_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxeAile_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxeAile_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxeAile.SetIndex(Me._chk_PA_AxeAile_2, CType(2, Short))
        Me._chk_PA_AxeAile_2.Location = New System.Drawing.Point(8, 84)
        Me._chk_PA_AxeAile_2.Name = "_chk_PA_AxeAile_2"
        Me._chk_PA_AxeAile_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxeAile_2.Size = New System.Drawing.Size(81, 26)
        Me._chk_PA_AxeAile_2.TabIndex = 56
        Me._chk_PA_AxeAile_2.Text = "Axes Ailes"
        Me._chk_PA_AxeAile_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_AxePou_2
        '
        Me._chk_PA_AxePou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_AxePou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_AxePou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_AxePou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_AxePou.SetIndex(Me._chk_PA_AxePou_2, CType(2, Short))
        Me._chk_PA_AxePou_2.Location = New System.Drawing.Point(8, 119)
        Me._chk_PA_AxePou_2.Name = "_chk_PA_AxePou_2"
        Me._chk_PA_AxePou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_AxePou_2.Size = New System.Drawing.Size(97, 22)
        Me._chk_PA_AxePou_2.TabIndex = 55
        Me._chk_PA_AxePou_2.Text = "Axes Poutres"
        Me._chk_PA_AxePou_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_Bou_2
        '
        Me._chk_PA_Bou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Bou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Bou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Bou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Bou.SetIndex(Me._chk_PA_Bou_2, CType(2, Short))
        Me._chk_PA_Bou_2.Location = New System.Drawing.Point(8, 158)
        Me._chk_PA_Bou_2.Name = "_chk_PA_Bou_2"
        Me._chk_PA_Bou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Bou_2.Size = New System.Drawing.Size(73, 18)
        Me._chk_PA_Bou_2.TabIndex = 53
        Me._chk_PA_Bou_2.Text = "Boulons"
        Me._chk_PA_Bou_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_Epure_2
        '
        Me._chk_PA_Epure_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_Epure_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_Epure_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_Epure_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_Epure.SetIndex(Me._chk_PA_Epure_2, CType(2, Short))
        Me._chk_PA_Epure_2.Location = New System.Drawing.Point(8, 174)
        Me._chk_PA_Epure_2.Name = "_chk_PA_Epure_2"
        Me._chk_PA_Epure_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_Epure_2.Size = New System.Drawing.Size(81, 20)
        Me._chk_PA_Epure_2.TabIndex = 52
        Me._chk_PA_Epure_2.Text = "Epures"
        Me._chk_PA_Epure_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_nu_2
        '
        Me._chk_PA_nu_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_nu_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_nu_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_nu_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_nu.SetIndex(Me._chk_PA_nu_2, CType(2, Short))
        Me._chk_PA_nu_2.Location = New System.Drawing.Point(120, 67)
        Me._chk_PA_nu_2.Name = "_chk_PA_nu_2"
        Me._chk_PA_nu_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_nu_2.Size = New System.Drawing.Size(56, 16)
        Me._chk_PA_nu_2.TabIndex = 51
        Me._chk_PA_nu_2.Text = "N°"
        Me._chk_PA_nu_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_xg_2
        '
        Me._chk_PA_xg_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_xg_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_xg_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_xg_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_xg.SetIndex(Me._chk_PA_xg_2, CType(2, Short))
        Me._chk_PA_xg_2.Location = New System.Drawing.Point(120, 84)
        Me._chk_PA_xg_2.Name = "_chk_PA_xg_2"
        Me._chk_PA_xg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_xg_2.Size = New System.Drawing.Size(56, 17)
        Me._chk_PA_xg_2.TabIndex = 50
        Me._chk_PA_xg_2.Text = "XG"
        Me._chk_PA_xg_2.UseVisualStyleBackColor = False
        '
        '_chk_PA_yg_2
        '
        Me._chk_PA_yg_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_PA_yg_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_PA_yg_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_PA_yg_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PA_yg.SetIndex(Me._chk_PA_yg_2, CType(2, Short))
        Me._chk_PA_yg_2.Location = New System.Drawing.Point(120, 104)
        Me._chk_PA_yg_2.Name = "_chk_PA_yg_2"
        Me._chk_PA_yg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_PA_yg_2.Size = New System.Drawing.Size(49, 16)
        Me._chk_PA_yg_2.TabIndex = 49
        Me._chk_PA_yg_2.Text = "YG"
        Me._chk_PA_yg_2.UseVisualStyleBackColor = False
        '
        '_lblPA_Plans_2
        '
        Me._lblPA_Plans_2.AutoSize = True
        Me._lblPA_Plans_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Plans_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Plans_2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Plans_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Plans.SetIndex(Me._lblPA_Plans_2, CType(2, Short))
        Me._lblPA_Plans_2.Location = New System.Drawing.Point(8, 16)
        Me._lblPA_Plans_2.Name = "_lblPA_Plans_2"
        Me._lblPA_Plans_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Plans_2.Size = New System.Drawing.Size(37, 14)
        Me._lblPA_Plans_2.TabIndex = 63
        Me._lblPA_Plans_2.Text = "Plans"
        '
        '_lblPA_Lignes_2
        '
        Me._lblPA_Lignes_2.AutoSize = True
        Me._lblPA_Lignes_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Lignes_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Lignes_2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Lignes_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Lignes.SetIndex(Me._lblPA_Lignes_2, CType(2, Short))
        Me._lblPA_Lignes_2.Location = New System.Drawing.Point(8, 53)
        Me._lblPA_Lignes_2.Name = "_lblPA_Lignes_2"
        Me._lblPA_Lignes_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Lignes_2.Size = New System.Drawing.Size(42, 14)
        Me._lblPA_Lignes_2.TabIndex = 62
        Me._lblPA_Lignes_2.Text = "Points"
        '
        '_lblPA_Textes_2
        '
        Me._lblPA_Textes_2.AutoSize = True
        Me._lblPA_Textes_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPA_Textes_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPA_Textes_2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPA_Textes_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPA_Textes.SetIndex(Me._lblPA_Textes_2, CType(2, Short))
        Me._lblPA_Textes_2.Location = New System.Drawing.Point(117, 53)
        Me._lblPA_Textes_2.Name = "_lblPA_Textes_2"
        Me._lblPA_Textes_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPA_Textes_2.Size = New System.Drawing.Size(45, 14)
        Me._lblPA_Textes_2.TabIndex = 61
        Me._lblPA_Textes_2.Text = "Textes"
        '
        'frmPERS_WLD
        '
        Me.frmPERS_WLD.BackColor = System.Drawing.Color.Transparent
        Me.frmPERS_WLD.Controls.Add(Me.cmb_Pers_WldS)
        Me.frmPERS_WLD.Controls.Add(Me.cmb_Pers_WldP)
        Me.frmPERS_WLD.Controls.Add(Me.chk_Pers_WldS)
        Me.frmPERS_WLD.Controls.Add(Me.chk_Pers_WldP)
        Me.frmPERS_WLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPERS_WLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPERS_WLD.Location = New System.Drawing.Point(3, 190)
        Me.frmPERS_WLD.Name = "frmPERS_WLD"
        Me.frmPERS_WLD.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPERS_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPERS_WLD.Size = New System.Drawing.Size(268, 63)
        Me.frmPERS_WLD.TabIndex = 85
        Me.frmPERS_WLD.TabStop = False
        Me.frmPERS_WLD.Text = "#-757#''soudures"
        '
        'cmb_Pers_WldS
        '
        Me.cmb_Pers_WldS.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Pers_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Pers_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Pers_WldS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Pers_WldS.Location = New System.Drawing.Point(64, 40)
        Me.cmb_Pers_WldS.Name = "cmb_Pers_WldS"
        Me.cmb_Pers_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Pers_WldS.Size = New System.Drawing.Size(201, 22)
        Me.cmb_Pers_WldS.TabIndex = 93
        Me.cmb_Pers_WldS.Text = "Combo1"
        '
        'cmb_Pers_WldP
        '
        Me.cmb_Pers_WldP.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Pers_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_Pers_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Pers_WldP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_Pers_WldP.Location = New System.Drawing.Point(64, 14)
        Me.cmb_Pers_WldP.Name = "cmb_Pers_WldP"
        Me.cmb_Pers_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_Pers_WldP.Size = New System.Drawing.Size(201, 22)
        Me.cmb_Pers_WldP.TabIndex = 92
        Me.cmb_Pers_WldP.Text = "Combo1"
        '
        'chk_Pers_WldS
        '
        Me.chk_Pers_WldS.BackColor = System.Drawing.Color.Transparent
        Me.chk_Pers_WldS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Pers_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pers_WldS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Pers_WldS.Location = New System.Drawing.Point(8, 40)
        Me.chk_Pers_WldS.Name = "chk_Pers_WldS"
        Me.chk_Pers_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Pers_WldS.Size = New System.Drawing.Size(53, 22)
        Me.chk_Pers_WldS.TabIndex = 89
        Me.chk_Pers_WldS.Text = "Ame"
        Me.chk_Pers_WldS.UseVisualStyleBackColor = False
        '
        'chk_Pers_WldP
        '
        Me.chk_Pers_WldP.BackColor = System.Drawing.Color.Transparent
        Me.chk_Pers_WldP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Pers_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pers_WldP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Pers_WldP.Location = New System.Drawing.Point(8, 16)
        Me.chk_Pers_WldP.Name = "chk_Pers_WldP"
        Me.chk_Pers_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Pers_WldP.Size = New System.Drawing.Size(65, 18)
        Me.chk_Pers_WldP.TabIndex = 88
        Me.chk_Pers_WldP.Text = "Ailes"
        Me.chk_Pers_WldP.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage5.Controls.Add(Me.frmDivers_Notas)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(467, 278)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "#-854#''notas"
        Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
        '
        'frmDivers_Notas
        '
        Me.frmDivers_Notas.BackColor = System.Drawing.Color.Transparent
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_G_MzSup)
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_G_MzInf)
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_G_Nx)
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_D_MzSup)
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_D_MzInf)
        Me.frmDivers_Notas.Controls.Add(Me.chk_NotasBOU_D_Nx)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU_MzSup)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU_G)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU_D)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU_MzInf)
        Me.frmDivers_Notas.Controls.Add(Me.lbl_NotasBOU_Nx)
        Me.frmDivers_Notas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDivers_Notas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmDivers_Notas.Location = New System.Drawing.Point(4, 12)
        Me.frmDivers_Notas.Name = "frmDivers_Notas"
        Me.frmDivers_Notas.Padding = New System.Windows.Forms.Padding(0)
        Me.frmDivers_Notas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDivers_Notas.Size = New System.Drawing.Size(209, 89)
        Me.frmDivers_Notas.TabIndex = 119
        Me.frmDivers_Notas.TabStop = False
        '
        'chk_NotasBOU_G_MzSup
        '
        Me.chk_NotasBOU_G_MzSup.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_G_MzSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_G_MzSup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_G_MzSup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_G_MzSup.Location = New System.Drawing.Point(128, 32)
        Me.chk_NotasBOU_G_MzSup.Name = "chk_NotasBOU_G_MzSup"
        Me.chk_NotasBOU_G_MzSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_G_MzSup.Size = New System.Drawing.Size(14, 13)
        Me.chk_NotasBOU_G_MzSup.TabIndex = 125
        Me.chk_NotasBOU_G_MzSup.UseVisualStyleBackColor = False
        '
        'chk_NotasBOU_G_MzInf
        '
        Me.chk_NotasBOU_G_MzInf.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_G_MzInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_G_MzInf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_G_MzInf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_G_MzInf.Location = New System.Drawing.Point(128, 48)
        Me.chk_NotasBOU_G_MzInf.Name = "chk_NotasBOU_G_MzInf"
        Me.chk_NotasBOU_G_MzInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_G_MzInf.Size = New System.Drawing.Size(14, 13)
        Me.chk_NotasBOU_G_MzInf.TabIndex = 124
        Me.chk_NotasBOU_G_MzInf.UseVisualStyleBackColor = False
        '
        'chk_NotasBOU_G_Nx
        '
        Me.chk_NotasBOU_G_Nx.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_G_Nx.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_G_Nx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_G_Nx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_G_Nx.Location = New System.Drawing.Point(127, 66)
        Me.chk_NotasBOU_G_Nx.Name = "chk_NotasBOU_G_Nx"
        Me.chk_NotasBOU_G_Nx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_G_Nx.Size = New System.Drawing.Size(15, 15)
        Me.chk_NotasBOU_G_Nx.TabIndex = 123
        Me.chk_NotasBOU_G_Nx.Text = "Check1"
        Me.chk_NotasBOU_G_Nx.UseVisualStyleBackColor = False
        '
        'chk_NotasBOU_D_MzSup
        '
        Me.chk_NotasBOU_D_MzSup.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_D_MzSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_D_MzSup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_D_MzSup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_D_MzSup.Location = New System.Drawing.Point(160, 32)
        Me.chk_NotasBOU_D_MzSup.Name = "chk_NotasBOU_D_MzSup"
        Me.chk_NotasBOU_D_MzSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_D_MzSup.Size = New System.Drawing.Size(14, 13)
        Me.chk_NotasBOU_D_MzSup.TabIndex = 122
        Me.chk_NotasBOU_D_MzSup.UseVisualStyleBackColor = False
        '
        'chk_NotasBOU_D_MzInf
        '
        Me.chk_NotasBOU_D_MzInf.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_D_MzInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_D_MzInf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_D_MzInf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_D_MzInf.Location = New System.Drawing.Point(160, 48)
        Me.chk_NotasBOU_D_MzInf.Name = "chk_NotasBOU_D_MzInf"
        Me.chk_NotasBOU_D_MzInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_D_MzInf.Size = New System.Drawing.Size(14, 17)
        Me.chk_NotasBOU_D_MzInf.TabIndex = 121
        Me.chk_NotasBOU_D_MzInf.UseVisualStyleBackColor = False
        '
        'chk_NotasBOU_D_Nx
        '
        Me.chk_NotasBOU_D_Nx.BackColor = System.Drawing.Color.Transparent
        Me.chk_NotasBOU_D_Nx.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NotasBOU_D_Nx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NotasBOU_D_Nx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NotasBOU_D_Nx.Location = New System.Drawing.Point(160, 66)
        Me.chk_NotasBOU_D_Nx.Name = "chk_NotasBOU_D_Nx"
        Me.chk_NotasBOU_D_Nx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NotasBOU_D_Nx.Size = New System.Drawing.Size(14, 13)
        Me.chk_NotasBOU_D_Nx.TabIndex = 120
        Me.chk_NotasBOU_D_Nx.UseVisualStyleBackColor = False
        '
        'lbl_NotasBOU
        '
        Me.lbl_NotasBOU.AutoSize = True
        Me.lbl_NotasBOU.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU.Location = New System.Drawing.Point(8, 13)
        Me.lbl_NotasBOU.Name = "lbl_NotasBOU"
        Me.lbl_NotasBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU.Size = New System.Drawing.Size(92, 14)
        Me.lbl_NotasBOU.TabIndex = 131
        Me.lbl_NotasBOU.Text = "Détails Boulons"
        '
        'lbl_NotasBOU_MzSup
        '
        Me.lbl_NotasBOU_MzSup.AutoSize = True
        Me.lbl_NotasBOU_MzSup.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU_MzSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU_MzSup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU_MzSup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU_MzSup.Location = New System.Drawing.Point(8, 30)
        Me.lbl_NotasBOU_MzSup.Name = "lbl_NotasBOU_MzSup"
        Me.lbl_NotasBOU_MzSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU_MzSup.Size = New System.Drawing.Size(33, 14)
        Me.lbl_NotasBOU_MzSup.TabIndex = 130
        Me.lbl_NotasBOU_MzSup.Text = "Mz>0"
        '
        'lbl_NotasBOU_G
        '
        Me.lbl_NotasBOU_G.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU_G.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU_G.Location = New System.Drawing.Point(124, 13)
        Me.lbl_NotasBOU_G.Name = "lbl_NotasBOU_G"
        Me.lbl_NotasBOU_G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU_G.Size = New System.Drawing.Size(26, 13)
        Me.lbl_NotasBOU_G.TabIndex = 129
        Me.lbl_NotasBOU_G.Text = "#-801#''initiale de gauche"
        '
        'lbl_NotasBOU_D
        '
        Me.lbl_NotasBOU_D.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU_D.Location = New System.Drawing.Point(157, 13)
        Me.lbl_NotasBOU_D.Name = "lbl_NotasBOU_D"
        Me.lbl_NotasBOU_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU_D.Size = New System.Drawing.Size(25, 13)
        Me.lbl_NotasBOU_D.TabIndex = 128
        Me.lbl_NotasBOU_D.Text = "#-802#''initiale de droite"
        '
        'lbl_NotasBOU_MzInf
        '
        Me.lbl_NotasBOU_MzInf.AutoSize = True
        Me.lbl_NotasBOU_MzInf.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU_MzInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU_MzInf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU_MzInf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU_MzInf.Location = New System.Drawing.Point(8, 46)
        Me.lbl_NotasBOU_MzInf.Name = "lbl_NotasBOU_MzInf"
        Me.lbl_NotasBOU_MzInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU_MzInf.Size = New System.Drawing.Size(33, 14)
        Me.lbl_NotasBOU_MzInf.TabIndex = 127
        Me.lbl_NotasBOU_MzInf.Text = "Mz<0"
        '
        'lbl_NotasBOU_Nx
        '
        Me.lbl_NotasBOU_Nx.AutoSize = True
        Me.lbl_NotasBOU_Nx.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NotasBOU_Nx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_NotasBOU_Nx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotasBOU_Nx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_NotasBOU_Nx.Location = New System.Drawing.Point(8, 64)
        Me.lbl_NotasBOU_Nx.Name = "lbl_NotasBOU_Nx"
        Me.lbl_NotasBOU_Nx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_NotasBOU_Nx.Size = New System.Drawing.Size(71, 14)
        Me.lbl_NotasBOU_Nx.TabIndex = 126
        Me.lbl_NotasBOU_Nx.Text = "Nx>0 && Mz=0"
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(17, 19)
        Me.imgAUTOCALCUL_ON.TabIndex = 1
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(17, 19)
        Me.imgAUTOCALCUL_OFF.TabIndex = 2
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgTPL
        '
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTPL.Location = New System.Drawing.Point(0, 0)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Size = New System.Drawing.Size(25, 25)
        Me.imgTPL.TabIndex = 3
        Me.imgTPL.TabStop = False
        '
        'imgUNIT
        '
        Me.imgUNIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNIT.Location = New System.Drawing.Point(336, 21)
        Me.imgUNIT.Name = "imgUNIT"
        Me.imgUNIT.Size = New System.Drawing.Size(33, 22)
        Me.imgUNIT.TabIndex = 4
        Me.imgUNIT.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(376, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 5
        Me.imgSAVE.TabStop = False
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(232, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
        Me.imgLOAD.TabIndex = 6
        Me.imgLOAD.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(344, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 17)
        Me.imgIMPR.TabIndex = 7
        Me.imgIMPR.TabStop = False
        '
        'imgCOULEURS
        '
        Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOULEURS.Location = New System.Drawing.Point(256, 8)
        Me.imgCOULEURS.Name = "imgCOULEURS"
        Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
        Me.imgCOULEURS.TabIndex = 8
        Me.imgCOULEURS.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 4)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 9
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 10
        Me.imgMAXI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(304, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 11
        Me.imgAIDE.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(72, 4)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 12
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 13
        Me.imgVALIDER.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 14
        Me.imgQUIT.TabStop = False
        '
        'BL07_OptAff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(476, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgTPL)
        Me.Controls.Add(Me.imgUNIT)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgCOULEURS)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(211, 264)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL07_OptAff"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_AFF"
        Me.Text = "#-501# - #-907# - #-522#''aff opt2 encpoupou"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.frm_Elev_Masquer.ResumeLayout(False)
        Me.frm_Elev_Masquer.PerformLayout()
        Me.frmELEV_WLD.ResumeLayout(False)
        Me.frmElev_Bou.ResumeLayout(False)
        Me.frmElev_Bou.PerformLayout()
        Me._frmPA_0.ResumeLayout(False)
        Me._frmPA_0.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._frmPA_1.ResumeLayout(False)
        Me._frmPA_1.PerformLayout()
        Me.frmPLAT_WLD.ResumeLayout(False)
        Me.frm_PLAT_bou.ResumeLayout(False)
        Me.frm_PLAT_bou.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._frmPA_2.ResumeLayout(False)
        Me._frmPA_2.PerformLayout()
        Me.frmPERS_WLD.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me.frmDivers_Notas.ResumeLayout(False)
        Me.frmDivers_Notas.PerformLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Aile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_AxeAile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_AxePou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Bou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Epure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Pla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_PlanD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_PlanG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_PlanJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Pou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_Used, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_dimAILE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_nu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_nuAILE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_xg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_xl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_PA_yg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmPA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPA_Lignes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPA_Plans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPA_Textes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
