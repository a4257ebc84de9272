Module modScreenImage

    ''' <summary>
    ''' Copies the area of the screen that a window covers to the clipboard as an image, for the
    ''' Copy Screen Image items of the digitizing, gel and graph windows.
    ''' </summary>
    Public Sub CopyWindowImageToClipboard(ByVal frmWindow As Form)
        Dim bmpScreen As New Bitmap(frmWindow.Bounds.Width, frmWindow.Bounds.Height)
        Dim gScreen As Graphics = Graphics.FromImage(bmpScreen)
        gScreen.CopyFromScreen(frmWindow.Bounds.Location, Point.Empty, frmWindow.Bounds.Size)
        gScreen.Dispose()
        Clipboard.SetImage(bmpScreen)
    End Sub

End Module
