Module modDisabledChildMouse

    ''' <summary>
    ''' Mono hands a click on a disabled child (a setup icon while digitizing, the search box, a
    ''' Gaussian peak box on the density profile) on to its parent with the child's own
    ''' coordinates; such a click is given back the place in the parent where it was made. Any
    ''' other event is returned as it is.
    ''' </summary>
    Public Function MouseEventWhereMade(ByVal ctlParent As Control, ByVal e As MouseEventArgs) As MouseEventArgs
        Dim ptPointer As Point = Control.MousePosition
        Dim ctlUnder As Control = ctlParent.GetChildAtPoint(ctlParent.PointToClient(ptPointer), GetChildAtPointSkip.Invisible)
        If ctlUnder IsNot Nothing AndAlso Not ctlUnder.Enabled AndAlso ctlUnder.PointToClient(ptPointer) = e.Location Then _
            Return New MouseEventArgs(e.Button, e.Clicks, e.X + ctlUnder.Left, e.Y + ctlUnder.Top, e.Delta)
        Return e
    End Function

End Module
