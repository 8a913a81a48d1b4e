Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class BL06_OptAff
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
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
    Public WithEvents txtBL06_DxElevCoupe As System.Windows.Forms.TextBox
    Public WithEvents txtBL06_DyElevDessus As System.Windows.Forms.TextBox
    Public WithEvents cmb_PosCoupe As System.Windows.Forms.ComboBox
    Public WithEvents cmb_PosDessus As System.Windows.Forms.ComboBox
    Public WithEvents lblopted As System.Windows.Forms.Label
    Public WithEvents lblBL06_PosCoupe As System.Windows.Forms.Label
    Public WithEvents lblBL06_PosDessus As System.Windows.Forms.Label
    Public WithEvents lblBL06_Positions As System.Windows.Forms.Label
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblBL06_Vues As System.Windows.Forms.Label
    Public WithEvents _URTF_DIs_1 As System.Windows.Forms.Label
    Public WithEvents _SSTab4_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblBouAME_EffVal As System.Windows.Forms.Label
    Public WithEvents _chkBL06_TraitCoupe_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Tx_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Tx_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAIL_Num_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAME_Num_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Axe_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Axe_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAME_CDG_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAIL_CDG_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_pou_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_pou_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_pou_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_pou_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_PLa_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_PLe_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_PLa_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_PLe_1 As System.Windows.Forms.CheckBox
    Public WithEvents lblBL06_Elev_BouAil As System.Windows.Forms.Label
    Public WithEvents lblBL06_Elev_BouAme As System.Windows.Forms.Label
    Public WithEvents lblBL06_Elev_BouTx As System.Windows.Forms.Label
    Public WithEvents lblBL06_Elev_BouNum As System.Windows.Forms.Label
    Public WithEvents lblBL06_Elev_BouAxe As System.Windows.Forms.Label
    Public WithEvents lblBL06_Elev_BouCDG As System.Windows.Forms.Label
    Public WithEvents _Label17_0 As System.Windows.Forms.Label
    Public WithEvents _Label18_0 As System.Windows.Forms.Label
    Public WithEvents _Label19_0 As System.Windows.Forms.Label
    Public WithEvents _Label20_0 As System.Windows.Forms.Label
    Public WithEvents _Label21_0 As System.Windows.Forms.Label
    Public WithEvents _Label22_0 As System.Windows.Forms.Label
    Public WithEvents _Line3_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line4_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents BL6_Elev_BOU As System.Windows.Forms.GroupBox
    Public WithEvents _chk6_Msk_trouAIL_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_trouAME_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLe_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PLa_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouD_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_Msk_PouG_1 As System.Windows.Forms.CheckBox
    Public WithEvents _frmMSK_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmbBouAME_EffVec As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouAME_EffVal As System.Windows.Forms.ComboBox
    Public WithEvents cmbEffBou_numax As System.Windows.Forms.ComboBox
    Public WithEvents _SSTab4_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _chk6_CotY_BouAIL_PLe_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_PLa_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_PLe_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_PLa_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAIL_pou_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotY_BouAME_pou_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAIL_pou_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chk6_CotX_BouAME_pou_2 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Tx_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Tx_2 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAIL_Num_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAME_Num_2 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbBL06_BouAIL_Axe_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbBL06_BouAME_Axe_2 As System.Windows.Forms.ComboBox
    Public WithEvents _chkBL06_BouAME_CDG_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkBL06_BouAIL_CDG_2 As System.Windows.Forms.CheckBox
    Public WithEvents _Line4_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line3_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Label22_2 As System.Windows.Forms.Label
    Public WithEvents _Label21_2 As System.Windows.Forms.Label
    Public WithEvents _Label20_2 As System.Windows.Forms.Label
    Public WithEvents _Label19_2 As System.Windows.Forms.Label
    Public WithEvents _Label18_2 As System.Windows.Forms.Label
    Public WithEvents _Label17_2 As System.Windows.Forms.Label
#End Region
End Class
