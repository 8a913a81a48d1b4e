Partial Class ICO
    Inherits System.Windows.Forms.Form
#Region "Elements du formulaire"
#End Region
End Class
