Partial Public Class formFloating

    Private Sub FindTutorialActionLocationsXY()
        Throw New NotImplementedException("issue 7")
    End Sub

End Class
