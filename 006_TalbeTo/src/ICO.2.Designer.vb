Partial Class ICO
    Inherits System.Windows.Forms.Form

End Class
