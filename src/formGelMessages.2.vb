Partial Public Class formGelMessages
    Inherits System.Windows.Forms.Form

    Private Sub formGelMessages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'check if need to adjust font size
        If sSystemDpiRatio <> 1.0! Then
            ' Skipped at a ratio of exactly 1.0, where the designer font sizes are used unchanged.
            AdjustFontsDpi()
        End If

        ' These flags are reset on every load, so a result left from an earlier showing of the
        ' dialog is not read as this one's.
        iLocalExit = 0
        ' Zeroed here, not at close, so every showing starts uncancelled even if the last one
        ' ended abnormally.
        iCancelFlag = 0
        iMessageReturnFlag1 = 0

    End Sub

    ''' <summary>
    ''' Shown fires after the window first appears, unlike Load, so the message content is filled in
    ''' on a visible form.
    ''' </summary>
    Private Sub formGelMessages_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        'allows system time to display form and activity changes
        formMain.MyDelay(100)

        'show form
        ShowGelMessage()

    End Sub

    Private Sub CloseFormGelMessages()

        ' Any failure while closing goes to the shared error handler rather than being raised to
        ' the caller.
        On Error GoTo Err_Renamed

        ' Restores the normal cursor before closing so a wait cursor set on this form does not
        ' outlast it.
        Cursor = Cursors.Default

        Me.Close()
        ' Keeps the normal path from falling through into the error block.
        Exit Sub

Err_Renamed:
        ' Set before the handler call so the error is tagged with this routine's name.
        cLocation = "formGelMessages: CloseFormGelMessage"
        GeneralErrorHandler()

    End Sub

End Class
