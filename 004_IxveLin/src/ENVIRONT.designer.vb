Partial Friend Class ENVIRONT
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkLock_ML_val As System.Windows.Forms.CheckBox
    Public WithEvents chkNoMsgDefGraph As System.Windows.Forms.CheckBox
    Public WithEvents chkOpenData_OnFileByCmdLine As System.Windows.Forms.CheckBox
    Public WithEvents chkOpenData_OnMnuNew As System.Windows.Forms.CheckBox
    Public WithEvents chkUseFont As System.Windows.Forms.CheckBox
    Public WithEvents chk_AlwaysSaveBL01_ForAS As System.Windows.Forms.CheckBox
    Public WithEvents chk_Open01by07 As System.Windows.Forms.CheckBox
    Public WithEvents cmbICO As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_AD_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_AD_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_AD_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_AS_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_MP_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_MP_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_MP_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmb_DefaultSettings As System.Windows.Forms.ComboBox
    Public WithEvents cmb_Fond_DS1 As System.Windows.Forms.ComboBox
    Public WithEvents cmb_Fond_DS3 As System.Windows.Forms.ComboBox
    Public WithEvents cmdENCAS_fenCTRL As System.Windows.Forms.Button
    Public WithEvents dColor As System.Windows.Forms.ColorDialog
    Public WithEvents dFont As System.Windows.Forms.FontDialog
    Public WithEvents dOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents dPrint As System.Windows.Forms.PrintDialog
    Public WithEvents dSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents frmICO_PROPSAV As System.Windows.Forms.GroupBox
    Public WithEvents frmICO_PROPSAV_AD As System.Windows.Forms.GroupBox
    Public WithEvents frmICO_PROPSAV_MP As System.Windows.Forms.GroupBox
    Public WithEvents lblNotaFont As System.Windows.Forms.Label
    Public WithEvents lblOPEN_FEN_PROP As System.Windows.Forms.Label
    Public WithEvents lbl_Fond As System.Windows.Forms.Label
    Public WithEvents lbl_Fond_DS1 As System.Windows.Forms.Label
    Public WithEvents lbl_Fond_DS3 As System.Windows.Forms.Label
    Public WithEvents cmbIcoPROPSAVE_AS_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPSAVE_AS_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPSAV_AS As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoPROPQUIT_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_S3 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPQUIT As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoPROPQUIT_MP_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_MP_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_MP_S3 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPQUIT_MP As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoPROPQUIT_AS_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_AS_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_AS_S3 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPQUIT_AS As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoPROPQUIT_AD_S1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_AD_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPQUIT_AD_S3 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPQUIT_AD As System.Windows.Forms.GroupBox
    Public WithEvents chkMnuDer_FicAff As System.Windows.Forms.CheckBox
    Public WithEvents chkCalculerFicDer As System.Windows.Forms.CheckBox
    Public WithEvents chkMnuDer_FicBLF As System.Windows.Forms.CheckBox
    Public WithEvents chkMnuDer_FicUTI As System.Windows.Forms.CheckBox
    Public WithEvents cmbAD_onSAVE_Note As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPDISP_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPDISP_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPDISP_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPDISP As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoOPEN_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoOPEN_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoOPEN_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_OPEN As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoDISP_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoDISP_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoDISP_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_DISP As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoPROPNOTE_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPNOTE_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoPROPNOTE_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_PROPNOTE As System.Windows.Forms.GroupBox
    Public WithEvents cmbIcoNOTE_S3 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoNOTE_S2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbIcoNOTE_S1 As System.Windows.Forms.ComboBox
    Public WithEvents frmICO_NOTE As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
#End Region 
End Class
