Partial Friend Class ENVIRONT
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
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
