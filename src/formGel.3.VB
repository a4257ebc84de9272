Partial Class formGel
    Inherits System.Windows.Forms.Form

End Class
