Partial Public Class formXY

    Private Sub DSDigPixelTest()
        Throw New NotImplementedException("issue 8")
    End Sub

    Private Sub DSDigPause()
        Throw New NotImplementedException("issue 8")
    End Sub

    Private Sub DSDigDelete()
        Throw New NotImplementedException("issue 8")
    End Sub

    Private Sub DSDigErase()
        Throw New NotImplementedException("issue 8")
    End Sub

    Private Sub DSDigShift()
        Throw New NotImplementedException("issue 8")
    End Sub

    Private Sub DSDigSearchManualSymbol()
        Throw New NotImplementedException("issue 8")
    End Sub

End Class
