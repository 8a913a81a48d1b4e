Partial Friend Class ML_Tab_cmb
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents imgFTR_activer As System.Windows.Forms.PictureBox
	Public WithEvents imgFTR_Editer As System.Windows.Forms.PictureBox
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
#End Region 
End Class
