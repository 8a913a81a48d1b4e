Partial Friend Class ICO
    Inherits System.Windows.Forms.Form

#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ICO))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgPREDIM_off = New System.Windows.Forms.PictureBox
        Me.imgWord = New System.Windows.Forms.PictureBox
        Me.imgCopieTRA = New System.Windows.Forms.PictureBox
        Me.imgCopieSym = New System.Windows.Forms.PictureBox
        Me.imgTPL = New System.Windows.Forms.PictureBox
        Me.imgVISION = New System.Windows.Forms.PictureBox
        Me.imgEFFEL = New System.Windows.Forms.PictureBox
        Me.imgSemelle = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgARC = New System.Windows.Forms.PictureBox
        Me.imgADD_LIN = New System.Windows.Forms.PictureBox
        Me.imgINS_LIN = New System.Windows.Forms.PictureBox
        Me.imgPROP_TABLE = New System.Windows.Forms.PictureBox
        Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
        Me.imgUNDO_APPLY = New System.Windows.Forms.PictureBox
        Me.imgNewTubeJoint = New System.Windows.Forms.PictureBox
        Me.imgoption_aff = New System.Windows.Forms.PictureBox
        Me.imgEFFORTS = New System.Windows.Forms.PictureBox
        Me.imgACCROCH = New System.Windows.Forms.PictureBox
        Me.imgS3_CAPTURE_OBJ = New System.Windows.Forms.PictureBox
        Me.ImgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgCOLORS = New System.Windows.Forms.PictureBox
        Me.imgFRANCE = New System.Windows.Forms.PictureBox
        Me.imgNOTEPAD = New System.Windows.Forms.PictureBox
        Me.imgOK_PREVIOUS = New System.Windows.Forms.PictureBox
        Me.imgOK_NEXT = New System.Windows.Forms.PictureBox
        Me.imgAJ_TRAV = New System.Windows.Forms.PictureBox
        Me.imgDEBORD_D = New System.Windows.Forms.PictureBox
        Me.imgTRAV = New System.Windows.Forms.PictureBox
        Me.imgDEBORD_G = New System.Windows.Forms.PictureBox
        Me.imgSELCAS = New System.Windows.Forms.PictureBox
        Me.imgINVERSE = New System.Windows.Forms.PictureBox
        Me.imgSort_ZA = New System.Windows.Forms.PictureBox
        Me.imgSort_AZ = New System.Windows.Forms.PictureBox
        Me.imgTO_CUT = New System.Windows.Forms.PictureBox
        Me.imgXSTEEL = New System.Windows.Forms.PictureBox
        Me.imgREPETER = New System.Windows.Forms.PictureBox
        Me.imgEXCEL = New System.Windows.Forms.PictureBox
        Me.imgSAUVE = New System.Windows.Forms.PictureBox
        Me.imgNEWCM = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgOUVRIR = New System.Windows.Forms.PictureBox
        Me.imgRECADRE = New System.Windows.Forms.PictureBox
        Me.imgCONSEIL = New System.Windows.Forms.PictureBox
        Me.imgASSEMBL = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgUNDO = New System.Windows.Forms.PictureBox
        Me.imgACROTERE = New System.Windows.Forms.PictureBox
        Me.imgPOTELET = New System.Windows.Forms.PictureBox
        Me.imgPLANCHER = New System.Windows.Forms.PictureBox
        Me.imgAUVD = New System.Windows.Forms.PictureBox
        Me.imgAPPENTIS = New System.Windows.Forms.PictureBox
        Me.imgNEF = New System.Windows.Forms.PictureBox
        Me.imgAUVG = New System.Windows.Forms.PictureBox
        Me.imgS3_CAPTURE_BAR = New System.Windows.Forms.PictureBox
        Me.imgS3_CAPTURE_NOE = New System.Windows.Forms.PictureBox
        Me.imgS3_ZOOM = New System.Windows.Forms.PictureBox
        Me.imgZOOM_ON = New System.Windows.Forms.PictureBox
        Me.imgRUNMACRO = New System.Windows.Forms.PictureBox
        Me.imgVIERGE = New System.Windows.Forms.PictureBox
        Me.imgFeuilles = New System.Windows.Forms.PictureBox
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgSUPR = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgPREDIM = New System.Windows.Forms.PictureBox
        Me.imgVALNV = New System.Windows.Forms.PictureBox
        Me.imgAJAUVD = New System.Windows.Forms.PictureBox
        Me.imgAJAPPEN = New System.Windows.Forms.PictureBox
        Me.imgAJNEF = New System.Windows.Forms.PictureBox
        Me.imgAJAUVG = New System.Windows.Forms.PictureBox
        Me.imgMARQ = New System.Windows.Forms.PictureBox
        Me.imgDMRQ = New System.Windows.Forms.PictureBox
        Me.imgTREE_OFF = New System.Windows.Forms.PictureBox
        Me.imgTREE_ON = New System.Windows.Forms.PictureBox
        Me.imgLARG_OPTAFF = New System.Windows.Forms.PictureBox
        Me.imgPETIT_PROFIL_MINCE = New System.Windows.Forms.PictureBox
        Me.diaTABOpen = New System.Windows.Forms.OpenFileDialog
        Me.diaTABSave = New System.Windows.Forms.SaveFileDialog
        Me.diaTABFont = New System.Windows.Forms.FontDialog
        Me.diaTABColor = New System.Windows.Forms.ColorDialog
        Me.diaTABPrint = New System.Windows.Forms.PrintDialog
        Me.ImageList1_NET = New System.Windows.Forms.ImageList(Me.components)
        Me.img2 = New System.Windows.Forms.PictureBox
        Me.imgPETIT_OPTIM = New System.Windows.Forms.PictureBox
        Me.imgVAL_PR = New System.Windows.Forms.PictureBox
        Me.imgBTN_prop = New System.Windows.Forms.PictureBox
        Me.imgBTN_MLU = New System.Windows.Forms.PictureBox
        Me.imgMadagascar = New System.Windows.Forms.PictureBox
        Me.imgBTN_NOTE1 = New System.Windows.Forms.PictureBox
        Me.imgLARG_TPL = New System.Windows.Forms.PictureBox
        Me.imgBTN_tpl = New System.Windows.Forms.PictureBox
        Me.imgFACADE = New System.Windows.Forms.PictureBox
        Me.imgCERCLE = New System.Windows.Forms.PictureBox
        Me.imgPOU_REP = New System.Windows.Forms.PictureBox
        Me.imgBTN_comb = New System.Windows.Forms.PictureBox
        Me.imgCOURBES = New System.Windows.Forms.PictureBox
        Me.imgADD_COL = New System.Windows.Forms.PictureBox
        Me.imgINS_COL = New System.Windows.Forms.PictureBox
        Me.imgBTN_Filtre = New System.Windows.Forms.PictureBox
        Me.imgFTR_off = New System.Windows.Forms.PictureBox
        Me.imgFTR_on = New System.Windows.Forms.PictureBox
        Me.imgFTR_Editer = New System.Windows.Forms.PictureBox
        Me.imgSort = New System.Windows.Forms.PictureBox
        Me.imgLARG_DOC = New System.Windows.Forms.PictureBox
        Me.imgLARG_TAB = New System.Windows.Forms.PictureBox
        Me.imgBTN_AIDE = New System.Windows.Forms.PictureBox
        Me.imgBTN_NOTE = New System.Windows.Forms.PictureBox
        Me.imgBTN_COLOR = New System.Windows.Forms.PictureBox
        Me.imgWWW = New System.Windows.Forms.PictureBox
        Me.imgPRG = New System.Windows.Forms.PictureBox
        Me.imgBTN_TABLE = New System.Windows.Forms.PictureBox
        Me.imgArrowRight = New System.Windows.Forms.PictureBox
        Me.imgArrowLeft = New System.Windows.Forms.PictureBox
        Me.imgTopArrowDown = New System.Windows.Forms.PictureBox
        Me.imgTopArrowUp = New System.Windows.Forms.PictureBox
        Me.imgArrowDown = New System.Windows.Forms.PictureBox
        Me.imgArrowUp = New System.Windows.Forms.PictureBox
        Me.imgPETIT_SEC = New System.Windows.Forms.PictureBox
        Me.imgSTOPMACRO = New System.Windows.Forms.PictureBox
        Me.imgLARG_INTERNET = New System.Windows.Forms.PictureBox
        Me.imgLARG_AIDE = New System.Windows.Forms.PictureBox
        Me.imgPETIT_MOINS = New System.Windows.Forms.PictureBox
        Me.imgPETIT_PLUS = New System.Windows.Forms.PictureBox
        Me.imgLARG_APPLIC = New System.Windows.Forms.PictureBox
        Me.imgLARG_MACRO = New System.Windows.Forms.PictureBox
        Me.imgTABLEAU = New System.Windows.Forms.PictureBox
        Me.imgPLNTRV_R = New System.Windows.Forms.PictureBox
        Me.imgPLNTRV_XY = New System.Windows.Forms.PictureBox
        Me.imgNEW = New System.Windows.Forms.PictureBox
        Me.imgPOTO_RIVE_D = New System.Windows.Forms.PictureBox
        Me.imgPOTO_INT_g = New System.Windows.Forms.PictureBox
        Me.imgPOTO_INT_D = New System.Windows.Forms.PictureBox
        Me.imgPOTO_INT = New System.Windows.Forms.PictureBox
        Me.imgPOTO_RIVE_G = New System.Windows.Forms.PictureBox
        Me.imgARBA_D_APPENTIS = New System.Windows.Forms.PictureBox
        Me.imgARBA_H_APPENTIS = New System.Windows.Forms.PictureBox
        Me.imgARBA_G_APPENTIS = New System.Windows.Forms.PictureBox
        Me.imgARBA_D_NEF = New System.Windows.Forms.PictureBox
        Me.imgARBA_G_NEF = New System.Windows.Forms.PictureBox
        Me.imgCVT = New System.Windows.Forms.PictureBox
        Me.imgRECHERCHER = New System.Windows.Forms.PictureBox
        Me.imgDEFAUT = New System.Windows.Forms.PictureBox
        Me.imgS1_GBAR = New System.Windows.Forms.PictureBox
        Me.imgS1_DEPL = New System.Windows.Forms.PictureBox
        Me.imgPOUTRE3D = New System.Windows.Forms.PictureBox
        Me.imgTREE_ADD = New System.Windows.Forms.PictureBox
        Me.imgTREE_NEW = New System.Windows.Forms.PictureBox
        Me.imgTREE = New System.Windows.Forms.PictureBox
        Me.logoWELVIDEX = New System.Windows.Forms.PictureBox
        Me.imgOUVR_OFF = New System.Windows.Forms.PictureBox
        Me.imgZOOM_OFF = New System.Windows.Forms.PictureBox
        Me.imgPROP_off = New System.Windows.Forms.PictureBox
        Me.imgSUPR_OFF = New System.Windows.Forms.PictureBox
        Me.imgMARQ_OFF = New System.Windows.Forms.PictureBox
        Me.imgDMRQ_OFF = New System.Windows.Forms.PictureBox
        Me.ilstATT_PLNCH = New AxMSComctlLib.AxImageList
        Me.ImageList_Plorg = New AxMSComctlLib.AxImageList
        Me.ImageList1 = New AxMSComctlLib.AxImageList
        Me.ImgLst_Header = New AxMSComctlLib.AxImageList
        Me.imglst_SLorg = New AxMSComctlLib.AxImageList
        Me.imgCalcCheck = New System.Windows.Forms.PictureBox
        Me.imgCalcOptimize = New System.Windows.Forms.PictureBox
        Me.imgCalcReset = New System.Windows.Forms.PictureBox
        Me.imgSELECTED = New System.Windows.Forms.PictureBox
        Me.imgPROFNT = New System.Windows.Forms.PictureBox
        Me.imgPROPEN = New System.Windows.Forms.PictureBox
        Me.imgTABFNT = New System.Windows.Forms.PictureBox
        Me.imgTABPEN = New System.Windows.Forms.PictureBox
        Me.imgPLUS = New System.Windows.Forms.PictureBox
        Me.imgMOINS = New System.Windows.Forms.PictureBox
        Me.imgSEC_PANNE_BOIS = New System.Windows.Forms.PictureBox
        Me.imgPDF = New System.Windows.Forms.PictureBox
        Me.imgAVANCER = New System.Windows.Forms.PictureBox
        Me.imgRECULER = New System.Windows.Forms.PictureBox
        Me.lbl_Array = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txt_Array = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.cmb_Array = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.chk_Array = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmd_Array = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.frm_Array = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        CType(Me.imgPREDIM_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCopieTRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCopieSym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSemelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgADD_LIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINS_LIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUNDO_APPLY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewTubeJoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgoption_aff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgACCROCH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS3_CAPTURE_OBJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCOLORS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFRANCE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAJ_TRAV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDEBORD_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRAV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDEBORD_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSELCAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSort_ZA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSort_AZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTO_CUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgXSTEEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgREPETER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAUVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNEWCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCONSEIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgASSEMBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgACROTERE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTELET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLANCHER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUVD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPENTIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUVG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS3_CAPTURE_BAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS3_CAPTURE_NOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS3_ZOOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZOOM_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRUNMACRO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVIERGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFeuilles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPREDIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALNV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAJAUVD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAJAPPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAJNEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAJAUVG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMARQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDMRQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTREE_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTREE_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_OPTAFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPETIT_PROFIL_MINCE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPETIT_OPTIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVAL_PR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_prop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_MLU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMadagascar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_NOTE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_TPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_tpl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFACADE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCERCLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOU_REP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_comb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCOURBES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgADD_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINS_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_Filtre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_DOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_TAB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_AIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_NOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_COLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWWW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPRG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBTN_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTopArrowDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTopArrowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPETIT_SEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSTOPMACRO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_INTERNET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_AIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPETIT_MOINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPETIT_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_APPLIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLARG_MACRO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTABLEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLNTRV_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLNTRV_XY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNEW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTO_RIVE_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTO_INT_g, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTO_INT_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTO_INT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTO_RIVE_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARBA_D_APPENTIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARBA_H_APPENTIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARBA_G_APPENTIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARBA_D_NEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgARBA_G_NEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCVT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRECHERCHER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDEFAUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS1_GBAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS1_DEPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOUTRE3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTREE_ADD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTREE_NEW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTREE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logoWELVIDEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVR_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZOOM_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPR_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMARQ_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDMRQ_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ilstATT_PLNCH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageList_Plorg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLst_Header, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imglst_SLorg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCalcCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCalcOptimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCalcReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSELECTED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROFNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMOINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSEC_PANNE_BOIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAVANCER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRECULER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmd_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frm_Array, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgPREDIM_off
        '
        Me.imgPREDIM_off.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPREDIM_off.Image = CType(resources.GetObject("imgPREDIM_off.Image"), System.Drawing.Image)
        Me.imgPREDIM_off.Location = New System.Drawing.Point(128, 112)
        Me.imgPREDIM_off.Name = "imgPREDIM_off"
        Me.imgPREDIM_off.Size = New System.Drawing.Size(24, 22)
        Me.imgPREDIM_off.TabIndex = 2
        Me.imgPREDIM_off.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPREDIM_off, "#-439# optimisation")
        '
        'imgWord
        '
        Me.imgWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWord.Image = CType(resources.GetObject("imgWord.Image"), System.Drawing.Image)
        Me.imgWord.Location = New System.Drawing.Point(40, 528)
        Me.imgWord.Name = "imgWord"
        Me.imgWord.Size = New System.Drawing.Size(22, 24)
        Me.imgWord.TabIndex = 6
        Me.imgWord.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgWord, "Créer un fichier RTF + quitter (clicG) , rester (clicD)")
        '
        'imgCopieTRA
        '
        Me.imgCopieTRA.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCopieTRA.Image = CType(resources.GetObject("imgCopieTRA.Image"), System.Drawing.Image)
        Me.imgCopieTRA.Location = New System.Drawing.Point(104, 448)
        Me.imgCopieTRA.Name = "imgCopieTRA"
        Me.imgCopieTRA.Size = New System.Drawing.Size(22, 24)
        Me.imgCopieTRA.TabIndex = 7
        Me.imgCopieTRA.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgCopieTRA, "Copie translation: clicG=... clicD=1fois")
        '
        'imgCopieSym
        '
        Me.imgCopieSym.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCopieSym.Image = CType(resources.GetObject("imgCopieSym.Image"), System.Drawing.Image)
        Me.imgCopieSym.Location = New System.Drawing.Point(128, 448)
        Me.imgCopieSym.Name = "imgCopieSym"
        Me.imgCopieSym.Size = New System.Drawing.Size(22, 24)
        Me.imgCopieSym.TabIndex = 8
        Me.imgCopieSym.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgCopieSym, "Copier miroir: clicG=... clicD=dernier")
        '
        'imgTPL
        '
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTPL.Image = CType(resources.GetObject("imgTPL.Image"), System.Drawing.Image)
        Me.imgTPL.Location = New System.Drawing.Point(384, 32)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Size = New System.Drawing.Size(24, 22)
        Me.imgTPL.TabIndex = 15
        Me.imgTPL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTPL, "Choix du cartouche")
        '
        'imgVISION
        '
        Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVISION.Image = CType(resources.GetObject("imgVISION.Image"), System.Drawing.Image)
        Me.imgVISION.Location = New System.Drawing.Point(304, 112)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Size = New System.Drawing.Size(24, 22)
        Me.imgVISION.TabIndex = 16
        Me.imgVISION.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgVISION, "Export vers VISION")
        '
        'imgEFFEL
        '
        Me.imgEFFEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFEL.Image = CType(resources.GetObject("imgEFFEL.Image"), System.Drawing.Image)
        Me.imgEFFEL.Location = New System.Drawing.Point(280, 112)
        Me.imgEFFEL.Name = "imgEFFEL"
        Me.imgEFFEL.Size = New System.Drawing.Size(24, 22)
        Me.imgEFFEL.TabIndex = 17
        Me.imgEFFEL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEFFEL, "Export vers EFFEL Structures")
        '
        'imgSemelle
        '
        Me.imgSemelle.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSemelle.Image = CType(resources.GetObject("imgSemelle.Image"), System.Drawing.Image)
        Me.imgSemelle.Location = New System.Drawing.Point(256, 112)
        Me.imgSemelle.Name = "imgSemelle"
        Me.imgSemelle.Size = New System.Drawing.Size(24, 22)
        Me.imgSemelle.TabIndex = 18
        Me.imgSemelle.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSemelle, "Export vers ARCHE Semelle")
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Image = CType(resources.GetObject("imgTRACER.Image"), System.Drawing.Image)
        Me.imgTRACER.Location = New System.Drawing.Point(0, 0)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(24, 22)
        Me.imgTRACER.TabIndex = 28
        Me.imgTRACER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTRACER, "Imprimer Dessin")
        Me.imgTRACER.Visible = False
        '
        'imgARC
        '
        Me.imgARC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARC.Image = CType(resources.GetObject("imgARC.Image"), System.Drawing.Image)
        Me.imgARC.Location = New System.Drawing.Point(440, 152)
        Me.imgARC.Name = "imgARC"
        Me.imgARC.Size = New System.Drawing.Size(24, 22)
        Me.imgARC.TabIndex = 29
        Me.imgARC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgARC, "Générateur Arc Lamellé-collé")
        '
        'imgADD_LIN
        '
        Me.imgADD_LIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgADD_LIN.Image = CType(resources.GetObject("imgADD_LIN.Image"), System.Drawing.Image)
        Me.imgADD_LIN.Location = New System.Drawing.Point(136, 216)
        Me.imgADD_LIN.Name = "imgADD_LIN"
        Me.imgADD_LIN.Size = New System.Drawing.Size(24, 22)
        Me.imgADD_LIN.TabIndex = 41
        Me.imgADD_LIN.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgADD_LIN, "ajouter lignes")
        '
        'imgINS_LIN
        '
        Me.imgINS_LIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINS_LIN.Image = CType(resources.GetObject("imgINS_LIN.Image"), System.Drawing.Image)
        Me.imgINS_LIN.Location = New System.Drawing.Point(112, 216)
        Me.imgINS_LIN.Name = "imgINS_LIN"
        Me.imgINS_LIN.Size = New System.Drawing.Size(24, 22)
        Me.imgINS_LIN.TabIndex = 42
        Me.imgINS_LIN.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgINS_LIN, "insérer lignes")
        '
        'imgPROP_TABLE
        '
        Me.imgPROP_TABLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP_TABLE.Image = CType(resources.GetObject("imgPROP_TABLE.Image"), System.Drawing.Image)
        Me.imgPROP_TABLE.Location = New System.Drawing.Point(80, 216)
        Me.imgPROP_TABLE.Name = "imgPROP_TABLE"
        Me.imgPROP_TABLE.Size = New System.Drawing.Size(24, 22)
        Me.imgPROP_TABLE.TabIndex = 47
        Me.imgPROP_TABLE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP_TABLE, "Modifier Table")
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Image = CType(resources.GetObject("imgNOTE_AJ.Image"), System.Drawing.Image)
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(152, 160)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(24, 22)
        Me.imgNOTE_AJ.TabIndex = 48
        Me.imgNOTE_AJ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE_AJ, "Ajouter à la note de calcul")
        '
        'imgUNDO_APPLY
        '
        Me.imgUNDO_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNDO_APPLY.Image = CType(resources.GetObject("imgUNDO_APPLY.Image"), System.Drawing.Image)
        Me.imgUNDO_APPLY.Location = New System.Drawing.Point(128, 416)
        Me.imgUNDO_APPLY.Name = "imgUNDO_APPLY"
        Me.imgUNDO_APPLY.Size = New System.Drawing.Size(24, 22)
        Me.imgUNDO_APPLY.TabIndex = 49
        Me.imgUNDO_APPLY.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgUNDO_APPLY, "#-439#+Appliquer")
        '
        'imgNewTubeJoint
        '
        Me.imgNewTubeJoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNewTubeJoint.Image = CType(resources.GetObject("imgNewTubeJoint.Image"), System.Drawing.Image)
        Me.imgNewTubeJoint.Location = New System.Drawing.Point(264, 56)
        Me.imgNewTubeJoint.Name = "imgNewTubeJoint"
        Me.imgNewTubeJoint.Size = New System.Drawing.Size(24, 22)
        Me.imgNewTubeJoint.TabIndex = 52
        Me.imgNewTubeJoint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNewTubeJoint, "Nouvelles Attaches Tubes")
        '
        'imgoption_aff
        '
        Me.imgoption_aff.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgoption_aff.Image = CType(resources.GetObject("imgoption_aff.Image"), System.Drawing.Image)
        Me.imgoption_aff.Location = New System.Drawing.Point(304, 144)
        Me.imgoption_aff.Name = "imgoption_aff"
        Me.imgoption_aff.Size = New System.Drawing.Size(24, 22)
        Me.imgoption_aff.TabIndex = 55
        Me.imgoption_aff.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgoption_aff, "Options d'affichage")
        '
        'imgEFFORTS
        '
        Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS.Image = CType(resources.GetObject("imgEFFORTS.Image"), System.Drawing.Image)
        Me.imgEFFORTS.Location = New System.Drawing.Point(392, 216)
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Size = New System.Drawing.Size(24, 22)
        Me.imgEFFORTS.TabIndex = 58
        Me.imgEFFORTS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEFFORTS, "Efforts")
        '
        'imgACCROCH
        '
        Me.imgACCROCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgACCROCH.Image = CType(resources.GetObject("imgACCROCH.Image"), System.Drawing.Image)
        Me.imgACCROCH.Location = New System.Drawing.Point(272, 272)
        Me.imgACCROCH.Name = "imgACCROCH"
        Me.imgACCROCH.Size = New System.Drawing.Size(22, 24)
        Me.imgACCROCH.TabIndex = 62
        Me.imgACCROCH.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgACCROCH, "Accrocher une position")
        '
        'imgS3_CAPTURE_OBJ
        '
        Me.imgS3_CAPTURE_OBJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS3_CAPTURE_OBJ.Image = CType(resources.GetObject("imgS3_CAPTURE_OBJ.Image"), System.Drawing.Image)
        Me.imgS3_CAPTURE_OBJ.Location = New System.Drawing.Point(176, 140)
        Me.imgS3_CAPTURE_OBJ.Name = "imgS3_CAPTURE_OBJ"
        Me.imgS3_CAPTURE_OBJ.Size = New System.Drawing.Size(24, 22)
        Me.imgS3_CAPTURE_OBJ.TabIndex = 65
        Me.imgS3_CAPTURE_OBJ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgS3_CAPTURE_OBJ, "Capture poteaux")
        '
        'ImgQUITTER
        '
        Me.ImgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQUITTER.Image = CType(resources.GetObject("ImgQUITTER.Image"), System.Drawing.Image)
        Me.ImgQUITTER.Location = New System.Drawing.Point(48, 8)
        Me.ImgQUITTER.Name = "ImgQUITTER"
        Me.ImgQUITTER.Size = New System.Drawing.Size(24, 22)
        Me.ImgQUITTER.TabIndex = 67
        Me.ImgQUITTER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ImgQUITTER, "#-591#''Quit")
        '
        'imgCOLORS
        '
        Me.imgCOLORS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOLORS.Image = CType(resources.GetObject("imgCOLORS.Image"), System.Drawing.Image)
        Me.imgCOLORS.Location = New System.Drawing.Point(280, 144)
        Me.imgCOLORS.Name = "imgCOLORS"
        Me.imgCOLORS.Size = New System.Drawing.Size(24, 22)
        Me.imgCOLORS.TabIndex = 81
        Me.imgCOLORS.TabStop = False
        Me.imgCOLORS.Tag = "Couleurs"
        Me.ToolTip1.SetToolTip(Me.imgCOLORS, "Config couleurs")
        '
        'imgFRANCE
        '
        Me.imgFRANCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFRANCE.Image = CType(resources.GetObject("imgFRANCE.Image"), System.Drawing.Image)
        Me.imgFRANCE.Location = New System.Drawing.Point(432, 72)
        Me.imgFRANCE.Name = "imgFRANCE"
        Me.imgFRANCE.Size = New System.Drawing.Size(24, 22)
        Me.imgFRANCE.TabIndex = 82
        Me.imgFRANCE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgFRANCE, "Carte de France")
        '
        'imgNOTEPAD
        '
        Me.imgNOTEPAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTEPAD.Image = CType(resources.GetObject("imgNOTEPAD.Image"), System.Drawing.Image)
        Me.imgNOTEPAD.Location = New System.Drawing.Point(84, 161)
        Me.imgNOTEPAD.Name = "imgNOTEPAD"
        Me.imgNOTEPAD.Size = New System.Drawing.Size(24, 22)
        Me.imgNOTEPAD.TabIndex = 86
        Me.imgNOTEPAD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTEPAD, "Editer")
        '
        'imgOK_PREVIOUS
        '
        Me.imgOK_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_PREVIOUS.Image = CType(resources.GetObject("imgOK_PREVIOUS.Image"), System.Drawing.Image)
        Me.imgOK_PREVIOUS.Location = New System.Drawing.Point(165, 112)
        Me.imgOK_PREVIOUS.Name = "imgOK_PREVIOUS"
        Me.imgOK_PREVIOUS.Size = New System.Drawing.Size(24, 22)
        Me.imgOK_PREVIOUS.TabIndex = 87
        Me.imgOK_PREVIOUS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgOK_PREVIOUS, "Précédent")
        '
        'imgOK_NEXT
        '
        Me.imgOK_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_NEXT.Image = CType(resources.GetObject("imgOK_NEXT.Image"), System.Drawing.Image)
        Me.imgOK_NEXT.Location = New System.Drawing.Point(184, 112)
        Me.imgOK_NEXT.Name = "imgOK_NEXT"
        Me.imgOK_NEXT.Size = New System.Drawing.Size(24, 22)
        Me.imgOK_NEXT.TabIndex = 88
        Me.imgOK_NEXT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgOK_NEXT, "Suivant")
        '
        'imgAJ_TRAV
        '
        Me.imgAJ_TRAV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAJ_TRAV.Image = CType(resources.GetObject("imgAJ_TRAV.Image"), System.Drawing.Image)
        Me.imgAJ_TRAV.Location = New System.Drawing.Point(456, 189)
        Me.imgAJ_TRAV.Name = "imgAJ_TRAV"
        Me.imgAJ_TRAV.Size = New System.Drawing.Size(24, 22)
        Me.imgAJ_TRAV.TabIndex = 89
        Me.imgAJ_TRAV.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAJ_TRAV, "Ajouter Travée")
        '
        'imgDEBORD_D
        '
        Me.imgDEBORD_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDEBORD_D.Image = CType(resources.GetObject("imgDEBORD_D.Image"), System.Drawing.Image)
        Me.imgDEBORD_D.Location = New System.Drawing.Point(427, 189)
        Me.imgDEBORD_D.Name = "imgDEBORD_D"
        Me.imgDEBORD_D.Size = New System.Drawing.Size(24, 22)
        Me.imgDEBORD_D.TabIndex = 90
        Me.imgDEBORD_D.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgDEBORD_D, "Débord Droit")
        '
        'imgTRAV
        '
        Me.imgTRAV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRAV.Image = CType(resources.GetObject("imgTRAV.Image"), System.Drawing.Image)
        Me.imgTRAV.Location = New System.Drawing.Point(399, 189)
        Me.imgTRAV.Name = "imgTRAV"
        Me.imgTRAV.Size = New System.Drawing.Size(24, 22)
        Me.imgTRAV.TabIndex = 91
        Me.imgTRAV.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTRAV, "Modifier Travée ..")
        '
        'imgDEBORD_G
        '
        Me.imgDEBORD_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDEBORD_G.Image = CType(resources.GetObject("imgDEBORD_G.Image"), System.Drawing.Image)
        Me.imgDEBORD_G.Location = New System.Drawing.Point(371, 189)
        Me.imgDEBORD_G.Name = "imgDEBORD_G"
        Me.imgDEBORD_G.Size = New System.Drawing.Size(24, 22)
        Me.imgDEBORD_G.TabIndex = 92
        Me.imgDEBORD_G.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgDEBORD_G, "Débord gauche")
        '
        'imgSELCAS
        '
        Me.imgSELCAS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSELCAS.Image = CType(resources.GetObject("imgSELCAS.Image"), System.Drawing.Image)
        Me.imgSELCAS.Location = New System.Drawing.Point(371, 73)
        Me.imgSELCAS.Name = "imgSELCAS"
        Me.imgSELCAS.Size = New System.Drawing.Size(24, 22)
        Me.imgSELCAS.TabIndex = 93
        Me.imgSELCAS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSELCAS, "Chargement")
        '
        'imgINVERSE
        '
        Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINVERSE.Image = CType(resources.GetObject("imgINVERSE.Image"), System.Drawing.Image)
        Me.imgINVERSE.Location = New System.Drawing.Point(64, 136)
        Me.imgINVERSE.Name = "imgINVERSE"
        Me.imgINVERSE.Size = New System.Drawing.Size(24, 22)
        Me.imgINVERSE.TabIndex = 94
        Me.imgINVERSE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgINVERSE, "Inverser")
        '
        'imgSort_ZA
        '
        Me.imgSort_ZA.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSort_ZA.Image = CType(resources.GetObject("imgSort_ZA.Image"), System.Drawing.Image)
        Me.imgSort_ZA.Location = New System.Drawing.Point(384, 96)
        Me.imgSort_ZA.Name = "imgSort_ZA"
        Me.imgSort_ZA.Size = New System.Drawing.Size(24, 22)
        Me.imgSort_ZA.TabIndex = 95
        Me.imgSort_ZA.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSort_ZA, "Tri A-Z")
        '
        'imgSort_AZ
        '
        Me.imgSort_AZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSort_AZ.Image = CType(resources.GetObject("imgSort_AZ.Image"), System.Drawing.Image)
        Me.imgSort_AZ.Location = New System.Drawing.Point(360, 96)
        Me.imgSort_AZ.Name = "imgSort_AZ"
        Me.imgSort_AZ.Size = New System.Drawing.Size(24, 22)
        Me.imgSort_AZ.TabIndex = 96
        Me.imgSort_AZ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSort_AZ, "Tri A-Z")
        '
        'imgTO_CUT
        '
        Me.imgTO_CUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTO_CUT.Image = CType(resources.GetObject("imgTO_CUT.Image"), System.Drawing.Image)
        Me.imgTO_CUT.Location = New System.Drawing.Point(184, 160)
        Me.imgTO_CUT.Name = "imgTO_CUT"
        Me.imgTO_CUT.Size = New System.Drawing.Size(24, 22)
        Me.imgTO_CUT.TabIndex = 97
        Me.imgTO_CUT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTO_CUT, "Couper")
        '
        'imgXSTEEL
        '
        Me.imgXSTEEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgXSTEEL.Image = CType(resources.GetObject("imgXSTEEL.Image"), System.Drawing.Image)
        Me.imgXSTEEL.Location = New System.Drawing.Point(126, 161)
        Me.imgXSTEEL.Name = "imgXSTEEL"
        Me.imgXSTEEL.Size = New System.Drawing.Size(24, 22)
        Me.imgXSTEEL.TabIndex = 101
        Me.imgXSTEEL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgXSTEEL, "Export XSTEEL")
        '
        'imgREPETER
        '
        Me.imgREPETER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgREPETER.Image = CType(resources.GetObject("imgREPETER.Image"), System.Drawing.Image)
        Me.imgREPETER.Location = New System.Drawing.Point(224, 208)
        Me.imgREPETER.Name = "imgREPETER"
        Me.imgREPETER.Size = New System.Drawing.Size(24, 22)
        Me.imgREPETER.TabIndex = 102
        Me.imgREPETER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgREPETER, "Répéter la dernière fonction [CTRL+Y]")
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Image = CType(resources.GetObject("imgEXCEL.Image"), System.Drawing.Image)
        Me.imgEXCEL.Location = New System.Drawing.Point(105, 161)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(24, 22)
        Me.imgEXCEL.TabIndex = 103
        Me.imgEXCEL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEXCEL, "Export Excel")
        '
        'imgSAUVE
        '
        Me.imgSAUVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAUVE.Image = CType(resources.GetObject("imgSAUVE.Image"), System.Drawing.Image)
        Me.imgSAUVE.Location = New System.Drawing.Point(112, 36)
        Me.imgSAUVE.Name = "imgSAUVE"
        Me.imgSAUVE.Size = New System.Drawing.Size(24, 22)
        Me.imgSAUVE.TabIndex = 104
        Me.imgSAUVE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSAUVE, "Sauver")
        '
        'imgNEWCM
        '
        Me.imgNEWCM.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNEWCM.Image = CType(resources.GetObject("imgNEWCM.Image"), System.Drawing.Image)
        Me.imgNEWCM.Location = New System.Drawing.Point(344, 72)
        Me.imgNEWCM.Name = "imgNEWCM"
        Me.imgNEWCM.Size = New System.Drawing.Size(24, 22)
        Me.imgNEWCM.TabIndex = 105
        Me.imgNEWCM.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNEWCM, "Nouveau Portique")
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Image = CType(resources.GetObject("imgNOTE.Image"), System.Drawing.Image)
        Me.imgNOTE.Location = New System.Drawing.Point(264, 32)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(24, 22)
        Me.imgNOTE.TabIndex = 106
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Note de calcul")
        '
        'imgOUVRIR
        '
        Me.imgOUVRIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR.Image = CType(resources.GetObject("imgOUVRIR.Image"), System.Drawing.Image)
        Me.imgOUVRIR.Location = New System.Drawing.Point(84, 36)
        Me.imgOUVRIR.Name = "imgOUVRIR"
        Me.imgOUVRIR.Size = New System.Drawing.Size(24, 22)
        Me.imgOUVRIR.TabIndex = 107
        Me.imgOUVRIR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgOUVRIR, "Ouvrir")
        '
        'imgRECADRE
        '
        Me.imgRECADRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRECADRE.Image = CType(resources.GetObject("imgRECADRE.Image"), System.Drawing.Image)
        Me.imgRECADRE.Location = New System.Drawing.Point(212, 172)
        Me.imgRECADRE.Name = "imgRECADRE"
        Me.imgRECADRE.Size = New System.Drawing.Size(24, 22)
        Me.imgRECADRE.TabIndex = 108
        Me.imgRECADRE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgRECADRE, "#-600# [CTRL+W]")
        '
        'imgCONSEIL
        '
        Me.imgCONSEIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCONSEIL.Image = CType(resources.GetObject("imgCONSEIL.Image"), System.Drawing.Image)
        Me.imgCONSEIL.Location = New System.Drawing.Point(172, 188)
        Me.imgCONSEIL.Name = "imgCONSEIL"
        Me.imgCONSEIL.Size = New System.Drawing.Size(24, 22)
        Me.imgCONSEIL.TabIndex = 109
        Me.imgCONSEIL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgCONSEIL, "Conseils")
        '
        'imgASSEMBL
        '
        Me.imgASSEMBL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgASSEMBL.Image = CType(resources.GetObject("imgASSEMBL.Image"), System.Drawing.Image)
        Me.imgASSEMBL.Location = New System.Drawing.Point(236, 112)
        Me.imgASSEMBL.Name = "imgASSEMBL"
        Me.imgASSEMBL.Size = New System.Drawing.Size(24, 22)
        Me.imgASSEMBL.TabIndex = 111
        Me.imgASSEMBL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgASSEMBL, "MELODY Attaches")
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Image = CType(resources.GetObject("imgAIDE.Image"), System.Drawing.Image)
        Me.imgAIDE.Location = New System.Drawing.Point(144, 184)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(24, 22)
        Me.imgAIDE.TabIndex = 112
        Me.imgAIDE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAIDE, "Aide")
        '
        'imgUNDO
        '
        Me.imgUNDO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNDO.Image = CType(resources.GetObject("imgUNDO.Image"), System.Drawing.Image)
        Me.imgUNDO.Location = New System.Drawing.Point(59, 183)
        Me.imgUNDO.Name = "imgUNDO"
        Me.imgUNDO.Size = New System.Drawing.Size(24, 22)
        Me.imgUNDO.TabIndex = 113
        Me.imgUNDO.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgUNDO, "#-439#")
        '
        'imgACROTERE
        '
        Me.imgACROTERE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgACROTERE.Image = CType(resources.GetObject("imgACROTERE.Image"), System.Drawing.Image)
        Me.imgACROTERE.Location = New System.Drawing.Point(284, 88)
        Me.imgACROTERE.Name = "imgACROTERE"
        Me.imgACROTERE.Size = New System.Drawing.Size(24, 22)
        Me.imgACROTERE.TabIndex = 114
        Me.imgACROTERE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgACROTERE, "Acrotères")
        '
        'imgPOTELET
        '
        Me.imgPOTELET.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTELET.Image = CType(resources.GetObject("imgPOTELET.Image"), System.Drawing.Image)
        Me.imgPOTELET.Location = New System.Drawing.Point(260, 88)
        Me.imgPOTELET.Name = "imgPOTELET"
        Me.imgPOTELET.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTELET.TabIndex = 115
        Me.imgPOTELET.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPOTELET, "Potelets")
        '
        'imgPLANCHER
        '
        Me.imgPLANCHER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLANCHER.Image = CType(resources.GetObject("imgPLANCHER.Image"), System.Drawing.Image)
        Me.imgPLANCHER.Location = New System.Drawing.Point(236, 88)
        Me.imgPLANCHER.Name = "imgPLANCHER"
        Me.imgPLANCHER.Size = New System.Drawing.Size(24, 22)
        Me.imgPLANCHER.TabIndex = 116
        Me.imgPLANCHER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPLANCHER, "Planchers")
        '
        'imgAUVD
        '
        Me.imgAUVD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUVD.Image = CType(resources.GetObject("imgAUVD.Image"), System.Drawing.Image)
        Me.imgAUVD.Location = New System.Drawing.Point(208, 88)
        Me.imgAUVD.Name = "imgAUVD"
        Me.imgAUVD.Size = New System.Drawing.Size(24, 22)
        Me.imgAUVD.TabIndex = 117
        Me.imgAUVD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAUVD, "Modifier Auvent Droit")
        '
        'imgAPPENTIS
        '
        Me.imgAPPENTIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPENTIS.Image = CType(resources.GetObject("imgAPPENTIS.Image"), System.Drawing.Image)
        Me.imgAPPENTIS.Location = New System.Drawing.Point(184, 88)
        Me.imgAPPENTIS.Name = "imgAPPENTIS"
        Me.imgAPPENTIS.Size = New System.Drawing.Size(24, 22)
        Me.imgAPPENTIS.TabIndex = 118
        Me.imgAPPENTIS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAPPENTIS, "Modifier Appentis ..")
        '
        'imgNEF
        '
        Me.imgNEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNEF.Image = CType(resources.GetObject("imgNEF.Image"), System.Drawing.Image)
        Me.imgNEF.Location = New System.Drawing.Point(160, 88)
        Me.imgNEF.Name = "imgNEF"
        Me.imgNEF.Size = New System.Drawing.Size(24, 22)
        Me.imgNEF.TabIndex = 119
        Me.imgNEF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNEF, "Modifier Nef ..")
        '
        'imgAUVG
        '
        Me.imgAUVG.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUVG.Image = CType(resources.GetObject("imgAUVG.Image"), System.Drawing.Image)
        Me.imgAUVG.Location = New System.Drawing.Point(136, 88)
        Me.imgAUVG.Name = "imgAUVG"
        Me.imgAUVG.Size = New System.Drawing.Size(24, 22)
        Me.imgAUVG.TabIndex = 120
        Me.imgAUVG.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAUVG, "Modifier Auvent Gauche")
        '
        'imgS3_CAPTURE_BAR
        '
        Me.imgS3_CAPTURE_BAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS3_CAPTURE_BAR.Image = CType(resources.GetObject("imgS3_CAPTURE_BAR.Image"), System.Drawing.Image)
        Me.imgS3_CAPTURE_BAR.Location = New System.Drawing.Point(152, 140)
        Me.imgS3_CAPTURE_BAR.Name = "imgS3_CAPTURE_BAR"
        Me.imgS3_CAPTURE_BAR.Size = New System.Drawing.Size(24, 22)
        Me.imgS3_CAPTURE_BAR.TabIndex = 121
        Me.imgS3_CAPTURE_BAR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgS3_CAPTURE_BAR, "Capture Barres")
        '
        'imgS3_CAPTURE_NOE
        '
        Me.imgS3_CAPTURE_NOE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS3_CAPTURE_NOE.Image = CType(resources.GetObject("imgS3_CAPTURE_NOE.Image"), System.Drawing.Image)
        Me.imgS3_CAPTURE_NOE.Location = New System.Drawing.Point(128, 140)
        Me.imgS3_CAPTURE_NOE.Name = "imgS3_CAPTURE_NOE"
        Me.imgS3_CAPTURE_NOE.Size = New System.Drawing.Size(24, 22)
        Me.imgS3_CAPTURE_NOE.TabIndex = 122
        Me.imgS3_CAPTURE_NOE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgS3_CAPTURE_NOE, "Capture Noeud")
        '
        'imgS3_ZOOM
        '
        Me.imgS3_ZOOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS3_ZOOM.Image = CType(resources.GetObject("imgS3_ZOOM.Image"), System.Drawing.Image)
        Me.imgS3_ZOOM.Location = New System.Drawing.Point(104, 140)
        Me.imgS3_ZOOM.Name = "imgS3_ZOOM"
        Me.imgS3_ZOOM.Size = New System.Drawing.Size(24, 22)
        Me.imgS3_ZOOM.TabIndex = 123
        Me.imgS3_ZOOM.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgS3_ZOOM, "Zoom")
        '
        'imgZOOM_ON
        '
        Me.imgZOOM_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgZOOM_ON.Image = CType(resources.GetObject("imgZOOM_ON.Image"), System.Drawing.Image)
        Me.imgZOOM_ON.Location = New System.Drawing.Point(168, 32)
        Me.imgZOOM_ON.Name = "imgZOOM_ON"
        Me.imgZOOM_ON.Size = New System.Drawing.Size(24, 22)
        Me.imgZOOM_ON.TabIndex = 125
        Me.imgZOOM_ON.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgZOOM_ON, "Activer Aperçu")
        Me.imgZOOM_ON.Visible = False
        '
        'imgRUNMACRO
        '
        Me.imgRUNMACRO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRUNMACRO.Image = CType(resources.GetObject("imgRUNMACRO.Image"), System.Drawing.Image)
        Me.imgRUNMACRO.Location = New System.Drawing.Point(144, 8)
        Me.imgRUNMACRO.Name = "imgRUNMACRO"
        Me.imgRUNMACRO.Size = New System.Drawing.Size(24, 22)
        Me.imgRUNMACRO.TabIndex = 127
        Me.imgRUNMACRO.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgRUNMACRO, "Exécuter un assistant")
        Me.imgRUNMACRO.Visible = False
        '
        'imgVIERGE
        '
        Me.imgVIERGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVIERGE.Image = CType(resources.GetObject("imgVIERGE.Image"), System.Drawing.Image)
        Me.imgVIERGE.Location = New System.Drawing.Point(120, 8)
        Me.imgVIERGE.Name = "imgVIERGE"
        Me.imgVIERGE.Size = New System.Drawing.Size(24, 22)
        Me.imgVIERGE.TabIndex = 128
        Me.imgVIERGE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgVIERGE, "Installer Assistant/Application")
        Me.imgVIERGE.Visible = False
        '
        'imgFeuilles
        '
        Me.imgFeuilles.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFeuilles.Image = CType(resources.GetObject("imgFeuilles.Image"), System.Drawing.Image)
        Me.imgFeuilles.Location = New System.Drawing.Point(96, 8)
        Me.imgFeuilles.Name = "imgFeuilles"
        Me.imgFeuilles.Size = New System.Drawing.Size(24, 22)
        Me.imgFeuilles.TabIndex = 129
        Me.imgFeuilles.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgFeuilles, "Ouvrir Application")
        Me.imgFeuilles.Visible = False
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Image = CType(resources.GetObject("imgPROP.Image"), System.Drawing.Image)
        Me.imgPROP.Location = New System.Drawing.Point(432, 32)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(24, 22)
        Me.imgPROP.TabIndex = 130
        Me.imgPROP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP, "Propriétés")
        Me.imgPROP.Visible = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Image = CType(resources.GetObject("imgIMPR.Image"), System.Drawing.Image)
        Me.imgIMPR.Location = New System.Drawing.Point(36, 160)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(24, 22)
        Me.imgIMPR.TabIndex = 132
        Me.imgIMPR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgIMPR, "Impression")
        Me.imgIMPR.Visible = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Image = CType(resources.GetObject("imgEDIT.Image"), System.Drawing.Image)
        Me.imgEDIT.Location = New System.Drawing.Point(12, 160)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(24, 22)
        Me.imgEDIT.TabIndex = 134
        Me.imgEDIT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEDIT, "Aperçu de note")
        Me.imgEDIT.Visible = False
        '
        'imgSUPR
        '
        Me.imgSUPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPR.Image = CType(resources.GetObject("imgSUPR.Image"), System.Drawing.Image)
        Me.imgSUPR.Location = New System.Drawing.Point(12, 184)
        Me.imgSUPR.Name = "imgSUPR"
        Me.imgSUPR.Size = New System.Drawing.Size(24, 22)
        Me.imgSUPR.TabIndex = 135
        Me.imgSUPR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgSUPR, "Supprimer")
        Me.imgSUPR.Visible = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Image = CType(resources.GetObject("imgMAXI.Image"), System.Drawing.Image)
        Me.imgMAXI.Location = New System.Drawing.Point(12, 136)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(24, 22)
        Me.imgMAXI.TabIndex = 136
        Me.imgMAXI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgMAXI, "Tout cocher")
        Me.imgMAXI.Visible = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Image = CType(resources.GetObject("imgMINI.Image"), System.Drawing.Image)
        Me.imgMINI.Location = New System.Drawing.Point(36, 136)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(24, 22)
        Me.imgMINI.TabIndex = 137
        Me.imgMINI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgMINI, "Tout décocher")
        Me.imgMINI.Visible = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Image = CType(resources.GetObject("imgVALIDER.Image"), System.Drawing.Image)
        Me.imgVALIDER.Location = New System.Drawing.Point(60, 112)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(24, 22)
        Me.imgVALIDER.TabIndex = 138
        Me.imgVALIDER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgVALIDER, "#-856#''Valider")
        Me.imgVALIDER.Visible = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Image = CType(resources.GetObject("imgAPPLIQUER.Image"), System.Drawing.Image)
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(36, 112)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(24, 22)
        Me.imgAPPLIQUER.TabIndex = 139
        Me.imgAPPLIQUER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAPPLIQUER, "#-855#''Appliquer")
        Me.imgAPPLIQUER.Visible = False
        '
        'imgPREDIM
        '
        Me.imgPREDIM.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPREDIM.Image = CType(resources.GetObject("imgPREDIM.Image"), System.Drawing.Image)
        Me.imgPREDIM.Location = New System.Drawing.Point(12, 112)
        Me.imgPREDIM.Name = "imgPREDIM"
        Me.imgPREDIM.Size = New System.Drawing.Size(24, 22)
        Me.imgPREDIM.TabIndex = 140
        Me.imgPREDIM.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPREDIM, "Optimiser")
        '
        'imgVALNV
        '
        Me.imgVALNV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALNV.Image = CType(resources.GetObject("imgVALNV.Image"), System.Drawing.Image)
        Me.imgVALNV.Location = New System.Drawing.Point(84, 112)
        Me.imgVALNV.Name = "imgVALNV"
        Me.imgVALNV.Size = New System.Drawing.Size(24, 22)
        Me.imgVALNV.TabIndex = 141
        Me.imgVALNV.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgVALNV, "Charges Climatiques")
        '
        'imgAJAUVD
        '
        Me.imgAJAUVD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAJAUVD.Image = CType(resources.GetObject("imgAJAUVD.Image"), System.Drawing.Image)
        Me.imgAJAUVD.Location = New System.Drawing.Point(96, 88)
        Me.imgAJAUVD.Name = "imgAJAUVD"
        Me.imgAJAUVD.Size = New System.Drawing.Size(24, 22)
        Me.imgAJAUVD.TabIndex = 142
        Me.imgAJAUVD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAJAUVD, "Ajouter Auvent à droite")
        '
        'imgAJAPPEN
        '
        Me.imgAJAPPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAJAPPEN.Image = CType(resources.GetObject("imgAJAPPEN.Image"), System.Drawing.Image)
        Me.imgAJAPPEN.Location = New System.Drawing.Point(68, 88)
        Me.imgAJAPPEN.Name = "imgAJAPPEN"
        Me.imgAJAPPEN.Size = New System.Drawing.Size(24, 22)
        Me.imgAJAPPEN.TabIndex = 143
        Me.imgAJAPPEN.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAJAPPEN, "Ajouter un appentis")
        '
        'imgAJNEF
        '
        Me.imgAJNEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAJNEF.Image = CType(resources.GetObject("imgAJNEF.Image"), System.Drawing.Image)
        Me.imgAJNEF.Location = New System.Drawing.Point(40, 88)
        Me.imgAJNEF.Name = "imgAJNEF"
        Me.imgAJNEF.Size = New System.Drawing.Size(24, 22)
        Me.imgAJNEF.TabIndex = 144
        Me.imgAJNEF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAJNEF, "Ajouter une nef")
        '
        'imgAJAUVG
        '
        Me.imgAJAUVG.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAJAUVG.Image = CType(resources.GetObject("imgAJAUVG.Image"), System.Drawing.Image)
        Me.imgAJAUVG.Location = New System.Drawing.Point(12, 88)
        Me.imgAJAUVG.Name = "imgAJAUVG"
        Me.imgAJAUVG.Size = New System.Drawing.Size(24, 22)
        Me.imgAJAUVG.TabIndex = 145
        Me.imgAJAUVG.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgAJAUVG, "Ajout Auvent à gauche")
        '
        'imgMARQ
        '
        Me.imgMARQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMARQ.Image = CType(resources.GetObject("imgMARQ.Image"), System.Drawing.Image)
        Me.imgMARQ.Location = New System.Drawing.Point(10, 63)
        Me.imgMARQ.Name = "imgMARQ"
        Me.imgMARQ.Size = New System.Drawing.Size(24, 22)
        Me.imgMARQ.TabIndex = 146
        Me.imgMARQ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgMARQ, "Marquer")
        Me.imgMARQ.Visible = False
        '
        'imgDMRQ
        '
        Me.imgDMRQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDMRQ.Image = CType(resources.GetObject("imgDMRQ.Image"), System.Drawing.Image)
        Me.imgDMRQ.Location = New System.Drawing.Point(122, 63)
        Me.imgDMRQ.Name = "imgDMRQ"
        Me.imgDMRQ.Size = New System.Drawing.Size(24, 22)
        Me.imgDMRQ.TabIndex = 148
        Me.imgDMRQ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgDMRQ, "Enlever marque")
        Me.imgDMRQ.Visible = False
        '
        'imgTREE_OFF
        '
        Me.imgTREE_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTREE_OFF.Image = CType(resources.GetObject("imgTREE_OFF.Image"), System.Drawing.Image)
        Me.imgTREE_OFF.Location = New System.Drawing.Point(37, 35)
        Me.imgTREE_OFF.Name = "imgTREE_OFF"
        Me.imgTREE_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgTREE_OFF.TabIndex = 150
        Me.imgTREE_OFF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTREE_OFF, "Tout replier")
        Me.imgTREE_OFF.Visible = False
        '
        'imgTREE_ON
        '
        Me.imgTREE_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTREE_ON.Image = CType(resources.GetObject("imgTREE_ON.Image"), System.Drawing.Image)
        Me.imgTREE_ON.Location = New System.Drawing.Point(9, 35)
        Me.imgTREE_ON.Name = "imgTREE_ON"
        Me.imgTREE_ON.Size = New System.Drawing.Size(24, 22)
        Me.imgTREE_ON.TabIndex = 151
        Me.imgTREE_ON.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgTREE_ON, "Tout déplier")
        Me.imgTREE_ON.Visible = False
        '
        'imgLARG_OPTAFF
        '
        Me.imgLARG_OPTAFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_OPTAFF.Image = CType(resources.GetObject("imgLARG_OPTAFF.Image"), System.Drawing.Image)
        Me.imgLARG_OPTAFF.Location = New System.Drawing.Point(376, 296)
        Me.imgLARG_OPTAFF.Name = "imgLARG_OPTAFF"
        Me.imgLARG_OPTAFF.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_OPTAFF.TabIndex = 152
        Me.imgLARG_OPTAFF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgLARG_OPTAFF, "Arrêter l'assistant en cours")
        Me.imgLARG_OPTAFF.Visible = False
        '
        'imgPETIT_PROFIL_MINCE
        '
        Me.imgPETIT_PROFIL_MINCE.Image = CType(resources.GetObject("imgPETIT_PROFIL_MINCE.Image"), System.Drawing.Image)
        Me.imgPETIT_PROFIL_MINCE.Location = New System.Drawing.Point(436, 264)
        Me.imgPETIT_PROFIL_MINCE.Name = "imgPETIT_PROFIL_MINCE"
        Me.imgPETIT_PROFIL_MINCE.Size = New System.Drawing.Size(16, 16)
        Me.imgPETIT_PROFIL_MINCE.TabIndex = 162
        Me.imgPETIT_PROFIL_MINCE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPETIT_PROFIL_MINCE, "Profilés minces")
        '
        'ImageList1_NET
        '
        Me.ImageList1_NET.ImageStream = CType(resources.GetObject("ImageList1_NET.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1_NET.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1_NET.Images.SetKeyName(0, "OPEN")
        Me.ImageList1_NET.Images.SetKeyName(1, "QUIT")
        Me.ImageList1_NET.Images.SetKeyName(2, "CHECK")
        Me.ImageList1_NET.Images.SetKeyName(3, "HELP")
        '
        'img2
        '
        Me.img2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img2.Image = CType(resources.GetObject("img2.Image"), System.Drawing.Image)
        Me.img2.Location = New System.Drawing.Point(328, 296)
        Me.img2.Name = "img2"
        Me.img2.Size = New System.Drawing.Size(24, 22)
        Me.img2.TabIndex = 0
        Me.img2.TabStop = False
        '
        'imgPETIT_OPTIM
        '
        Me.imgPETIT_OPTIM.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPETIT_OPTIM.Image = CType(resources.GetObject("imgPETIT_OPTIM.Image"), System.Drawing.Image)
        Me.imgPETIT_OPTIM.Location = New System.Drawing.Point(416, 264)
        Me.imgPETIT_OPTIM.Name = "imgPETIT_OPTIM"
        Me.imgPETIT_OPTIM.Size = New System.Drawing.Size(16, 16)
        Me.imgPETIT_OPTIM.TabIndex = 1
        Me.imgPETIT_OPTIM.TabStop = False
        '
        'imgVAL_PR
        '
        Me.imgVAL_PR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVAL_PR.Image = CType(resources.GetObject("imgVAL_PR.Image"), System.Drawing.Image)
        Me.imgVAL_PR.Location = New System.Drawing.Point(104, 112)
        Me.imgVAL_PR.Name = "imgVAL_PR"
        Me.imgVAL_PR.Size = New System.Drawing.Size(24, 22)
        Me.imgVAL_PR.TabIndex = 3
        Me.imgVAL_PR.TabStop = False
        '
        'imgBTN_prop
        '
        Me.imgBTN_prop.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_prop.Image = CType(resources.GetObject("imgBTN_prop.Image"), System.Drawing.Image)
        Me.imgBTN_prop.Location = New System.Drawing.Point(432, 8)
        Me.imgBTN_prop.Name = "imgBTN_prop"
        Me.imgBTN_prop.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_prop.TabIndex = 4
        Me.imgBTN_prop.TabStop = False
        '
        'imgBTN_MLU
        '
        Me.imgBTN_MLU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_MLU.Image = CType(resources.GetObject("imgBTN_MLU.Image"), System.Drawing.Image)
        Me.imgBTN_MLU.Location = New System.Drawing.Point(456, 96)
        Me.imgBTN_MLU.Name = "imgBTN_MLU"
        Me.imgBTN_MLU.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_MLU.TabIndex = 5
        Me.imgBTN_MLU.TabStop = False
        '
        'imgMadagascar
        '
        Me.imgMadagascar.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMadagascar.Image = CType(resources.GetObject("imgMadagascar.Image"), System.Drawing.Image)
        Me.imgMadagascar.Location = New System.Drawing.Point(456, 72)
        Me.imgMadagascar.Name = "imgMadagascar"
        Me.imgMadagascar.Size = New System.Drawing.Size(24, 22)
        Me.imgMadagascar.TabIndex = 9
        Me.imgMadagascar.TabStop = False
        '
        'imgBTN_NOTE1
        '
        Me.imgBTN_NOTE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_NOTE1.Image = CType(resources.GetObject("imgBTN_NOTE1.Image"), System.Drawing.Image)
        Me.imgBTN_NOTE1.Location = New System.Drawing.Point(408, 8)
        Me.imgBTN_NOTE1.Name = "imgBTN_NOTE1"
        Me.imgBTN_NOTE1.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_NOTE1.TabIndex = 10
        Me.imgBTN_NOTE1.TabStop = False
        '
        'imgLARG_TPL
        '
        Me.imgLARG_TPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_TPL.Image = CType(resources.GetObject("imgLARG_TPL.Image"), System.Drawing.Image)
        Me.imgLARG_TPL.Location = New System.Drawing.Point(360, 496)
        Me.imgLARG_TPL.Name = "imgLARG_TPL"
        Me.imgLARG_TPL.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_TPL.TabIndex = 11
        Me.imgLARG_TPL.TabStop = False
        '
        'imgBTN_tpl
        '
        Me.imgBTN_tpl.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_tpl.Image = CType(resources.GetObject("imgBTN_tpl.Image"), System.Drawing.Image)
        Me.imgBTN_tpl.Location = New System.Drawing.Point(384, 8)
        Me.imgBTN_tpl.Name = "imgBTN_tpl"
        Me.imgBTN_tpl.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_tpl.TabIndex = 12
        Me.imgBTN_tpl.TabStop = False
        '
        'imgFACADE
        '
        Me.imgFACADE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFACADE.Image = CType(resources.GetObject("imgFACADE.Image"), System.Drawing.Image)
        Me.imgFACADE.Location = New System.Drawing.Point(312, 88)
        Me.imgFACADE.Name = "imgFACADE"
        Me.imgFACADE.Size = New System.Drawing.Size(24, 22)
        Me.imgFACADE.TabIndex = 13
        Me.imgFACADE.TabStop = False
        '
        'imgCERCLE
        '
        Me.imgCERCLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCERCLE.Image = CType(resources.GetObject("imgCERCLE.Image"), System.Drawing.Image)
        Me.imgCERCLE.Location = New System.Drawing.Point(336, 336)
        Me.imgCERCLE.Name = "imgCERCLE"
        Me.imgCERCLE.Size = New System.Drawing.Size(24, 22)
        Me.imgCERCLE.TabIndex = 14
        Me.imgCERCLE.TabStop = False
        '
        'imgPOU_REP
        '
        Me.imgPOU_REP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOU_REP.Image = CType(resources.GetObject("imgPOU_REP.Image"), System.Drawing.Image)
        Me.imgPOU_REP.Location = New System.Drawing.Point(192, 272)
        Me.imgPOU_REP.Name = "imgPOU_REP"
        Me.imgPOU_REP.Size = New System.Drawing.Size(24, 22)
        Me.imgPOU_REP.TabIndex = 19
        Me.imgPOU_REP.TabStop = False
        '
        'imgBTN_comb
        '
        Me.imgBTN_comb.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_comb.Image = CType(resources.GetObject("imgBTN_comb.Image"), System.Drawing.Image)
        Me.imgBTN_comb.Location = New System.Drawing.Point(360, 8)
        Me.imgBTN_comb.Name = "imgBTN_comb"
        Me.imgBTN_comb.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_comb.TabIndex = 20
        Me.imgBTN_comb.TabStop = False
        '
        'imgCOURBES
        '
        Me.imgCOURBES.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOURBES.Image = CType(resources.GetObject("imgCOURBES.Image"), System.Drawing.Image)
        Me.imgCOURBES.Location = New System.Drawing.Point(392, 72)
        Me.imgCOURBES.Name = "imgCOURBES"
        Me.imgCOURBES.Size = New System.Drawing.Size(24, 22)
        Me.imgCOURBES.TabIndex = 21
        Me.imgCOURBES.TabStop = False
        '
        'imgADD_COL
        '
        Me.imgADD_COL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgADD_COL.Image = CType(resources.GetObject("imgADD_COL.Image"), System.Drawing.Image)
        Me.imgADD_COL.Location = New System.Drawing.Point(184, 216)
        Me.imgADD_COL.Name = "imgADD_COL"
        Me.imgADD_COL.Size = New System.Drawing.Size(22, 24)
        Me.imgADD_COL.TabIndex = 22
        Me.imgADD_COL.TabStop = False
        '
        'imgINS_COL
        '
        Me.imgINS_COL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINS_COL.Image = CType(resources.GetObject("imgINS_COL.Image"), System.Drawing.Image)
        Me.imgINS_COL.Location = New System.Drawing.Point(160, 216)
        Me.imgINS_COL.Name = "imgINS_COL"
        Me.imgINS_COL.Size = New System.Drawing.Size(22, 24)
        Me.imgINS_COL.TabIndex = 23
        Me.imgINS_COL.TabStop = False
        '
        'imgBTN_Filtre
        '
        Me.imgBTN_Filtre.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_Filtre.Image = CType(resources.GetObject("imgBTN_Filtre.Image"), System.Drawing.Image)
        Me.imgBTN_Filtre.Location = New System.Drawing.Point(336, 8)
        Me.imgBTN_Filtre.Name = "imgBTN_Filtre"
        Me.imgBTN_Filtre.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_Filtre.TabIndex = 24
        Me.imgBTN_Filtre.TabStop = False
        '
        'imgFTR_off
        '
        Me.imgFTR_off.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_off.Image = CType(resources.GetObject("imgFTR_off.Image"), System.Drawing.Image)
        Me.imgFTR_off.Location = New System.Drawing.Point(64, 496)
        Me.imgFTR_off.Name = "imgFTR_off"
        Me.imgFTR_off.Size = New System.Drawing.Size(24, 22)
        Me.imgFTR_off.TabIndex = 25
        Me.imgFTR_off.TabStop = False
        '
        'imgFTR_on
        '
        Me.imgFTR_on.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_on.Image = CType(resources.GetObject("imgFTR_on.Image"), System.Drawing.Image)
        Me.imgFTR_on.Location = New System.Drawing.Point(40, 496)
        Me.imgFTR_on.Name = "imgFTR_on"
        Me.imgFTR_on.Size = New System.Drawing.Size(24, 22)
        Me.imgFTR_on.TabIndex = 26
        Me.imgFTR_on.TabStop = False
        '
        'imgFTR_Editer
        '
        Me.imgFTR_Editer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_Editer.Image = CType(resources.GetObject("imgFTR_Editer.Image"), System.Drawing.Image)
        Me.imgFTR_Editer.Location = New System.Drawing.Point(16, 496)
        Me.imgFTR_Editer.Name = "imgFTR_Editer"
        Me.imgFTR_Editer.Size = New System.Drawing.Size(24, 22)
        Me.imgFTR_Editer.TabIndex = 27
        Me.imgFTR_Editer.TabStop = False
        '
        'imgSort
        '
        Me.imgSort.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSort.Image = CType(resources.GetObject("imgSort.Image"), System.Drawing.Image)
        Me.imgSort.Location = New System.Drawing.Point(408, 96)
        Me.imgSort.Name = "imgSort"
        Me.imgSort.Size = New System.Drawing.Size(24, 22)
        Me.imgSort.TabIndex = 30
        Me.imgSort.TabStop = False
        '
        'imgLARG_DOC
        '
        Me.imgLARG_DOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_DOC.Image = CType(resources.GetObject("imgLARG_DOC.Image"), System.Drawing.Image)
        Me.imgLARG_DOC.Location = New System.Drawing.Point(408, 384)
        Me.imgLARG_DOC.Name = "imgLARG_DOC"
        Me.imgLARG_DOC.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_DOC.TabIndex = 31
        Me.imgLARG_DOC.TabStop = False
        '
        'imgLARG_TAB
        '
        Me.imgLARG_TAB.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_TAB.Image = CType(resources.GetObject("imgLARG_TAB.Image"), System.Drawing.Image)
        Me.imgLARG_TAB.Location = New System.Drawing.Point(304, 392)
        Me.imgLARG_TAB.Name = "imgLARG_TAB"
        Me.imgLARG_TAB.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_TAB.TabIndex = 32
        Me.imgLARG_TAB.TabStop = False
        '
        'imgBTN_AIDE
        '
        Me.imgBTN_AIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_AIDE.Image = CType(resources.GetObject("imgBTN_AIDE.Image"), System.Drawing.Image)
        Me.imgBTN_AIDE.Location = New System.Drawing.Point(288, 8)
        Me.imgBTN_AIDE.Name = "imgBTN_AIDE"
        Me.imgBTN_AIDE.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_AIDE.TabIndex = 33
        Me.imgBTN_AIDE.TabStop = False
        '
        'imgBTN_NOTE
        '
        Me.imgBTN_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_NOTE.Image = CType(resources.GetObject("imgBTN_NOTE.Image"), System.Drawing.Image)
        Me.imgBTN_NOTE.Location = New System.Drawing.Point(264, 8)
        Me.imgBTN_NOTE.Name = "imgBTN_NOTE"
        Me.imgBTN_NOTE.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_NOTE.TabIndex = 34
        Me.imgBTN_NOTE.TabStop = False
        '
        'imgBTN_COLOR
        '
        Me.imgBTN_COLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_COLOR.Image = CType(resources.GetObject("imgBTN_COLOR.Image"), System.Drawing.Image)
        Me.imgBTN_COLOR.Location = New System.Drawing.Point(240, 8)
        Me.imgBTN_COLOR.Name = "imgBTN_COLOR"
        Me.imgBTN_COLOR.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_COLOR.TabIndex = 35
        Me.imgBTN_COLOR.TabStop = False
        '
        'imgWWW
        '
        Me.imgWWW.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWWW.Image = CType(resources.GetObject("imgWWW.Image"), System.Drawing.Image)
        Me.imgWWW.Location = New System.Drawing.Point(216, 8)
        Me.imgWWW.Name = "imgWWW"
        Me.imgWWW.Size = New System.Drawing.Size(24, 22)
        Me.imgWWW.TabIndex = 36
        Me.imgWWW.TabStop = False
        '
        'imgPRG
        '
        Me.imgPRG.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPRG.Image = CType(resources.GetObject("imgPRG.Image"), System.Drawing.Image)
        Me.imgPRG.Location = New System.Drawing.Point(192, 8)
        Me.imgPRG.Name = "imgPRG"
        Me.imgPRG.Size = New System.Drawing.Size(24, 22)
        Me.imgPRG.TabIndex = 37
        Me.imgPRG.TabStop = False
        '
        'imgBTN_TABLE
        '
        Me.imgBTN_TABLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBTN_TABLE.Image = CType(resources.GetObject("imgBTN_TABLE.Image"), System.Drawing.Image)
        Me.imgBTN_TABLE.Location = New System.Drawing.Point(312, 8)
        Me.imgBTN_TABLE.Name = "imgBTN_TABLE"
        Me.imgBTN_TABLE.Size = New System.Drawing.Size(24, 22)
        Me.imgBTN_TABLE.TabIndex = 38
        Me.imgBTN_TABLE.TabStop = False
        '
        'imgArrowRight
        '
        Me.imgArrowRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowRight.Image = CType(resources.GetObject("imgArrowRight.Image"), System.Drawing.Image)
        Me.imgArrowRight.Location = New System.Drawing.Point(88, 416)
        Me.imgArrowRight.Name = "imgArrowRight"
        Me.imgArrowRight.Size = New System.Drawing.Size(22, 24)
        Me.imgArrowRight.TabIndex = 39
        Me.imgArrowRight.TabStop = False
        '
        'imgArrowLeft
        '
        Me.imgArrowLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowLeft.Image = CType(resources.GetObject("imgArrowLeft.Image"), System.Drawing.Image)
        Me.imgArrowLeft.Location = New System.Drawing.Point(64, 416)
        Me.imgArrowLeft.Name = "imgArrowLeft"
        Me.imgArrowLeft.Size = New System.Drawing.Size(22, 24)
        Me.imgArrowLeft.TabIndex = 40
        Me.imgArrowLeft.TabStop = False
        '
        'imgTopArrowDown
        '
        Me.imgTopArrowDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTopArrowDown.Image = CType(resources.GetObject("imgTopArrowDown.Image"), System.Drawing.Image)
        Me.imgTopArrowDown.Location = New System.Drawing.Point(32, 440)
        Me.imgTopArrowDown.Name = "imgTopArrowDown"
        Me.imgTopArrowDown.Size = New System.Drawing.Size(24, 22)
        Me.imgTopArrowDown.TabIndex = 43
        Me.imgTopArrowDown.TabStop = False
        '
        'imgTopArrowUp
        '
        Me.imgTopArrowUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTopArrowUp.Image = CType(resources.GetObject("imgTopArrowUp.Image"), System.Drawing.Image)
        Me.imgTopArrowUp.Location = New System.Drawing.Point(8, 440)
        Me.imgTopArrowUp.Name = "imgTopArrowUp"
        Me.imgTopArrowUp.Size = New System.Drawing.Size(24, 22)
        Me.imgTopArrowUp.TabIndex = 44
        Me.imgTopArrowUp.TabStop = False
        '
        'imgArrowDown
        '
        Me.imgArrowDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowDown.Image = CType(resources.GetObject("imgArrowDown.Image"), System.Drawing.Image)
        Me.imgArrowDown.Location = New System.Drawing.Point(32, 416)
        Me.imgArrowDown.Name = "imgArrowDown"
        Me.imgArrowDown.Size = New System.Drawing.Size(24, 22)
        Me.imgArrowDown.TabIndex = 45
        Me.imgArrowDown.TabStop = False
        '
        'imgArrowUp
        '
        Me.imgArrowUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowUp.Image = CType(resources.GetObject("imgArrowUp.Image"), System.Drawing.Image)
        Me.imgArrowUp.Location = New System.Drawing.Point(8, 416)
        Me.imgArrowUp.Name = "imgArrowUp"
        Me.imgArrowUp.Size = New System.Drawing.Size(24, 22)
        Me.imgArrowUp.TabIndex = 46
        Me.imgArrowUp.TabStop = False
        '
        'imgPETIT_SEC
        '
        Me.imgPETIT_SEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPETIT_SEC.Image = CType(resources.GetObject("imgPETIT_SEC.Image"), System.Drawing.Image)
        Me.imgPETIT_SEC.Location = New System.Drawing.Point(392, 264)
        Me.imgPETIT_SEC.Name = "imgPETIT_SEC"
        Me.imgPETIT_SEC.Size = New System.Drawing.Size(16, 16)
        Me.imgPETIT_SEC.TabIndex = 50
        Me.imgPETIT_SEC.TabStop = False
        '
        'imgSTOPMACRO
        '
        Me.imgSTOPMACRO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSTOPMACRO.Image = CType(resources.GetObject("imgSTOPMACRO.Image"), System.Drawing.Image)
        Me.imgSTOPMACRO.Location = New System.Drawing.Point(168, 8)
        Me.imgSTOPMACRO.Name = "imgSTOPMACRO"
        Me.imgSTOPMACRO.Size = New System.Drawing.Size(24, 22)
        Me.imgSTOPMACRO.TabIndex = 51
        Me.imgSTOPMACRO.TabStop = False
        '
        'imgLARG_INTERNET
        '
        Me.imgLARG_INTERNET.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_INTERNET.Image = CType(resources.GetObject("imgLARG_INTERNET.Image"), System.Drawing.Image)
        Me.imgLARG_INTERNET.Location = New System.Drawing.Point(184, 392)
        Me.imgLARG_INTERNET.Name = "imgLARG_INTERNET"
        Me.imgLARG_INTERNET.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_INTERNET.TabIndex = 53
        Me.imgLARG_INTERNET.TabStop = False
        '
        'imgLARG_AIDE
        '
        Me.imgLARG_AIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_AIDE.Image = CType(resources.GetObject("imgLARG_AIDE.Image"), System.Drawing.Image)
        Me.imgLARG_AIDE.Location = New System.Drawing.Point(32, 320)
        Me.imgLARG_AIDE.Name = "imgLARG_AIDE"
        Me.imgLARG_AIDE.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_AIDE.TabIndex = 54
        Me.imgLARG_AIDE.TabStop = False
        '
        'imgPETIT_MOINS
        '
        Me.imgPETIT_MOINS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPETIT_MOINS.Image = CType(resources.GetObject("imgPETIT_MOINS.Image"), System.Drawing.Image)
        Me.imgPETIT_MOINS.Location = New System.Drawing.Point(368, 264)
        Me.imgPETIT_MOINS.Name = "imgPETIT_MOINS"
        Me.imgPETIT_MOINS.Size = New System.Drawing.Size(16, 16)
        Me.imgPETIT_MOINS.TabIndex = 56
        Me.imgPETIT_MOINS.TabStop = False
        '
        'imgPETIT_PLUS
        '
        Me.imgPETIT_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPETIT_PLUS.Image = CType(resources.GetObject("imgPETIT_PLUS.Image"), System.Drawing.Image)
        Me.imgPETIT_PLUS.Location = New System.Drawing.Point(352, 264)
        Me.imgPETIT_PLUS.Name = "imgPETIT_PLUS"
        Me.imgPETIT_PLUS.Size = New System.Drawing.Size(16, 16)
        Me.imgPETIT_PLUS.TabIndex = 57
        Me.imgPETIT_PLUS.TabStop = False
        '
        'imgLARG_APPLIC
        '
        Me.imgLARG_APPLIC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_APPLIC.Image = CType(resources.GetObject("imgLARG_APPLIC.Image"), System.Drawing.Image)
        Me.imgLARG_APPLIC.Location = New System.Drawing.Point(120, 312)
        Me.imgLARG_APPLIC.Name = "imgLARG_APPLIC"
        Me.imgLARG_APPLIC.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_APPLIC.TabIndex = 59
        Me.imgLARG_APPLIC.TabStop = False
        '
        'imgLARG_MACRO
        '
        Me.imgLARG_MACRO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLARG_MACRO.Image = CType(resources.GetObject("imgLARG_MACRO.Image"), System.Drawing.Image)
        Me.imgLARG_MACRO.Location = New System.Drawing.Point(216, 304)
        Me.imgLARG_MACRO.Name = "imgLARG_MACRO"
        Me.imgLARG_MACRO.Size = New System.Drawing.Size(96, 88)
        Me.imgLARG_MACRO.TabIndex = 60
        Me.imgLARG_MACRO.TabStop = False
        '
        'imgTABLEAU
        '
        Me.imgTABLEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTABLEAU.Image = CType(resources.GetObject("imgTABLEAU.Image"), System.Drawing.Image)
        Me.imgTABLEAU.Location = New System.Drawing.Point(312, 32)
        Me.imgTABLEAU.Name = "imgTABLEAU"
        Me.imgTABLEAU.Size = New System.Drawing.Size(22, 24)
        Me.imgTABLEAU.TabIndex = 61
        Me.imgTABLEAU.TabStop = False
        '
        'imgPLNTRV_R
        '
        Me.imgPLNTRV_R.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLNTRV_R.Image = CType(resources.GetObject("imgPLNTRV_R.Image"), System.Drawing.Image)
        Me.imgPLNTRV_R.Location = New System.Drawing.Point(296, 232)
        Me.imgPLNTRV_R.Name = "imgPLNTRV_R"
        Me.imgPLNTRV_R.Size = New System.Drawing.Size(24, 22)
        Me.imgPLNTRV_R.TabIndex = 63
        Me.imgPLNTRV_R.TabStop = False
        '
        'imgPLNTRV_XY
        '
        Me.imgPLNTRV_XY.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLNTRV_XY.Image = CType(resources.GetObject("imgPLNTRV_XY.Image"), System.Drawing.Image)
        Me.imgPLNTRV_XY.Location = New System.Drawing.Point(264, 232)
        Me.imgPLNTRV_XY.Name = "imgPLNTRV_XY"
        Me.imgPLNTRV_XY.Size = New System.Drawing.Size(24, 22)
        Me.imgPLNTRV_XY.TabIndex = 64
        Me.imgPLNTRV_XY.TabStop = False
        '
        'imgNEW
        '
        Me.imgNEW.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNEW.Image = CType(resources.GetObject("imgNEW.Image"), System.Drawing.Image)
        Me.imgNEW.Location = New System.Drawing.Point(144, 32)
        Me.imgNEW.Name = "imgNEW"
        Me.imgNEW.Size = New System.Drawing.Size(24, 22)
        Me.imgNEW.TabIndex = 66
        Me.imgNEW.TabStop = False
        '
        'imgPOTO_RIVE_D
        '
        Me.imgPOTO_RIVE_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTO_RIVE_D.Image = CType(resources.GetObject("imgPOTO_RIVE_D.Image"), System.Drawing.Image)
        Me.imgPOTO_RIVE_D.Location = New System.Drawing.Point(168, 272)
        Me.imgPOTO_RIVE_D.Name = "imgPOTO_RIVE_D"
        Me.imgPOTO_RIVE_D.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTO_RIVE_D.TabIndex = 68
        Me.imgPOTO_RIVE_D.TabStop = False
        '
        'imgPOTO_INT_g
        '
        Me.imgPOTO_INT_g.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTO_INT_g.Image = CType(resources.GetObject("imgPOTO_INT_g.Image"), System.Drawing.Image)
        Me.imgPOTO_INT_g.Location = New System.Drawing.Point(128, 272)
        Me.imgPOTO_INT_g.Name = "imgPOTO_INT_g"
        Me.imgPOTO_INT_g.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTO_INT_g.TabIndex = 69
        Me.imgPOTO_INT_g.TabStop = False
        '
        'imgPOTO_INT_D
        '
        Me.imgPOTO_INT_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTO_INT_D.Image = CType(resources.GetObject("imgPOTO_INT_D.Image"), System.Drawing.Image)
        Me.imgPOTO_INT_D.Location = New System.Drawing.Point(88, 272)
        Me.imgPOTO_INT_D.Name = "imgPOTO_INT_D"
        Me.imgPOTO_INT_D.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTO_INT_D.TabIndex = 70
        Me.imgPOTO_INT_D.TabStop = False
        '
        'imgPOTO_INT
        '
        Me.imgPOTO_INT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTO_INT.Image = CType(resources.GetObject("imgPOTO_INT.Image"), System.Drawing.Image)
        Me.imgPOTO_INT.Location = New System.Drawing.Point(48, 272)
        Me.imgPOTO_INT.Name = "imgPOTO_INT"
        Me.imgPOTO_INT.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTO_INT.TabIndex = 71
        Me.imgPOTO_INT.TabStop = False
        '
        'imgPOTO_RIVE_G
        '
        Me.imgPOTO_RIVE_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOTO_RIVE_G.Image = CType(resources.GetObject("imgPOTO_RIVE_G.Image"), System.Drawing.Image)
        Me.imgPOTO_RIVE_G.Location = New System.Drawing.Point(16, 272)
        Me.imgPOTO_RIVE_G.Name = "imgPOTO_RIVE_G"
        Me.imgPOTO_RIVE_G.Size = New System.Drawing.Size(24, 22)
        Me.imgPOTO_RIVE_G.TabIndex = 72
        Me.imgPOTO_RIVE_G.TabStop = False
        '
        'imgARBA_D_APPENTIS
        '
        Me.imgARBA_D_APPENTIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARBA_D_APPENTIS.Image = CType(resources.GetObject("imgARBA_D_APPENTIS.Image"), System.Drawing.Image)
        Me.imgARBA_D_APPENTIS.Location = New System.Drawing.Point(144, 240)
        Me.imgARBA_D_APPENTIS.Name = "imgARBA_D_APPENTIS"
        Me.imgARBA_D_APPENTIS.Size = New System.Drawing.Size(24, 22)
        Me.imgARBA_D_APPENTIS.TabIndex = 73
        Me.imgARBA_D_APPENTIS.TabStop = False
        '
        'imgARBA_H_APPENTIS
        '
        Me.imgARBA_H_APPENTIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARBA_H_APPENTIS.Image = CType(resources.GetObject("imgARBA_H_APPENTIS.Image"), System.Drawing.Image)
        Me.imgARBA_H_APPENTIS.Location = New System.Drawing.Point(112, 240)
        Me.imgARBA_H_APPENTIS.Name = "imgARBA_H_APPENTIS"
        Me.imgARBA_H_APPENTIS.Size = New System.Drawing.Size(24, 22)
        Me.imgARBA_H_APPENTIS.TabIndex = 74
        Me.imgARBA_H_APPENTIS.TabStop = False
        '
        'imgARBA_G_APPENTIS
        '
        Me.imgARBA_G_APPENTIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARBA_G_APPENTIS.Image = CType(resources.GetObject("imgARBA_G_APPENTIS.Image"), System.Drawing.Image)
        Me.imgARBA_G_APPENTIS.Location = New System.Drawing.Point(80, 240)
        Me.imgARBA_G_APPENTIS.Name = "imgARBA_G_APPENTIS"
        Me.imgARBA_G_APPENTIS.Size = New System.Drawing.Size(24, 22)
        Me.imgARBA_G_APPENTIS.TabIndex = 75
        Me.imgARBA_G_APPENTIS.TabStop = False
        '
        'imgARBA_D_NEF
        '
        Me.imgARBA_D_NEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARBA_D_NEF.Image = CType(resources.GetObject("imgARBA_D_NEF.Image"), System.Drawing.Image)
        Me.imgARBA_D_NEF.Location = New System.Drawing.Point(48, 240)
        Me.imgARBA_D_NEF.Name = "imgARBA_D_NEF"
        Me.imgARBA_D_NEF.Size = New System.Drawing.Size(24, 22)
        Me.imgARBA_D_NEF.TabIndex = 76
        Me.imgARBA_D_NEF.TabStop = False
        '
        'imgARBA_G_NEF
        '
        Me.imgARBA_G_NEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgARBA_G_NEF.Image = CType(resources.GetObject("imgARBA_G_NEF.Image"), System.Drawing.Image)
        Me.imgARBA_G_NEF.Location = New System.Drawing.Point(16, 240)
        Me.imgARBA_G_NEF.Name = "imgARBA_G_NEF"
        Me.imgARBA_G_NEF.Size = New System.Drawing.Size(24, 22)
        Me.imgARBA_G_NEF.TabIndex = 77
        Me.imgARBA_G_NEF.TabStop = False
        '
        'imgCVT
        '
        Me.imgCVT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCVT.Image = CType(resources.GetObject("imgCVT.Image"), System.Drawing.Image)
        Me.imgCVT.Location = New System.Drawing.Point(416, 152)
        Me.imgCVT.Name = "imgCVT"
        Me.imgCVT.Size = New System.Drawing.Size(24, 22)
        Me.imgCVT.TabIndex = 78
        Me.imgCVT.TabStop = False
        '
        'imgRECHERCHER
        '
        Me.imgRECHERCHER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRECHERCHER.Image = CType(resources.GetObject("imgRECHERCHER.Image"), System.Drawing.Image)
        Me.imgRECHERCHER.Location = New System.Drawing.Point(232, 56)
        Me.imgRECHERCHER.Name = "imgRECHERCHER"
        Me.imgRECHERCHER.Size = New System.Drawing.Size(24, 22)
        Me.imgRECHERCHER.TabIndex = 79
        Me.imgRECHERCHER.TabStop = False
        '
        'imgDEFAUT
        '
        Me.imgDEFAUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDEFAUT.Image = CType(resources.GetObject("imgDEFAUT.Image"), System.Drawing.Image)
        Me.imgDEFAUT.Location = New System.Drawing.Point(208, 112)
        Me.imgDEFAUT.Name = "imgDEFAUT"
        Me.imgDEFAUT.Size = New System.Drawing.Size(24, 22)
        Me.imgDEFAUT.TabIndex = 80
        Me.imgDEFAUT.TabStop = False
        '
        'imgS1_GBAR
        '
        Me.imgS1_GBAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS1_GBAR.Image = CType(resources.GetObject("imgS1_GBAR.Image"), System.Drawing.Image)
        Me.imgS1_GBAR.Location = New System.Drawing.Point(408, 128)
        Me.imgS1_GBAR.Name = "imgS1_GBAR"
        Me.imgS1_GBAR.Size = New System.Drawing.Size(24, 22)
        Me.imgS1_GBAR.TabIndex = 83
        Me.imgS1_GBAR.TabStop = False
        '
        'imgS1_DEPL
        '
        Me.imgS1_DEPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS1_DEPL.Image = CType(resources.GetObject("imgS1_DEPL.Image"), System.Drawing.Image)
        Me.imgS1_DEPL.Location = New System.Drawing.Point(432, 128)
        Me.imgS1_DEPL.Name = "imgS1_DEPL"
        Me.imgS1_DEPL.Size = New System.Drawing.Size(24, 22)
        Me.imgS1_DEPL.TabIndex = 84
        Me.imgS1_DEPL.TabStop = False
        '
        'imgPOUTRE3D
        '
        Me.imgPOUTRE3D.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPOUTRE3D.Image = CType(resources.GetObject("imgPOUTRE3D.Image"), System.Drawing.Image)
        Me.imgPOUTRE3D.Location = New System.Drawing.Point(432, 96)
        Me.imgPOUTRE3D.Name = "imgPOUTRE3D"
        Me.imgPOUTRE3D.Size = New System.Drawing.Size(24, 22)
        Me.imgPOUTRE3D.TabIndex = 85
        Me.imgPOUTRE3D.TabStop = False
        '
        'imgTREE_ADD
        '
        Me.imgTREE_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTREE_ADD.Image = CType(resources.GetObject("imgTREE_ADD.Image"), System.Drawing.Image)
        Me.imgTREE_ADD.Location = New System.Drawing.Point(328, 189)
        Me.imgTREE_ADD.Name = "imgTREE_ADD"
        Me.imgTREE_ADD.Size = New System.Drawing.Size(24, 22)
        Me.imgTREE_ADD.TabIndex = 98
        Me.imgTREE_ADD.TabStop = False
        '
        'imgTREE_NEW
        '
        Me.imgTREE_NEW.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTREE_NEW.Image = CType(resources.GetObject("imgTREE_NEW.Image"), System.Drawing.Image)
        Me.imgTREE_NEW.Location = New System.Drawing.Point(301, 189)
        Me.imgTREE_NEW.Name = "imgTREE_NEW"
        Me.imgTREE_NEW.Size = New System.Drawing.Size(24, 22)
        Me.imgTREE_NEW.TabIndex = 99
        Me.imgTREE_NEW.TabStop = False
        '
        'imgTREE
        '
        Me.imgTREE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTREE.Image = CType(resources.GetObject("imgTREE.Image"), System.Drawing.Image)
        Me.imgTREE.Location = New System.Drawing.Point(272, 189)
        Me.imgTREE.Name = "imgTREE"
        Me.imgTREE.Size = New System.Drawing.Size(24, 22)
        Me.imgTREE.TabIndex = 100
        Me.imgTREE.TabStop = False
        '
        'logoWELVIDEX
        '
        Me.logoWELVIDEX.Cursor = System.Windows.Forms.Cursors.Default
        Me.logoWELVIDEX.Image = CType(resources.GetObject("logoWELVIDEX.Image"), System.Drawing.Image)
        Me.logoWELVIDEX.Location = New System.Drawing.Point(328, 124)
        Me.logoWELVIDEX.Name = "logoWELVIDEX"
        Me.logoWELVIDEX.Size = New System.Drawing.Size(138, 34)
        Me.logoWELVIDEX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.logoWELVIDEX.TabIndex = 110
        Me.logoWELVIDEX.TabStop = False
        '
        'imgOUVR_OFF
        '
        Me.imgOUVR_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVR_OFF.Image = CType(resources.GetObject("imgOUVR_OFF.Image"), System.Drawing.Image)
        Me.imgOUVR_OFF.Location = New System.Drawing.Point(60, 36)
        Me.imgOUVR_OFF.Name = "imgOUVR_OFF"
        Me.imgOUVR_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgOUVR_OFF.TabIndex = 124
        Me.imgOUVR_OFF.TabStop = False
        Me.imgOUVR_OFF.Visible = False
        '
        'imgZOOM_OFF
        '
        Me.imgZOOM_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgZOOM_OFF.Image = CType(resources.GetObject("imgZOOM_OFF.Image"), System.Drawing.Image)
        Me.imgZOOM_OFF.Location = New System.Drawing.Point(192, 32)
        Me.imgZOOM_OFF.Name = "imgZOOM_OFF"
        Me.imgZOOM_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgZOOM_OFF.TabIndex = 126
        Me.imgZOOM_OFF.TabStop = False
        Me.imgZOOM_OFF.Tag = "Désactiver Apercu"
        Me.imgZOOM_OFF.Visible = False
        '
        'imgPROP_off
        '
        Me.imgPROP_off.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP_off.Image = CType(resources.GetObject("imgPROP_off.Image"), System.Drawing.Image)
        Me.imgPROP_off.Location = New System.Drawing.Point(116, 184)
        Me.imgPROP_off.Name = "imgPROP_off"
        Me.imgPROP_off.Size = New System.Drawing.Size(24, 22)
        Me.imgPROP_off.TabIndex = 131
        Me.imgPROP_off.TabStop = False
        Me.imgPROP_off.Visible = False
        '
        'imgSUPR_OFF
        '
        Me.imgSUPR_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPR_OFF.Image = CType(resources.GetObject("imgSUPR_OFF.Image"), System.Drawing.Image)
        Me.imgSUPR_OFF.Location = New System.Drawing.Point(36, 184)
        Me.imgSUPR_OFF.Name = "imgSUPR_OFF"
        Me.imgSUPR_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgSUPR_OFF.TabIndex = 133
        Me.imgSUPR_OFF.TabStop = False
        Me.imgSUPR_OFF.Visible = False
        '
        'imgMARQ_OFF
        '
        Me.imgMARQ_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMARQ_OFF.Image = CType(resources.GetObject("imgMARQ_OFF.Image"), System.Drawing.Image)
        Me.imgMARQ_OFF.Location = New System.Drawing.Point(34, 63)
        Me.imgMARQ_OFF.Name = "imgMARQ_OFF"
        Me.imgMARQ_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgMARQ_OFF.TabIndex = 147
        Me.imgMARQ_OFF.TabStop = False
        Me.imgMARQ_OFF.Visible = False
        '
        'imgDMRQ_OFF
        '
        Me.imgDMRQ_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDMRQ_OFF.Image = CType(resources.GetObject("imgDMRQ_OFF.Image"), System.Drawing.Image)
        Me.imgDMRQ_OFF.Location = New System.Drawing.Point(66, 63)
        Me.imgDMRQ_OFF.Name = "imgDMRQ_OFF"
        Me.imgDMRQ_OFF.Size = New System.Drawing.Size(24, 22)
        Me.imgDMRQ_OFF.TabIndex = 149
        Me.imgDMRQ_OFF.TabStop = False
        Me.imgDMRQ_OFF.Visible = False
        '
        'ilstATT_PLNCH
        '
        Me.ilstATT_PLNCH.Enabled = True
        Me.ilstATT_PLNCH.Location = New System.Drawing.Point(94, 514)
        Me.ilstATT_PLNCH.Name = "ilstATT_PLNCH"
        Me.ilstATT_PLNCH.OcxState = CType(resources.GetObject("ilstATT_PLNCH.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ilstATT_PLNCH.Size = New System.Drawing.Size(38, 38)
        Me.ilstATT_PLNCH.TabIndex = 153
        '
        'ImageList_Plorg
        '
        Me.ImageList_Plorg.Enabled = True
        Me.ImageList_Plorg.Location = New System.Drawing.Point(240, 514)
        Me.ImageList_Plorg.Name = "ImageList_Plorg"
        Me.ImageList_Plorg.OcxState = CType(resources.GetObject("ImageList_Plorg.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageList_Plorg.Size = New System.Drawing.Size(38, 38)
        Me.ImageList_Plorg.TabIndex = 154
        '
        'ImageList1
        '
        Me.ImageList1.Enabled = True
        Me.ImageList1.Location = New System.Drawing.Point(191, 514)
        Me.ImageList1.Name = "ImageList1"
        Me.ImageList1.OcxState = CType(resources.GetObject("ImageList1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImageList1.Size = New System.Drawing.Size(38, 38)
        Me.ImageList1.TabIndex = 155
        '
        'ImgLst_Header
        '
        Me.ImgLst_Header.Enabled = True
        Me.ImgLst_Header.Location = New System.Drawing.Point(142, 514)
        Me.ImgLst_Header.Name = "ImgLst_Header"
        Me.ImgLst_Header.OcxState = CType(resources.GetObject("ImgLst_Header.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ImgLst_Header.Size = New System.Drawing.Size(38, 38)
        Me.ImgLst_Header.TabIndex = 156
        '
        'imglst_SLorg
        '
        Me.imglst_SLorg.Enabled = True
        Me.imglst_SLorg.Location = New System.Drawing.Point(287, 514)
        Me.imglst_SLorg.Name = "imglst_SLorg"
        Me.imglst_SLorg.OcxState = CType(resources.GetObject("imglst_SLorg.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imglst_SLorg.Size = New System.Drawing.Size(38, 38)
        Me.imglst_SLorg.TabIndex = 157
        '
        'imgCalcCheck
        '
        Me.imgCalcCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCalcCheck.Image = CType(resources.GetObject("imgCalcCheck.Image"), System.Drawing.Image)
        Me.imgCalcCheck.Location = New System.Drawing.Point(16, 562)
        Me.imgCalcCheck.Name = "imgCalcCheck"
        Me.imgCalcCheck.Size = New System.Drawing.Size(24, 22)
        Me.imgCalcCheck.TabIndex = 158
        Me.imgCalcCheck.TabStop = False
        '
        'imgCalcOptimize
        '
        Me.imgCalcOptimize.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCalcOptimize.Image = CType(resources.GetObject("imgCalcOptimize.Image"), System.Drawing.Image)
        Me.imgCalcOptimize.Location = New System.Drawing.Point(40, 562)
        Me.imgCalcOptimize.Name = "imgCalcOptimize"
        Me.imgCalcOptimize.Size = New System.Drawing.Size(24, 22)
        Me.imgCalcOptimize.TabIndex = 159
        Me.imgCalcOptimize.TabStop = False
        '
        'imgCalcReset
        '
        Me.imgCalcReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCalcReset.Image = CType(resources.GetObject("imgCalcReset.Image"), System.Drawing.Image)
        Me.imgCalcReset.Location = New System.Drawing.Point(64, 562)
        Me.imgCalcReset.Name = "imgCalcReset"
        Me.imgCalcReset.Size = New System.Drawing.Size(24, 22)
        Me.imgCalcReset.TabIndex = 160
        Me.imgCalcReset.TabStop = False
        '
        'imgSELECTED
        '
        Me.imgSELECTED.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSELECTED.Image = CType(resources.GetObject("imgSELECTED.Image"), System.Drawing.Image)
        Me.imgSELECTED.Location = New System.Drawing.Point(16, 590)
        Me.imgSELECTED.Name = "imgSELECTED"
        Me.imgSELECTED.Size = New System.Drawing.Size(24, 22)
        Me.imgSELECTED.TabIndex = 161
        Me.imgSELECTED.TabStop = False
        '
        'imgPROFNT
        '
        Me.imgPROFNT.Image = CType(resources.GetObject("imgPROFNT.Image"), System.Drawing.Image)
        Me.imgPROFNT.Location = New System.Drawing.Point(479, 216)
        Me.imgPROFNT.Name = "imgPROFNT"
        Me.imgPROFNT.Size = New System.Drawing.Size(24, 22)
        Me.imgPROFNT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgPROFNT.TabIndex = 163
        Me.imgPROFNT.TabStop = False
        '
        'imgPROPEN
        '
        Me.imgPROPEN.Image = CType(resources.GetObject("imgPROPEN.Image"), System.Drawing.Image)
        Me.imgPROPEN.Location = New System.Drawing.Point(479, 240)
        Me.imgPROPEN.Name = "imgPROPEN"
        Me.imgPROPEN.Size = New System.Drawing.Size(24, 22)
        Me.imgPROPEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgPROPEN.TabIndex = 164
        Me.imgPROPEN.TabStop = False
        '
        'imgTABFNT
        '
        Me.imgTABFNT.Image = CType(resources.GetObject("imgTABFNT.Image"), System.Drawing.Image)
        Me.imgTABFNT.Location = New System.Drawing.Point(456, 216)
        Me.imgTABFNT.Name = "imgTABFNT"
        Me.imgTABFNT.Size = New System.Drawing.Size(24, 22)
        Me.imgTABFNT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgTABFNT.TabIndex = 165
        Me.imgTABFNT.TabStop = False
        '
        'imgTABPEN
        '
        Me.imgTABPEN.Image = CType(resources.GetObject("imgTABPEN.Image"), System.Drawing.Image)
        Me.imgTABPEN.Location = New System.Drawing.Point(456, 240)
        Me.imgTABPEN.Name = "imgTABPEN"
        Me.imgTABPEN.Size = New System.Drawing.Size(24, 22)
        Me.imgTABPEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgTABPEN.TabIndex = 166
        Me.imgTABPEN.TabStop = False
        '
        'imgPLUS
        '
        Me.imgPLUS.Image = CType(resources.GetObject("imgPLUS.Image"), System.Drawing.Image)
        Me.imgPLUS.Location = New System.Drawing.Point(350, 227)
        Me.imgPLUS.Name = "imgPLUS"
        Me.imgPLUS.Size = New System.Drawing.Size(22, 22)
        Me.imgPLUS.TabIndex = 167
        Me.imgPLUS.TabStop = False
        '
        'imgMOINS
        '
        Me.imgMOINS.Image = CType(resources.GetObject("imgMOINS.Image"), System.Drawing.Image)
        Me.imgMOINS.Location = New System.Drawing.Point(327, 227)
        Me.imgMOINS.Name = "imgMOINS"
        Me.imgMOINS.Size = New System.Drawing.Size(23, 24)
        Me.imgMOINS.TabIndex = 168
        Me.imgMOINS.TabStop = False
        '
        'imgSEC_PANNE_BOIS
        '
        Me.imgSEC_PANNE_BOIS.Image = CType(resources.GetObject("imgSEC_PANNE_BOIS.Image"), System.Drawing.Image)
        Me.imgSEC_PANNE_BOIS.Location = New System.Drawing.Point(454, 263)
        Me.imgSEC_PANNE_BOIS.Name = "imgSEC_PANNE_BOIS"
        Me.imgSEC_PANNE_BOIS.Size = New System.Drawing.Size(16, 16)
        Me.imgSEC_PANNE_BOIS.TabIndex = 169
        Me.imgSEC_PANNE_BOIS.TabStop = False
        '
        'imgPDF
        '
        Me.imgPDF.Image = CType(resources.GetObject("imgPDF.Image"), System.Drawing.Image)
        Me.imgPDF.Location = New System.Drawing.Point(61, 160)
        Me.imgPDF.Name = "imgPDF"
        Me.imgPDF.Size = New System.Drawing.Size(22, 22)
        Me.imgPDF.TabIndex = 170
        Me.imgPDF.TabStop = False
        '
        'imgAVANCER
        '
        Me.imgAVANCER.Image = CType(resources.GetObject("imgAVANCER.Image"), System.Drawing.Image)
        Me.imgAVANCER.Location = New System.Drawing.Point(136, 562)
        Me.imgAVANCER.Name = "imgAVANCER"
        Me.imgAVANCER.Size = New System.Drawing.Size(24, 28)
        Me.imgAVANCER.TabIndex = 171
        Me.imgAVANCER.TabStop = False
        '
        'imgRECULER
        '
        Me.imgRECULER.Image = CType(resources.GetObject("imgRECULER.Image"), System.Drawing.Image)
        Me.imgRECULER.Location = New System.Drawing.Point(161, 561)
        Me.imgRECULER.Name = "imgRECULER"
        Me.imgRECULER.Size = New System.Drawing.Size(28, 29)
        Me.imgRECULER.TabIndex = 172
        Me.imgRECULER.TabStop = False
        '
        'ICO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(521, 656)
        Me.Controls.Add(Me.imgRECULER)
        Me.Controls.Add(Me.imgAVANCER)
        Me.Controls.Add(Me.imgPDF)
        Me.Controls.Add(Me.imgSEC_PANNE_BOIS)
        Me.Controls.Add(Me.imgMOINS)
        Me.Controls.Add(Me.imgPLUS)
        Me.Controls.Add(Me.imgTABPEN)
        Me.Controls.Add(Me.imgTABFNT)
        Me.Controls.Add(Me.imgPROPEN)
        Me.Controls.Add(Me.imgPROFNT)
        Me.Controls.Add(Me.imgPETIT_PROFIL_MINCE)
        Me.Controls.Add(Me.imgSELECTED)
        Me.Controls.Add(Me.imgCalcReset)
        Me.Controls.Add(Me.imgCalcOptimize)
        Me.Controls.Add(Me.imgCalcCheck)
        Me.Controls.Add(Me.imglst_SLorg)
        Me.Controls.Add(Me.ImgLst_Header)
        Me.Controls.Add(Me.ImageList1)
        Me.Controls.Add(Me.ImageList_Plorg)
        Me.Controls.Add(Me.ilstATT_PLNCH)
        Me.Controls.Add(Me.img2)
        Me.Controls.Add(Me.imgPETIT_OPTIM)
        Me.Controls.Add(Me.imgPREDIM_off)
        Me.Controls.Add(Me.imgVAL_PR)
        Me.Controls.Add(Me.imgBTN_prop)
        Me.Controls.Add(Me.imgBTN_MLU)
        Me.Controls.Add(Me.imgWord)
        Me.Controls.Add(Me.imgCopieTRA)
        Me.Controls.Add(Me.imgCopieSym)
        Me.Controls.Add(Me.imgMadagascar)
        Me.Controls.Add(Me.imgBTN_NOTE1)
        Me.Controls.Add(Me.imgLARG_TPL)
        Me.Controls.Add(Me.imgBTN_tpl)
        Me.Controls.Add(Me.imgFACADE)
        Me.Controls.Add(Me.imgCERCLE)
        Me.Controls.Add(Me.imgTPL)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgEFFEL)
        Me.Controls.Add(Me.imgSemelle)
        Me.Controls.Add(Me.imgPOU_REP)
        Me.Controls.Add(Me.imgBTN_comb)
        Me.Controls.Add(Me.imgCOURBES)
        Me.Controls.Add(Me.imgADD_COL)
        Me.Controls.Add(Me.imgINS_COL)
        Me.Controls.Add(Me.imgBTN_Filtre)
        Me.Controls.Add(Me.imgFTR_off)
        Me.Controls.Add(Me.imgFTR_on)
        Me.Controls.Add(Me.imgFTR_Editer)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgARC)
        Me.Controls.Add(Me.imgSort)
        Me.Controls.Add(Me.imgLARG_DOC)
        Me.Controls.Add(Me.imgLARG_TAB)
        Me.Controls.Add(Me.imgBTN_AIDE)
        Me.Controls.Add(Me.imgBTN_NOTE)
        Me.Controls.Add(Me.imgBTN_COLOR)
        Me.Controls.Add(Me.imgWWW)
        Me.Controls.Add(Me.imgPRG)
        Me.Controls.Add(Me.imgBTN_TABLE)
        Me.Controls.Add(Me.imgArrowRight)
        Me.Controls.Add(Me.imgArrowLeft)
        Me.Controls.Add(Me.imgADD_LIN)
        Me.Controls.Add(Me.imgINS_LIN)
        Me.Controls.Add(Me.imgTopArrowDown)
        Me.Controls.Add(Me.imgTopArrowUp)
        Me.Controls.Add(Me.imgArrowDown)
        Me.Controls.Add(Me.imgArrowUp)
        Me.Controls.Add(Me.imgPROP_TABLE)
        Me.Controls.Add(Me.imgNOTE_AJ)
        Me.Controls.Add(Me.imgUNDO_APPLY)
        Me.Controls.Add(Me.imgPETIT_SEC)
        Me.Controls.Add(Me.imgSTOPMACRO)
        Me.Controls.Add(Me.imgNewTubeJoint)
        Me.Controls.Add(Me.imgLARG_INTERNET)
        Me.Controls.Add(Me.imgLARG_AIDE)
        Me.Controls.Add(Me.imgoption_aff)
        Me.Controls.Add(Me.imgPETIT_MOINS)
        Me.Controls.Add(Me.imgPETIT_PLUS)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgLARG_APPLIC)
        Me.Controls.Add(Me.imgLARG_MACRO)
        Me.Controls.Add(Me.imgTABLEAU)
        Me.Controls.Add(Me.imgACCROCH)
        Me.Controls.Add(Me.imgPLNTRV_R)
        Me.Controls.Add(Me.imgPLNTRV_XY)
        Me.Controls.Add(Me.imgS3_CAPTURE_OBJ)
        Me.Controls.Add(Me.imgNEW)
        Me.Controls.Add(Me.ImgQUITTER)
        Me.Controls.Add(Me.imgPOTO_RIVE_D)
        Me.Controls.Add(Me.imgPOTO_INT_g)
        Me.Controls.Add(Me.imgPOTO_INT_D)
        Me.Controls.Add(Me.imgPOTO_INT)
        Me.Controls.Add(Me.imgPOTO_RIVE_G)
        Me.Controls.Add(Me.imgARBA_D_APPENTIS)
        Me.Controls.Add(Me.imgARBA_H_APPENTIS)
        Me.Controls.Add(Me.imgARBA_G_APPENTIS)
        Me.Controls.Add(Me.imgARBA_D_NEF)
        Me.Controls.Add(Me.imgARBA_G_NEF)
        Me.Controls.Add(Me.imgCVT)
        Me.Controls.Add(Me.imgRECHERCHER)
        Me.Controls.Add(Me.imgDEFAUT)
        Me.Controls.Add(Me.imgCOLORS)
        Me.Controls.Add(Me.imgFRANCE)
        Me.Controls.Add(Me.imgS1_GBAR)
        Me.Controls.Add(Me.imgS1_DEPL)
        Me.Controls.Add(Me.imgPOUTRE3D)
        Me.Controls.Add(Me.imgNOTEPAD)
        Me.Controls.Add(Me.imgOK_PREVIOUS)
        Me.Controls.Add(Me.imgOK_NEXT)
        Me.Controls.Add(Me.imgAJ_TRAV)
        Me.Controls.Add(Me.imgDEBORD_D)
        Me.Controls.Add(Me.imgTRAV)
        Me.Controls.Add(Me.imgDEBORD_G)
        Me.Controls.Add(Me.imgSELCAS)
        Me.Controls.Add(Me.imgINVERSE)
        Me.Controls.Add(Me.imgSort_ZA)
        Me.Controls.Add(Me.imgSort_AZ)
        Me.Controls.Add(Me.imgTO_CUT)
        Me.Controls.Add(Me.imgTREE_ADD)
        Me.Controls.Add(Me.imgTREE_NEW)
        Me.Controls.Add(Me.imgTREE)
        Me.Controls.Add(Me.imgXSTEEL)
        Me.Controls.Add(Me.imgREPETER)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgSAUVE)
        Me.Controls.Add(Me.imgNEWCM)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgOUVRIR)
        Me.Controls.Add(Me.imgRECADRE)
        Me.Controls.Add(Me.imgCONSEIL)
        Me.Controls.Add(Me.logoWELVIDEX)
        Me.Controls.Add(Me.imgASSEMBL)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgUNDO)
        Me.Controls.Add(Me.imgACROTERE)
        Me.Controls.Add(Me.imgPOTELET)
        Me.Controls.Add(Me.imgPLANCHER)
        Me.Controls.Add(Me.imgAUVD)
        Me.Controls.Add(Me.imgAPPENTIS)
        Me.Controls.Add(Me.imgNEF)
        Me.Controls.Add(Me.imgAUVG)
        Me.Controls.Add(Me.imgS3_CAPTURE_BAR)
        Me.Controls.Add(Me.imgS3_CAPTURE_NOE)
        Me.Controls.Add(Me.imgS3_ZOOM)
        Me.Controls.Add(Me.imgOUVR_OFF)
        Me.Controls.Add(Me.imgZOOM_ON)
        Me.Controls.Add(Me.imgZOOM_OFF)
        Me.Controls.Add(Me.imgRUNMACRO)
        Me.Controls.Add(Me.imgVIERGE)
        Me.Controls.Add(Me.imgFeuilles)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.imgPROP_off)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgSUPR_OFF)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgSUPR)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgPREDIM)
        Me.Controls.Add(Me.imgVALNV)
        Me.Controls.Add(Me.imgAJAUVD)
        Me.Controls.Add(Me.imgAJAPPEN)
        Me.Controls.Add(Me.imgAJNEF)
        Me.Controls.Add(Me.imgAJAUVG)
        Me.Controls.Add(Me.imgMARQ)
        Me.Controls.Add(Me.imgMARQ_OFF)
        Me.Controls.Add(Me.imgDMRQ)
        Me.Controls.Add(Me.imgDMRQ_OFF)
        Me.Controls.Add(Me.imgTREE_OFF)
        Me.Controls.Add(Me.imgTREE_ON)
        Me.Controls.Add(Me.imgLARG_OPTAFF)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(23, 465)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ICO"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Conteneur d'icones"
        CType(Me.imgPREDIM_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCopieTRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCopieSym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSemelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgADD_LIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINS_LIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNDO_APPLY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewTubeJoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgoption_aff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgACCROCH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS3_CAPTURE_OBJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOLORS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFRANCE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAJ_TRAV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDEBORD_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRAV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDEBORD_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSELCAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSort_ZA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSort_AZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTO_CUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgXSTEEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgREPETER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAUVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNEWCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCONSEIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgASSEMBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgACROTERE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTELET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLANCHER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUVD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPENTIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUVG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS3_CAPTURE_BAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS3_CAPTURE_NOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS3_ZOOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZOOM_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRUNMACRO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVIERGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFeuilles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPREDIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALNV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAJAUVD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAJAPPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAJNEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAJAUVG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMARQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDMRQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTREE_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTREE_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_OPTAFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPETIT_PROFIL_MINCE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPETIT_OPTIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVAL_PR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_prop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_MLU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMadagascar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_NOTE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_TPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_tpl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFACADE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCERCLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOU_REP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOURBES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgADD_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINS_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_Filtre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_DOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_TAB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_AIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_NOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_COLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWWW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPRG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBTN_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTopArrowDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTopArrowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPETIT_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSTOPMACRO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_INTERNET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_AIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPETIT_MOINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPETIT_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_APPLIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLARG_MACRO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTABLEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLNTRV_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLNTRV_XY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNEW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTO_RIVE_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTO_INT_g, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTO_INT_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTO_INT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTO_RIVE_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARBA_D_APPENTIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARBA_H_APPENTIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARBA_G_APPENTIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARBA_D_NEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgARBA_G_NEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCVT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRECHERCHER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDEFAUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS1_GBAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS1_DEPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOUTRE3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTREE_ADD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTREE_NEW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTREE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logoWELVIDEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVR_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZOOM_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPR_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMARQ_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDMRQ_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ilstATT_PLNCH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageList_Plorg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLst_Header, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imglst_SLorg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCalcCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCalcOptimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCalcReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSELECTED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROFNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMOINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSEC_PANNE_BOIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAVANCER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRECULER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_Array, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Array, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_Array, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_Array, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmd_Array, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frm_Array, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
