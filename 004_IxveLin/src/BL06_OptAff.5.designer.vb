Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Vous pouvez la modifier à l’aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l’aide de l’éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBL06_Positions = New System.Windows.Forms.Label
        Me._URTF_DIs_1 = New System.Windows.Forms.Label
        Me._Label19_0 = New System.Windows.Forms.Label
        Me._Label20_0 = New System.Windows.Forms.Label
        Me._frmMSK_1 = New System.Windows.Forms.GroupBox
        Me._chk6_Msk_trouAIL_1 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_trouAME_1 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLe_1 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLa_1 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouD_1 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouG_1 = New System.Windows.Forms.CheckBox
        Me._Label20_2 = New System.Windows.Forms.Label
        Me._Label19_2 = New System.Windows.Forms.Label
        Me._frmMSK_2 = New System.Windows.Forms.GroupBox
        Me._chk6_Msk_trouAIL_2 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_trouAME_2 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLe_2 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLa_2 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouD_2 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouG_2 = New System.Windows.Forms.CheckBox
        Me._Label20_3 = New System.Windows.Forms.Label
        Me._Label19_3 = New System.Windows.Forms.Label
        Me._frmMSK_3 = New System.Windows.Forms.GroupBox
        Me._chk6_Msk_trouAIL_3 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_trouAME_3 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLe_3 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLa_3 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouD_3 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouG_3 = New System.Windows.Forms.CheckBox
        Me._Label20_1 = New System.Windows.Forms.Label
        Me._Label19_1 = New System.Windows.Forms.Label
        Me._frmMSK_0 = New System.Windows.Forms.GroupBox
        Me._chk6_Msk_PouG_0 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PouD_0 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLa_0 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_PLe_0 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_trouAME_0 = New System.Windows.Forms.CheckBox
        Me._chk6_Msk_trouAIL_0 = New System.Windows.Forms.CheckBox
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line4_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line3_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line4_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line3_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line4_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line3_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me._Line3_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line4_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.dOpen = New System.Windows.Forms.OpenFileDialog
        Me.dSave = New System.Windows.Forms.SaveFileDialog
        Me.dFont = New System.Windows.Forms.FontDialog
        Me.dColor = New System.Windows.Forms.ColorDialog
        Me.dPrint = New System.Windows.Forms.PrintDialog
        Me.SSTab4 = New System.Windows.Forms.TabControl
        Me._SSTab4_TabPage0 = New System.Windows.Forms.TabPage
        Me.txtBL06_DxElevCoupe = New System.Windows.Forms.TextBox
        Me.txtBL06_DyElevDessus = New System.Windows.Forms.TextBox
        Me.cmb_PosCoupe = New System.Windows.Forms.ComboBox
        Me.cmb_PosDessus = New System.Windows.Forms.ComboBox
        Me.lblopted = New System.Windows.Forms.Label
        Me.lblBL06_PosCoupe = New System.Windows.Forms.Label
        Me.lblBL06_PosDessus = New System.Windows.Forms.Label
        Me.lblBL06_Vues = New System.Windows.Forms.Label
        Me._SSTab4_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblBouAME_EffVal = New System.Windows.Forms.Label
        Me._chkBL06_TraitCoupe_1 = New System.Windows.Forms.CheckBox
        Me.BL6_Elev_BOU = New System.Windows.Forms.GroupBox
        Me._cmbBL06_BouAIL_Tx_1 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Tx_1 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAIL_Num_1 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAME_Num_1 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAIL_Axe_1 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Axe_1 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAME_CDG_1 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAIL_CDG_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_pou_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_pou_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_pou_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAIL_pou_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_PLa_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_PLe_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_PLa_1 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAIL_PLe_1 = New System.Windows.Forms.CheckBox
        Me.lblBL06_Elev_BouAil = New System.Windows.Forms.Label
        Me.lblBL06_Elev_BouAme = New System.Windows.Forms.Label
        Me.lblBL06_Elev_BouTx = New System.Windows.Forms.Label
        Me.lblBL06_Elev_BouNum = New System.Windows.Forms.Label
        Me.lblBL06_Elev_BouAxe = New System.Windows.Forms.Label
        Me.lblBL06_Elev_BouCDG = New System.Windows.Forms.Label
        Me._Label17_0 = New System.Windows.Forms.Label
        Me._Label18_0 = New System.Windows.Forms.Label
        Me._Label21_0 = New System.Windows.Forms.Label
        Me._Label22_0 = New System.Windows.Forms.Label
        Me.cmbBouAME_EffVec = New System.Windows.Forms.ComboBox
        Me.cmbBouAME_EffVal = New System.Windows.Forms.ComboBox
        Me.cmbEffBou_numax = New System.Windows.Forms.ComboBox
        Me._SSTab4_TabPage2 = New System.Windows.Forms.TabPage
        Me.BL6_Coupe_BOU = New System.Windows.Forms.GroupBox
        Me._chk6_CotY_BouAIL_PLe_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_PLa_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_PLe_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_PLa_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAIL_pou_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_pou_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_pou_2 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_pou_2 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAIL_Tx_2 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Tx_2 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAIL_Num_2 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAME_Num_2 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAIL_Axe_2 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Axe_2 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAME_CDG_2 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAIL_CDG_2 = New System.Windows.Forms.CheckBox
        Me._Label22_2 = New System.Windows.Forms.Label
        Me._Label21_2 = New System.Windows.Forms.Label
        Me._Label18_2 = New System.Windows.Forms.Label
        Me._Label17_2 = New System.Windows.Forms.Label
        Me.lblBL06_Coupe_BouAil = New System.Windows.Forms.Label
        Me.lblBL06_Coupe_BouAme = New System.Windows.Forms.Label
        Me._lblBL06_Coupe_BouTx_0 = New System.Windows.Forms.Label
        Me.lblBL06_Coupe_BouNum = New System.Windows.Forms.Label
        Me.lblBL06_Coupe_BouAxe = New System.Windows.Forms.Label
        Me.lblBL06_Coupe_BouCDG = New System.Windows.Forms.Label
        Me.chkBL06_VueCoupe_DessinCongés = New System.Windows.Forms.CheckBox
        Me._chkBL06_TraitCoupe_2 = New System.Windows.Forms.CheckBox
        Me._SSTab4_TabPage3 = New System.Windows.Forms.TabPage
        Me._chkBL06_TraitCoupe_3 = New System.Windows.Forms.CheckBox
        Me.BL6_Dessus_BOU = New System.Windows.Forms.GroupBox
        Me._chk6_CotY_BouAIL_PLe_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_PLa_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_PLe_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_PLa_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAIL_pou_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_pou_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_pou_3 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_pou_3 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAIL_Tx_3 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Tx_3 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAIL_Num_3 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAME_Num_3 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAIL_Axe_3 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAME_Axe_3 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAME_CDG_3 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAIL_CDG_3 = New System.Windows.Forms.CheckBox
        Me._Label22_3 = New System.Windows.Forms.Label
        Me._Label21_3 = New System.Windows.Forms.Label
        Me._Label18_3 = New System.Windows.Forms.Label
        Me._Label17_3 = New System.Windows.Forms.Label
        Me.lblBL06_Dessus_BouAil = New System.Windows.Forms.Label
        Me._lblBL06_Dessus_BouAme_3 = New System.Windows.Forms.Label
        Me.lblBL06_Dessus_BouTx = New System.Windows.Forms.Label
        Me.lblBL06_Dessus_BouNum = New System.Windows.Forms.Label
        Me.lblBL06_Dessus_BouAxe = New System.Windows.Forms.Label
        Me.lblBL06_Dessus_BouCDG = New System.Windows.Forms.Label
        Me._SSTab4_TabPage4 = New System.Windows.Forms.TabPage
        Me.BL6_Persp_BOU = New System.Windows.Forms.GroupBox
        Me._chk6_CotY_BouAIL_PLe_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_PLa_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_PLe_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_PLa_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAIL_pou_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotY_BouAME_pou_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAIL_pou_0 = New System.Windows.Forms.CheckBox
        Me._chk6_CotX_BouAME_pou_0 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAME_Axe_0 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAIL_Axe_0 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAME_Num_0 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAIL_Num_0 = New System.Windows.Forms.CheckBox
        Me._cmbBL06_BouAME_Tx_0 = New System.Windows.Forms.ComboBox
        Me._cmbBL06_BouAIL_Tx_0 = New System.Windows.Forms.ComboBox
        Me._chkBL06_BouAME_CDG_0 = New System.Windows.Forms.CheckBox
        Me._chkBL06_BouAIL_CDG_0 = New System.Windows.Forms.CheckBox
        Me._Label22_1 = New System.Windows.Forms.Label
        Me._Label21_1 = New System.Windows.Forms.Label
        Me._Label18_1 = New System.Windows.Forms.Label
        Me._Label17_1 = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouAxe = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouNum = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouTx = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouAme = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouAil = New System.Windows.Forms.Label
        Me.lblBL06_Persp_BouCDG = New System.Windows.Forms.Label
        Me.chkBL06_VuePersp_DessinCongés = New System.Windows.Forms.CheckBox
        Me._chkBL06_TraitCoupe_0 = New System.Windows.Forms.CheckBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgTPL = New System.Windows.Forms.PictureBox
        Me.imgUNIT = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgCOULEURS = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.Label17 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label18 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label19 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label20 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label21 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label22 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line3 = New LineShapeArray(Me.components)
        Me.Line4 = New LineShapeArray(Me.components)
        Me.URTF_DIs = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chk6_CotX_BouAIL_PLe = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotX_BouAIL_pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotX_BouAME_PLa = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotX_BouAME_pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotY_BouAIL_PLe = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotY_BouAIL_pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotY_BouAME_PLa = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_CotY_BouAME_pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_PLa = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_PLe = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_PouD = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_PouG = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_trouAIL = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chk6_Msk_trouAME = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkBL06_BouAIL_CDG = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkBL06_BouAIL_Num = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkBL06_BouAME_CDG = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkBL06_BouAME_Num = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkBL06_TraitCoupe = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbBL06_BouAIL_Axe = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbBL06_BouAIL_Tx = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbBL06_BouAME_Axe = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbBL06_BouAME_Tx = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.frmMSK = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lblBL06_Coupe_BouTx = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblBL06_Dessus_BouAme = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTitreDessin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me._frmMSK_1.SuspendLayout()
        Me._frmMSK_2.SuspendLayout()
        Me._frmMSK_3.SuspendLayout()
        Me._frmMSK_0.SuspendLayout()
        Me.SSTab4.SuspendLayout()
        Me._SSTab4_TabPage0.SuspendLayout()
        Me._SSTab4_TabPage1.SuspendLayout()
        Me.BL6_Elev_BOU.SuspendLayout()
        Me._SSTab4_TabPage2.SuspendLayout()
        Me.BL6_Coupe_BOU.SuspendLayout()
        Me._SSTab4_TabPage3.SuspendLayout()
        Me.BL6_Dessus_BOU.SuspendLayout()
        Me._SSTab4_TabPage4.SuspendLayout()
        Me.BL6_Persp_BOU.SuspendLayout()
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
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotX_BouAIL_PLe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotX_BouAIL_pou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotX_BouAME_PLa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotX_BouAME_pou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotY_BouAIL_PLe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotY_BouAIL_pou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotY_BouAME_PLa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_CotY_BouAME_pou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_PLa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_PLe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_PouD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_PouG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_trouAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk6_Msk_trouAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBL06_BouAIL_CDG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBL06_BouAIL_Num, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBL06_BouAME_CDG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBL06_BouAME_Num, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBL06_TraitCoupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBL06_BouAIL_Axe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBL06_BouAIL_Tx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBL06_BouAME_Axe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBL06_BouAME_Tx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmMSK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBL06_Coupe_BouTx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBL06_Dessus_BouAme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBL06_Positions
        '
        Me.lblBL06_Positions.AutoSize = True
        Me.lblBL06_Positions.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Positions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Positions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Positions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Positions.Location = New System.Drawing.Point(75, 16)
        Me.lblBL06_Positions.Name = "lblBL06_Positions"
        Me.lblBL06_Positions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Positions.Size = New System.Drawing.Size(50, 14)
        Me.lblBL06_Positions.TabIndex = 85
        Me.lblBL06_Positions.Text = "Positions"
        Me.ToolTip1.SetToolTip(Me.lblBL06_Positions, "Positions des vues par rapport à l'élévation")
        '
        '_URTF_DIs_1
        '
        Me._URTF_DIs_1.AutoSize = True
        Me._URTF_DIs_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIs_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIs_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIs.SetIndex(Me._URTF_DIs_1, CType(1, Short))
        Me._URTF_DIs_1.Location = New System.Drawing.Point(159, 16)
        Me._URTF_DIs_1.Name = "_URTF_DIs_1"
        Me._URTF_DIs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIs_1.Size = New System.Drawing.Size(29, 14)
        Me._URTF_DIs_1.TabIndex = 83
        Me._URTF_DIs_1.Text = "dim1"
        Me.ToolTip1.SetToolTip(Me._URTF_DIs_1, "Distances ou rien=défaut")
        '
        '_Label19_0
        '
        Me._Label19_0.AutoSize = True
        Me._Label19_0.BackColor = System.Drawing.Color.Transparent
        Me._Label19_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.SetIndex(Me._Label19_0, CType(0, Short))
        Me._Label19_0.Location = New System.Drawing.Point(314, 19)
        Me._Label19_0.Name = "_Label19_0"
        Me._Label19_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_0.Size = New System.Drawing.Size(44, 14)
        Me._Label19_0.TabIndex = 53
        Me._Label19_0.Text = "Cot/Pou"
        Me.ToolTip1.SetToolTip(Me._Label19_0, "Cotations des boulons par rapport à la poutre")
        '
        '_Label20_0
        '
        Me._Label20_0.AutoSize = True
        Me._Label20_0.BackColor = System.Drawing.Color.Transparent
        Me._Label20_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.SetIndex(Me._Label20_0, CType(0, Short))
        Me._Label20_0.Location = New System.Drawing.Point(401, 19)
        Me._Label20_0.Name = "_Label20_0"
        Me._Label20_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_0.Size = New System.Drawing.Size(40, 14)
        Me._Label20_0.TabIndex = 52
        Me._Label20_0.Text = "Cot/Ecl"
        Me.ToolTip1.SetToolTip(Me._Label20_0, "Cotations des boulons par rapport aux éclisses")
        '
        '_frmMSK_1
        '
        Me._frmMSK_1.BackColor = System.Drawing.Color.Transparent
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_trouAIL_1)
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_trouAME_1)
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_PLe_1)
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_PLa_1)
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_PouD_1)
        Me._frmMSK_1.Controls.Add(Me._chk6_Msk_PouG_1)
        Me._frmMSK_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMSK_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMSK.SetIndex(Me._frmMSK_1, CType(1, Short))
        Me._frmMSK_1.Location = New System.Drawing.Point(248, 9)
        Me._frmMSK_1.Name = "_frmMSK_1"
        Me._frmMSK_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmMSK_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmMSK_1.Size = New System.Drawing.Size(217, 50)
        Me._frmMSK_1.TabIndex = 90
        Me._frmMSK_1.TabStop = False
        Me._frmMSK_1.Text = "Masquer"
        Me.ToolTip1.SetToolTip(Me._frmMSK_1, "clic=tout décocher")
        '
        '_chk6_Msk_trouAIL_1
        '
        Me._chk6_Msk_trouAIL_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAIL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAIL_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAIL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAIL.SetIndex(Me._chk6_Msk_trouAIL_1, CType(1, Short))
        Me._chk6_Msk_trouAIL_1.Location = New System.Drawing.Point(136, 28)
        Me._chk6_Msk_trouAIL_1.Name = "_chk6_Msk_trouAIL_1"
        Me._chk6_Msk_trouAIL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAIL_1.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_trouAIL_1.TabIndex = 96
        Me._chk6_Msk_trouAIL_1.Text = "tr ailes"
        Me._chk6_Msk_trouAIL_1.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_trouAME_1
        '
        Me._chk6_Msk_trouAME_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAME_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAME_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAME_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAME.SetIndex(Me._chk6_Msk_trouAME_1, CType(1, Short))
        Me._chk6_Msk_trouAME_1.Location = New System.Drawing.Point(136, 14)
        Me._chk6_Msk_trouAME_1.Name = "_chk6_Msk_trouAME_1"
        Me._chk6_Msk_trouAME_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAME_1.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_trouAME_1.TabIndex = 95
        Me._chk6_Msk_trouAME_1.Text = "tr ame"
        Me._chk6_Msk_trouAME_1.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLe_1
        '
        Me._chk6_Msk_PLe_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLe_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLe.SetIndex(Me._chk6_Msk_PLe_1, CType(1, Short))
        Me._chk6_Msk_PLe_1.Location = New System.Drawing.Point(64, 28)
        Me._chk6_Msk_PLe_1.Name = "_chk6_Msk_PLe_1"
        Me._chk6_Msk_PLe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLe_1.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLe_1.TabIndex = 94
        Me._chk6_Msk_PLe_1.Text = "Ecl Ailes"
        Me._chk6_Msk_PLe_1.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLa_1
        '
        Me._chk6_Msk_PLa_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLa_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLa.SetIndex(Me._chk6_Msk_PLa_1, CType(1, Short))
        Me._chk6_Msk_PLa_1.Location = New System.Drawing.Point(64, 14)
        Me._chk6_Msk_PLa_1.Name = "_chk6_Msk_PLa_1"
        Me._chk6_Msk_PLa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLa_1.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLa_1.TabIndex = 93
        Me._chk6_Msk_PLa_1.Text = "Ecl ame"
        Me._chk6_Msk_PLa_1.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouD_1
        '
        Me._chk6_Msk_PouD_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouD_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouD_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouD_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouD.SetIndex(Me._chk6_Msk_PouD_1, CType(1, Short))
        Me._chk6_Msk_PouD_1.Location = New System.Drawing.Point(8, 28)
        Me._chk6_Msk_PouD_1.Name = "_chk6_Msk_PouD_1"
        Me._chk6_Msk_PouD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouD_1.Size = New System.Drawing.Size(53, 15)
        Me._chk6_Msk_PouD_1.TabIndex = 92
        Me._chk6_Msk_PouD_1.Text = "PouD"
        Me._chk6_Msk_PouD_1.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouG_1
        '
        Me._chk6_Msk_PouG_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouG_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouG.SetIndex(Me._chk6_Msk_PouG_1, CType(1, Short))
        Me._chk6_Msk_PouG_1.Location = New System.Drawing.Point(8, 14)
        Me._chk6_Msk_PouG_1.Name = "_chk6_Msk_PouG_1"
        Me._chk6_Msk_PouG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouG_1.Size = New System.Drawing.Size(53, 15)
        Me._chk6_Msk_PouG_1.TabIndex = 91
        Me._chk6_Msk_PouG_1.Text = "PouG"
        Me._chk6_Msk_PouG_1.UseVisualStyleBackColor = False
        '
        '_Label20_2
        '
        Me._Label20_2.AutoSize = True
        Me._Label20_2.BackColor = System.Drawing.Color.Transparent
        Me._Label20_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.SetIndex(Me._Label20_2, CType(2, Short))
        Me._Label20_2.Location = New System.Drawing.Point(395, 12)
        Me._Label20_2.Name = "_Label20_2"
        Me._Label20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_2.Size = New System.Drawing.Size(40, 14)
        Me._Label20_2.TabIndex = 143
        Me._Label20_2.Text = "Cot/Ecl"
        Me.ToolTip1.SetToolTip(Me._Label20_2, "Cotations des boulons par rapport aux éclisses")
        '
        '_Label19_2
        '
        Me._Label19_2.AutoSize = True
        Me._Label19_2.BackColor = System.Drawing.Color.Transparent
        Me._Label19_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.SetIndex(Me._Label19_2, CType(2, Short))
        Me._Label19_2.Location = New System.Drawing.Point(321, 12)
        Me._Label19_2.Name = "_Label19_2"
        Me._Label19_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_2.Size = New System.Drawing.Size(44, 14)
        Me._Label19_2.TabIndex = 142
        Me._Label19_2.Text = "Cot/Pou"
        Me.ToolTip1.SetToolTip(Me._Label19_2, "Cotations des boulons par rapport à la poutre")
        '
        '_frmMSK_2
        '
        Me._frmMSK_2.BackColor = System.Drawing.Color.Transparent
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_trouAIL_2)
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_trouAME_2)
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_PLe_2)
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_PLa_2)
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_PouD_2)
        Me._frmMSK_2.Controls.Add(Me._chk6_Msk_PouG_2)
        Me._frmMSK_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMSK_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMSK.SetIndex(Me._frmMSK_2, CType(2, Short))
        Me._frmMSK_2.Location = New System.Drawing.Point(248, 16)
        Me._frmMSK_2.Name = "_frmMSK_2"
        Me._frmMSK_2.Padding = New System.Windows.Forms.Padding(0)
        Me._frmMSK_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmMSK_2.Size = New System.Drawing.Size(217, 67)
        Me._frmMSK_2.TabIndex = 104
        Me._frmMSK_2.TabStop = False
        Me._frmMSK_2.Text = "Masquer"
        Me.ToolTip1.SetToolTip(Me._frmMSK_2, "clic=tout décocher")
        Me._frmMSK_2.Visible = False
        '
        '_chk6_Msk_trouAIL_2
        '
        Me._chk6_Msk_trouAIL_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAIL_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAIL_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAIL_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAIL.SetIndex(Me._chk6_Msk_trouAIL_2, CType(2, Short))
        Me._chk6_Msk_trouAIL_2.Location = New System.Drawing.Point(136, 41)
        Me._chk6_Msk_trouAIL_2.Name = "_chk6_Msk_trouAIL_2"
        Me._chk6_Msk_trouAIL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAIL_2.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_trouAIL_2.TabIndex = 110
        Me._chk6_Msk_trouAIL_2.Text = "tr ailes"
        Me._chk6_Msk_trouAIL_2.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_trouAME_2
        '
        Me._chk6_Msk_trouAME_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAME_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAME_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAME_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAME.SetIndex(Me._chk6_Msk_trouAME_2, CType(2, Short))
        Me._chk6_Msk_trouAME_2.Location = New System.Drawing.Point(136, 14)
        Me._chk6_Msk_trouAME_2.Name = "_chk6_Msk_trouAME_2"
        Me._chk6_Msk_trouAME_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAME_2.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_trouAME_2.TabIndex = 109
        Me._chk6_Msk_trouAME_2.Text = "tr ame"
        Me._chk6_Msk_trouAME_2.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLe_2
        '
        Me._chk6_Msk_PLe_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLe_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLe.SetIndex(Me._chk6_Msk_PLe_2, CType(2, Short))
        Me._chk6_Msk_PLe_2.Location = New System.Drawing.Point(64, 41)
        Me._chk6_Msk_PLe_2.Name = "_chk6_Msk_PLe_2"
        Me._chk6_Msk_PLe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLe_2.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLe_2.TabIndex = 108
        Me._chk6_Msk_PLe_2.Text = "Ecl Ailes"
        Me._chk6_Msk_PLe_2.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLa_2
        '
        Me._chk6_Msk_PLa_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLa_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLa_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLa_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLa.SetIndex(Me._chk6_Msk_PLa_2, CType(2, Short))
        Me._chk6_Msk_PLa_2.Location = New System.Drawing.Point(64, 14)
        Me._chk6_Msk_PLa_2.Name = "_chk6_Msk_PLa_2"
        Me._chk6_Msk_PLa_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLa_2.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLa_2.TabIndex = 107
        Me._chk6_Msk_PLa_2.Text = "Ecl ame"
        Me._chk6_Msk_PLa_2.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouD_2
        '
        Me._chk6_Msk_PouD_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouD_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouD_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouD_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouD.SetIndex(Me._chk6_Msk_PouD_2, CType(2, Short))
        Me._chk6_Msk_PouD_2.Location = New System.Drawing.Point(8, 41)
        Me._chk6_Msk_PouD_2.Name = "_chk6_Msk_PouD_2"
        Me._chk6_Msk_PouD_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouD_2.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouD_2.TabIndex = 106
        Me._chk6_Msk_PouD_2.Text = "PouD"
        Me._chk6_Msk_PouD_2.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouG_2
        '
        Me._chk6_Msk_PouG_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouG_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouG_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouG.SetIndex(Me._chk6_Msk_PouG_2, CType(2, Short))
        Me._chk6_Msk_PouG_2.Location = New System.Drawing.Point(8, 14)
        Me._chk6_Msk_PouG_2.Name = "_chk6_Msk_PouG_2"
        Me._chk6_Msk_PouG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouG_2.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouG_2.TabIndex = 105
        Me._chk6_Msk_PouG_2.Text = "PouG"
        Me._chk6_Msk_PouG_2.UseVisualStyleBackColor = False
        '
        '_Label20_3
        '
        Me._Label20_3.AutoSize = True
        Me._Label20_3.BackColor = System.Drawing.Color.Transparent
        Me._Label20_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.SetIndex(Me._Label20_3, CType(3, Short))
        Me._Label20_3.Location = New System.Drawing.Point(384, 12)
        Me._Label20_3.Name = "_Label20_3"
        Me._Label20_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_3.Size = New System.Drawing.Size(40, 14)
        Me._Label20_3.TabIndex = 157
        Me._Label20_3.Text = "Cot/Ecl"
        Me.ToolTip1.SetToolTip(Me._Label20_3, "Cotations des boulons par rapport aux éclisses")
        '
        '_Label19_3
        '
        Me._Label19_3.AutoSize = True
        Me._Label19_3.BackColor = System.Drawing.Color.Transparent
        Me._Label19_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.SetIndex(Me._Label19_3, CType(3, Short))
        Me._Label19_3.Location = New System.Drawing.Point(312, 14)
        Me._Label19_3.Name = "_Label19_3"
        Me._Label19_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_3.Size = New System.Drawing.Size(44, 14)
        Me._Label19_3.TabIndex = 156
        Me._Label19_3.Text = "Cot/Pou"
        Me.ToolTip1.SetToolTip(Me._Label19_3, "Cotations des boulons par rapport à la poutre")
        '
        '_frmMSK_3
        '
        Me._frmMSK_3.BackColor = System.Drawing.Color.Transparent
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_trouAIL_3)
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_trouAME_3)
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_PLe_3)
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_PLa_3)
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_PouD_3)
        Me._frmMSK_3.Controls.Add(Me._chk6_Msk_PouG_3)
        Me._frmMSK_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMSK_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMSK.SetIndex(Me._frmMSK_3, CType(3, Short))
        Me._frmMSK_3.Location = New System.Drawing.Point(228, 17)
        Me._frmMSK_3.Name = "_frmMSK_3"
        Me._frmMSK_3.Padding = New System.Windows.Forms.Padding(0)
        Me._frmMSK_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmMSK_3.Size = New System.Drawing.Size(226, 75)
        Me._frmMSK_3.TabIndex = 111
        Me._frmMSK_3.TabStop = False
        Me._frmMSK_3.Text = "Masquer"
        Me.ToolTip1.SetToolTip(Me._frmMSK_3, "clic=tout décocher")
        '
        '_chk6_Msk_trouAIL_3
        '
        Me._chk6_Msk_trouAIL_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAIL_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAIL_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAIL_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAIL.SetIndex(Me._chk6_Msk_trouAIL_3, CType(3, Short))
        Me._chk6_Msk_trouAIL_3.Location = New System.Drawing.Point(144, 48)
        Me._chk6_Msk_trouAIL_3.Name = "_chk6_Msk_trouAIL_3"
        Me._chk6_Msk_trouAIL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAIL_3.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_trouAIL_3.TabIndex = 117
        Me._chk6_Msk_trouAIL_3.Text = "tr ailes"
        Me._chk6_Msk_trouAIL_3.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_trouAME_3
        '
        Me._chk6_Msk_trouAME_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAME_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAME_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAME_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAME.SetIndex(Me._chk6_Msk_trouAME_3, CType(3, Short))
        Me._chk6_Msk_trouAME_3.Location = New System.Drawing.Point(144, 23)
        Me._chk6_Msk_trouAME_3.Name = "_chk6_Msk_trouAME_3"
        Me._chk6_Msk_trouAME_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAME_3.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_trouAME_3.TabIndex = 116
        Me._chk6_Msk_trouAME_3.Text = "tr ame"
        Me._chk6_Msk_trouAME_3.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLe_3
        '
        Me._chk6_Msk_PLe_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLe_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLe.SetIndex(Me._chk6_Msk_PLe_3, CType(3, Short))
        Me._chk6_Msk_PLe_3.Location = New System.Drawing.Point(72, 48)
        Me._chk6_Msk_PLe_3.Name = "_chk6_Msk_PLe_3"
        Me._chk6_Msk_PLe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLe_3.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLe_3.TabIndex = 115
        Me._chk6_Msk_PLe_3.Text = "Ecl Ailes"
        Me._chk6_Msk_PLe_3.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLa_3
        '
        Me._chk6_Msk_PLa_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLa_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLa_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLa_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLa.SetIndex(Me._chk6_Msk_PLa_3, CType(3, Short))
        Me._chk6_Msk_PLa_3.Location = New System.Drawing.Point(72, 23)
        Me._chk6_Msk_PLa_3.Name = "_chk6_Msk_PLa_3"
        Me._chk6_Msk_PLa_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLa_3.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLa_3.TabIndex = 114
        Me._chk6_Msk_PLa_3.Text = "Ecl ame"
        Me._chk6_Msk_PLa_3.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouD_3
        '
        Me._chk6_Msk_PouD_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouD_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouD_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouD_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouD.SetIndex(Me._chk6_Msk_PouD_3, CType(3, Short))
        Me._chk6_Msk_PouD_3.Location = New System.Drawing.Point(16, 48)
        Me._chk6_Msk_PouD_3.Name = "_chk6_Msk_PouD_3"
        Me._chk6_Msk_PouD_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouD_3.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouD_3.TabIndex = 113
        Me._chk6_Msk_PouD_3.Text = "PouD"
        Me._chk6_Msk_PouD_3.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouG_3
        '
        Me._chk6_Msk_PouG_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouG_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouG_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouG_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouG.SetIndex(Me._chk6_Msk_PouG_3, CType(3, Short))
        Me._chk6_Msk_PouG_3.Location = New System.Drawing.Point(16, 23)
        Me._chk6_Msk_PouG_3.Name = "_chk6_Msk_PouG_3"
        Me._chk6_Msk_PouG_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouG_3.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouG_3.TabIndex = 112
        Me._chk6_Msk_PouG_3.Text = "PouG"
        Me._chk6_Msk_PouG_3.UseVisualStyleBackColor = False
        '
        '_Label20_1
        '
        Me._Label20_1.AutoSize = True
        Me._Label20_1.BackColor = System.Drawing.Color.Transparent
        Me._Label20_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label20_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label20_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.SetIndex(Me._Label20_1, CType(1, Short))
        Me._Label20_1.Location = New System.Drawing.Point(404, 15)
        Me._Label20_1.Name = "_Label20_1"
        Me._Label20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label20_1.Size = New System.Drawing.Size(40, 14)
        Me._Label20_1.TabIndex = 129
        Me._Label20_1.Text = "Cot/Ecl"
        Me.ToolTip1.SetToolTip(Me._Label20_1, "Cotations des boulons par rapport aux éclisses")
        '
        '_Label19_1
        '
        Me._Label19_1.AutoSize = True
        Me._Label19_1.BackColor = System.Drawing.Color.Transparent
        Me._Label19_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
