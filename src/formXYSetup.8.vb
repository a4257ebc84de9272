Partial Public Class formXYSetup

    Private Sub InitializeComponent()
        Throw New NotImplementedException("issue 6")
    End Sub

    Private Sub CloseFormXYSetup()
        Throw New NotImplementedException("issue 6")
    End Sub

    Private Sub GeneralErrorHandler()
        Throw New NotImplementedException("issue 6")
    End Sub

    Private Function myCInt(ByVal x As Object) As Integer
        Throw New NotImplementedException("issue 6")
    End Function

    Private Function myCSng(ByVal x As Object) As Single
        Throw New NotImplementedException("issue 6")
    End Function

    Private Sub AdjustFontsDpi()
        Throw New NotImplementedException("issue 6")
    End Sub

    Private Sub DSSetFormTutorialLocation()
        Throw New NotImplementedException("issue 6")
    End Sub

End Class
