Module modTutorialLocation

    ''' <summary>
    ''' Where the tutorial window goes beside a form: to its right when it fits on the screen, else
    ''' to its left, else against the right edge of the screen; its top follows the form's, kept on
    ''' the screen.
    ''' </summary>
    Public Function TutorialLocationBeside(ByVal frm As Form, ByVal formTutorial As Form) As Point
        Dim rectScreen As Rectangle = Screen.FromControl(frm).WorkingArea
        Dim iLeft As Integer = frm.Left + frm.Width
        Dim iTop As Integer = frm.Top

        If iLeft + formTutorial.Width > rectScreen.Right Then iLeft = frm.Left - formTutorial.Width
        If iLeft < rectScreen.Left Then iLeft = rectScreen.Right - formTutorial.Width
        If iTop + formTutorial.Height > rectScreen.Bottom Then iTop = rectScreen.Bottom - formTutorial.Height
        If iTop < rectScreen.Top Then iTop = rectScreen.Top

        Return New Point(iLeft, iTop)
    End Function

End Module
