' Sets iLocalExit to 1 whenever the form begins closing, whatever the reason.
Partial Public Class formSave
    Inherits System.Windows.Forms.Form

    Private Sub formSave_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        iLocalExit = 1
    End Sub
End Class
