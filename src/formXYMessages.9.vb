Partial Public Class formXYMessages

    ' What the Bezier pages hand back to formXY (formXY.11.vb compares the flag with 2).
    Public Enum EnumXYBezierMessagesReturnsType
        ReturnToSetup = 2
    End Enum

    ''' <summary>
    ''' Makes the pen the tilt pages draw the tilt line with (its colour is set per tilt band) and
    ''' the hot spots of the icons drawn at the line's ends: the middle of each icon, as on formXY.
    ''' </summary>
    Private Sub SetXYTiltDrawing(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        xyTiltPen = New Pen(Color.Navy, 2)

        ptHotSpotIconXmin = New Point(My.Resources.xySetupIconXmin.Width \ 2, My.Resources.xySetupIconXmin.Height \ 2)
        ptHotSpotIconXmax = New Point(My.Resources.xySetupIconXmax.Width \ 2, My.Resources.xySetupIconXmax.Height \ 2)
        ptHotSpotIconOrigin = New Point(My.Resources.xySetupIconOrigin.Width \ 2, My.Resources.xySetupIconOrigin.Height \ 2)
        ptHotSpotIconRTheta1 = New Point(My.Resources.xySetupIconRTheta.Width \ 2, My.Resources.xySetupIconRTheta.Height \ 2)

    End Sub

End Class
