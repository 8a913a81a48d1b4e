Partial Class SECTION
    Inherits System.Windows.Forms.Form

    Public WithEvents cmb_SectionType As System.Windows.Forms.ComboBox
    Public WithEvents imgAPERCU As System.Windows.Forms.PictureBox
    Public WithEvents lbl_SectionForm As System.Windows.Forms.Label
    Public WithEvents lbl_SectionType As System.Windows.Forms.Label
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents lblUNITE As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents UNITE_SECTION As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
