Partial Public Class formXYMessages

    ' What the Bezier pages hand back to formXY (formXY.11.vb compares the flag with 2).
    Public Enum EnumXYBezierMessagesReturnsType
        ReturnToSetup = 2
    End Enum

End Class
