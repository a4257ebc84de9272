Partial Class formXY
    Inherits System.Windows.Forms.Form

End Class
