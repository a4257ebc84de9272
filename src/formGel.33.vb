Partial Public Class formGel

    Private Sub DSConcentrationLSQ()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub DSMolecularWeightLSQ()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub DSRelativeMobility()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub DSRelativeMobilityLSQ()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub DSPixelCalibrationLSQ()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub DSCalibrationMinMax()
        Throw New NotImplementedException("issue 12")
    End Sub

    Private Sub PBDrawCalibrationCurve()
        Throw New NotImplementedException("issue 12")
    End Sub

End Class
