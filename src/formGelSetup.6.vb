Partial Public Class formGelSetup

    Private Sub CloseFormGelSetup()
        Throw New NotImplementedException("issue 9")
    End Sub

    Private Sub ShowGelDemoSetup()
        Throw New NotImplementedException("issue 9")
    End Sub

    Public Sub AssignDemoSampleValues()
        Throw New NotImplementedException("issue 9")
    End Sub

    Private Function myCInt(ByVal x As Object) As Integer
        Throw New NotImplementedException("issue 9")
    End Function

    Private Function myCSng(ByVal x As Object) As Single
        Throw New NotImplementedException("issue 9")
    End Function

    Private Sub DSSetFormTutorialLocation()
        Throw New NotImplementedException("issue 9")
    End Sub

End Class
