Partial Class BL07_OptAff
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents lbl_NotasBOU_G As System.Windows.Forms.Label
	Public WithEvents lbl_NotasBOU_D As System.Windows.Forms.Label
	Public WithEvents lbl_NotasBOU_MzInf As System.Windows.Forms.Label
	Public WithEvents lbl_NotasBOU_Nx As System.Windows.Forms.Label
	Public WithEvents frmDivers_Notas As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgTPL As System.Windows.Forms.PictureBox
	Public WithEvents imgUNIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgCOULEURS As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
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
	Public WithEvents frmPA As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lblPA_Lignes As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblPA_Plans As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblPA_Textes As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
