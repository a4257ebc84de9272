Partial Public Class formMain

    Private bShownRaised As Boolean = False

    ' Shown is raised once, when the form is first displayed. Mono raises it from inside the
    ' Visible change and marks it raised only afterwards, so the Visible toggle of LoadRegData
    ' (called from formMain_Shown) would raise it again without end.
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        If bShownRaised Then Exit Sub
        bShownRaised = True
        MyBase.OnShown(e)
    End Sub

End Class
