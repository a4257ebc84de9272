Partial Public Class formXY

    Private Sub PBSetIconLayout()
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub DSSetDrawVariables()
        Throw New NotImplementedException("issue 7")
    End Sub

    Private Sub DSSetFormTutorialLocation()
        Throw New NotImplementedException("issue 7")
    End Sub

    Public Sub DSTutorialUpdateIcons()
        Throw New NotImplementedException("issue 7")
    End Sub

End Class
