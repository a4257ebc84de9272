Partial Public Class formGel

    Private Sub DSSearchSegments()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub DSResultsSegments()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub DSDensityMinMax()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub PBDrawDensityCurve()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub DSDensityFindPeaks()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub DSDensityRestorePeaks()
        Throw New NotImplementedException("issue 11")
    End Sub

    Private Sub DSDensitySetBaselineNewPositions()
        Throw New NotImplementedException("issue 11")
    End Sub

End Class
