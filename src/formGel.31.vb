Partial Public Class formGel

    Private Const rgbMax As Integer = 255
    Private Const hsbMax As Integer = 100
    Private ScreenX As Integer = Screen.PrimaryScreen.Bounds.Width

    Private Enum eGelView
        GelView100 = 1
        GelView200 = 2
        GelView400 = 4
        GelView800 = 8
        GelViewActual = 100
        GelView50 = -1
    End Enum

    Private Enum eGelTutorial
        GelMainMessageFinished = 0
    End Enum

    Private Sub InitializeComponent()
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub DrawDirectionalArrow()
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub DSSetFormTutorialLocation()
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub DrawSegLabel(ByVal i As Integer)
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub DrawSetupGridAll()
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub PBScrollDragSegBox(ByVal iX As Integer, ByVal iY As Integer)
        Throw New NotImplementedException("issue 10")
    End Sub

    Private Sub ShowResultsMessage()
        Throw New NotImplementedException("issue 10")
    End Sub

End Class
