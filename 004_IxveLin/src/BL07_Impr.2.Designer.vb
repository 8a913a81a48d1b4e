Partial Class BL07_Impr
    Inherits System.Windows.Forms.Form

    Public WithEvents chk_TabBou1_colGRP As System.Windows.Forms.CheckBox
    Public WithEvents chk_TabBou1_ColPB As System.Windows.Forms.CheckBox
    Public WithEvents imgTABBOU1_maxi As System.Windows.Forms.PictureBox
    Public WithEvents imgTABBOU1_mini As System.Windows.Forms.PictureBox
    Public WithEvents _frmDétails_3 As System.Windows.Forms.GroupBox
    Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents chk_PA_Aile As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_AxeAile As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_AxePou As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_Bou As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_Epure As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_Pla As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_PlanD As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_PlanG As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_PlanJ As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_Pou As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_Used As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_dimAILE As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_nu As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_nuAILE As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_xg As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_xl As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chk_PA_yg As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmd_détail As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents frmDétails As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents lblPA_Lignes As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPA_Plans As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPA_Textes As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lbl_tabbou_TracINF As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
