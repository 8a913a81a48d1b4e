Friend Class BL_ASS
    Inherits System.Windows.Forms.Form
End Class
