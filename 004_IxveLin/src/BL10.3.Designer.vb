Partial Class BL10
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents lblChp_Tub As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblChp_diag As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDGOU_MAT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIAG_SECTION As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDia_bou As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDiag_Mat As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDispoBou As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDistances As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblEpGoussetDiag As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblGOU_COIN As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblGOU_NB As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblGOU_POS As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblLNG_PEN As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPGOU_Débord As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPINCE2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSOUDURES As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSoud_Gou_Chp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lbl_PWELD_a As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lbl_PWELD_mat As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtBOU_DX As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBOU_DY As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBOU_P1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBOU_P2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtCHP_B As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtCHP_E As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtCHP_H As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGOU_B As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGOU_COIN As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGOU_E As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGOU_H As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtJEU_CHP As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtJEU_POT As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPGOU_Débord As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSoud_Chp_Tub As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSoud_Gou_Chp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
