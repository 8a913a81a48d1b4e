<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ICO
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public diaTABOpen As System.Windows.Forms.OpenFileDialog
	Public diaTABSave As System.Windows.Forms.SaveFileDialog
	Public diaTABFont As System.Windows.Forms.FontDialog
	Public diaTABColor As System.Windows.Forms.ColorDialog
	Public diaTABPrint As System.Windows.Forms.PrintDialog
    Public WithEvents ImageList1_NET As System.Windows.Forms.ImageList
    Public WithEvents img2 As System.Windows.Forms.PictureBox
    Public WithEvents imgPETIT_OPTIM As System.Windows.Forms.PictureBox
    Public WithEvents imgPREDIM_off As System.Windows.Forms.PictureBox
    Public WithEvents imgVAL_PR As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_prop As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_MLU As System.Windows.Forms.PictureBox
    Public WithEvents imgWord As System.Windows.Forms.PictureBox
    Public WithEvents imgCopieTRA As System.Windows.Forms.PictureBox
    Public WithEvents imgCopieSym As System.Windows.Forms.PictureBox
    Public WithEvents imgMadagascar As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_NOTE1 As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_TPL As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_tpl As System.Windows.Forms.PictureBox
    Public WithEvents imgFACADE As System.Windows.Forms.PictureBox
    Public WithEvents imgCERCLE As System.Windows.Forms.PictureBox
    Public WithEvents imgTPL As System.Windows.Forms.PictureBox
    Public WithEvents imgVISION As System.Windows.Forms.PictureBox
    Public WithEvents imgEFFEL As System.Windows.Forms.PictureBox
    Public WithEvents imgSemelle As System.Windows.Forms.PictureBox
    Public WithEvents imgPOU_REP As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_comb As System.Windows.Forms.PictureBox
    Public WithEvents imgCOURBES As System.Windows.Forms.PictureBox
    Public WithEvents imgADD_COL As System.Windows.Forms.PictureBox
    Public WithEvents imgINS_COL As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_Filtre As System.Windows.Forms.PictureBox
    Public WithEvents imgFTR_off As System.Windows.Forms.PictureBox
    Public WithEvents imgFTR_on As System.Windows.Forms.PictureBox
    Public WithEvents imgFTR_Editer As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents imgARC As System.Windows.Forms.PictureBox
    Public WithEvents imgSort As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_DOC As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_TAB As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_AIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_NOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_COLOR As System.Windows.Forms.PictureBox
    Public WithEvents imgWWW As System.Windows.Forms.PictureBox
    Public WithEvents imgPRG As System.Windows.Forms.PictureBox
    Public WithEvents imgBTN_TABLE As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowRight As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowLeft As System.Windows.Forms.PictureBox
    Public WithEvents imgADD_LIN As System.Windows.Forms.PictureBox
    Public WithEvents imgINS_LIN As System.Windows.Forms.PictureBox
    Public WithEvents imgTopArrowDown As System.Windows.Forms.PictureBox
    Public WithEvents imgTopArrowUp As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowDown As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowUp As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP_TABLE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
    Public WithEvents imgUNDO_APPLY As System.Windows.Forms.PictureBox
    Public WithEvents imgPETIT_SEC As System.Windows.Forms.PictureBox
    Public WithEvents imgSTOPMACRO As System.Windows.Forms.PictureBox
    Public WithEvents imgNewTubeJoint As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_INTERNET As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_AIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgoption_aff As System.Windows.Forms.PictureBox
    Public WithEvents imgPETIT_MOINS As System.Windows.Forms.PictureBox
    Public WithEvents imgPETIT_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgEFFORTS As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_APPLIC As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_MACRO As System.Windows.Forms.PictureBox
    Public WithEvents imgTABLEAU As System.Windows.Forms.PictureBox
    Public WithEvents imgACCROCH As System.Windows.Forms.PictureBox
    Public WithEvents imgPLNTRV_R As System.Windows.Forms.PictureBox
    Public WithEvents imgPLNTRV_XY As System.Windows.Forms.PictureBox
    Public WithEvents imgS3_CAPTURE_OBJ As System.Windows.Forms.PictureBox
    Public WithEvents imgNEW As System.Windows.Forms.PictureBox
    Public WithEvents ImgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTO_RIVE_D As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTO_INT_g As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTO_INT_D As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTO_INT As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTO_RIVE_G As System.Windows.Forms.PictureBox
    Public WithEvents imgARBA_D_APPENTIS As System.Windows.Forms.PictureBox
    Public WithEvents imgARBA_H_APPENTIS As System.Windows.Forms.PictureBox
    Public WithEvents imgARBA_G_APPENTIS As System.Windows.Forms.PictureBox
    Public WithEvents imgARBA_D_NEF As System.Windows.Forms.PictureBox
    Public WithEvents imgARBA_G_NEF As System.Windows.Forms.PictureBox
    Public WithEvents imgCVT As System.Windows.Forms.PictureBox
    Public WithEvents imgRECHERCHER As System.Windows.Forms.PictureBox
    Public WithEvents imgDEFAUT As System.Windows.Forms.PictureBox
    Public WithEvents imgCOLORS As System.Windows.Forms.PictureBox
    Public WithEvents imgFRANCE As System.Windows.Forms.PictureBox
    Public WithEvents imgS1_GBAR As System.Windows.Forms.PictureBox
    Public WithEvents imgS1_DEPL As System.Windows.Forms.PictureBox
    Public WithEvents imgPOUTRE3D As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTEPAD As System.Windows.Forms.PictureBox
    Public WithEvents imgOK_PREVIOUS As System.Windows.Forms.PictureBox
    Public WithEvents imgOK_NEXT As System.Windows.Forms.PictureBox
    Public WithEvents imgAJ_TRAV As System.Windows.Forms.PictureBox
    Public WithEvents imgDEBORD_D As System.Windows.Forms.PictureBox
    Public WithEvents imgTRAV As System.Windows.Forms.PictureBox
    Public WithEvents imgDEBORD_G As System.Windows.Forms.PictureBox
    Public WithEvents imgSELCAS As System.Windows.Forms.PictureBox
    Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
    Public WithEvents imgSort_ZA As System.Windows.Forms.PictureBox
    Public WithEvents imgSort_AZ As System.Windows.Forms.PictureBox
    Public WithEvents imgTO_CUT As System.Windows.Forms.PictureBox
    Public WithEvents imgTREE_ADD As System.Windows.Forms.PictureBox
    Public WithEvents imgTREE_NEW As System.Windows.Forms.PictureBox
    Public WithEvents imgTREE As System.Windows.Forms.PictureBox
    Public WithEvents imgXSTEEL As System.Windows.Forms.PictureBox
    Public WithEvents imgREPETER As System.Windows.Forms.PictureBox
    Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
    Public WithEvents imgSAUVE As System.Windows.Forms.PictureBox
    Public WithEvents imgNEWCM As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgOUVRIR As System.Windows.Forms.PictureBox
    Public WithEvents imgRECADRE As System.Windows.Forms.PictureBox
    Public WithEvents imgCONSEIL As System.Windows.Forms.PictureBox
    Public WithEvents logoWELVIDEX As System.Windows.Forms.PictureBox
    Public WithEvents imgASSEMBL As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgUNDO As System.Windows.Forms.PictureBox
    Public WithEvents imgACROTERE As System.Windows.Forms.PictureBox
    Public WithEvents imgPOTELET As System.Windows.Forms.PictureBox
    Public WithEvents imgPLANCHER As System.Windows.Forms.PictureBox
    Public WithEvents imgAUVD As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPENTIS As System.Windows.Forms.PictureBox
    Public WithEvents imgNEF As System.Windows.Forms.PictureBox
    Public WithEvents imgAUVG As System.Windows.Forms.PictureBox
    Public WithEvents imgS3_CAPTURE_BAR As System.Windows.Forms.PictureBox
    Public WithEvents imgS3_CAPTURE_NOE As System.Windows.Forms.PictureBox
    Public WithEvents imgS3_ZOOM As System.Windows.Forms.PictureBox
    Public WithEvents imgOUVR_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgZOOM_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgZOOM_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgRUNMACRO As System.Windows.Forms.PictureBox
    Public WithEvents imgVIERGE As System.Windows.Forms.PictureBox
    Public WithEvents imgFeuilles As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP_off As System.Windows.Forms.PictureBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents imgSUPR_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgSUPR As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgPREDIM As System.Windows.Forms.PictureBox
    Public WithEvents imgVALNV As System.Windows.Forms.PictureBox
    Public WithEvents imgAJAUVD As System.Windows.Forms.PictureBox
    Public WithEvents imgAJAPPEN As System.Windows.Forms.PictureBox
    Public WithEvents imgAJNEF As System.Windows.Forms.PictureBox
    Public WithEvents imgAJAUVG As System.Windows.Forms.PictureBox
    Public WithEvents imgMARQ As System.Windows.Forms.PictureBox
    Public WithEvents imgMARQ_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgDMRQ As System.Windows.Forms.PictureBox
    Public WithEvents imgDMRQ_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgTREE_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgTREE_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgLARG_OPTAFF As System.Windows.Forms.PictureBox
    Public WithEvents ilstATT_PLNCH As AxMSComctlLib.AxImageList
    Public WithEvents ImageList_Plorg As AxMSComctlLib.AxImageList
    Public WithEvents ImageList1 As AxMSComctlLib.AxImageList
    Public WithEvents ImgLst_Header As AxMSComctlLib.AxImageList
    Public WithEvents imglst_SLorg As AxMSComctlLib.AxImageList
    Public WithEvents imgCalcCheck As System.Windows.Forms.PictureBox
    Public WithEvents imgCalcOptimize As System.Windows.Forms.PictureBox
    Public WithEvents imgCalcReset As System.Windows.Forms.PictureBox
    Public WithEvents imgSELECTED As System.Windows.Forms.PictureBox
    Public WithEvents imgPETIT_PROFIL_MINCE As System.Windows.Forms.PictureBox
    Public WithEvents imgPROFNT As System.Windows.Forms.PictureBox
    Public WithEvents imgPROPEN As System.Windows.Forms.PictureBox
    Public WithEvents imgTABFNT As System.Windows.Forms.PictureBox
    Public WithEvents imgTABPEN As System.Windows.Forms.PictureBox
    Public WithEvents imgPLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgMOINS As System.Windows.Forms.PictureBox
    Public WithEvents imgSEC_PANNE_BOIS As System.Windows.Forms.PictureBox
    Public WithEvents imgPDF As System.Windows.Forms.PictureBox
    Public WithEvents imgAVANCER As System.Windows.Forms.PictureBox
    Public WithEvents imgRECULER As System.Windows.Forms.PictureBox
    Public WithEvents lbl_Array As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txt_Array As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents cmb_Array As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents chk_Array As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmd_Array As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents frm_Array As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
#End Region 
End Class
