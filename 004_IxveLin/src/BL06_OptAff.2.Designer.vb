Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form
#Region "Inits"


    Public WithEvents _lblBL06_Coupe_BouTx_0 As System.Windows.Forms.Label
    Public WithEvents _chk6_Msk_trouAIL_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_trouAME_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLe_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLa_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouD_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouG_2 As System.Windows.Forms.CheckBox
    Public WithEvents _frmMSK_2 As System.Windows.Forms.GroupBox
    Public WithEvents _chkBL06_TraitCoupe_2 As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab4_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents _chkBL06_TraitCoupe_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_PLe_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_PLa_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_PLe_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_PLa_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_pou_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_pou_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_pou_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_pou_3 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Tx_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Tx_3 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAIL_Num_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAME_Num_3 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Axe_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Axe_3 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAME_CDG_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAIL_CDG_3 As System.Windows.Forms.CheckBox
    Public WithEvents _Line4_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line3_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Label22_3 As System.Windows.Forms.Label
    Public WithEvents _Label21_3 As System.Windows.Forms.Label
    Public WithEvents _Label20_3 As System.Windows.Forms.Label
    Public WithEvents _Label19_3 As System.Windows.Forms.Label
    Public WithEvents _Label18_3 As System.Windows.Forms.Label
    Public WithEvents _Label17_3 As System.Windows.Forms.Label
    Public WithEvents _lblBL06_Dessus_BouAme_3 As System.Windows.Forms.Label
    Public WithEvents _chk6_Msk_trouAIL_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_trouAME_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLe_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLa_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouD_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouG_3 As System.Windows.Forms.CheckBox
    Public WithEvents _frmMSK_3 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab4_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents _chk6_CotY_BouAIL_PLe_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_PLa_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_PLe_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_PLa_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_pou_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_pou_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_pou_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_pou_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAME_Axe_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAIL_Axe_0 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAME_Num_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAIL_Num_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAME_Tx_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAIL_Tx_0 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAME_CDG_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAIL_CDG_0 As System.Windows.Forms.CheckBox
    Public WithEvents _Line4_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line3_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Label22_1 As System.Windows.Forms.Label
    Public WithEvents _Label21_1 As System.Windows.Forms.Label
    Public WithEvents _Label20_1 As System.Windows.Forms.Label
    Public WithEvents _Label19_1 As System.Windows.Forms.Label
    Public WithEvents _Label18_1 As System.Windows.Forms.Label
    Public WithEvents _Label17_1 As System.Windows.Forms.Label

#End Region

    Public WithEvents lblBL06_Coupe_BouAil As System.Windows.Forms.Label
    Public WithEvents lblBL06_Coupe_BouAme As System.Windows.Forms.Label

    Public WithEvents lblBL06_Coupe_BouNum As Label

    Public WithEvents lblBL06_Coupe_BouAxe As System.Windows.Forms.Label

    Public WithEvents lblBL06_Coupe_BouCDG As Label

    Public WithEvents BL6_Coupe_BOU As System.Windows.Forms.GroupBox
    Public WithEvents chkBL06_VueCoupe_DessinCongés As CheckBox

    Public WithEvents lblBL06_Dessus_BouAil As System.Windows.Forms.Label
    Public WithEvents lblBL06_Dessus_BouTx As System.Windows.Forms.Label
    Public WithEvents lblBL06_Dessus_BouNum As Label
    Public WithEvents lblBL06_Dessus_BouAxe As System.Windows.Forms.Label
    Public WithEvents lblBL06_Dessus_BouCDG As Label
    Public WithEvents BL6_Dessus_BOU As System.Windows.Forms.GroupBox
    Public WithEvents lblBL06_Persp_BouAxe As System.Windows.Forms.Label

    Public WithEvents lblBL06_Persp_BouNum As Label

    Public WithEvents lblBL06_Persp_BouTx As System.Windows.Forms.Label
    Public WithEvents lblBL06_Persp_BouAme As System.Windows.Forms.Label
    Public WithEvents lblBL06_Persp_BouAil As System.Windows.Forms.Label
    Public WithEvents lblBL06_Persp_BouCDG As Label
    Public WithEvents BL6_Persp_BOU As System.Windows.Forms.GroupBox
End Class
