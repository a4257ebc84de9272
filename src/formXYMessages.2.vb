Partial Public Class formXYMessages
    Inherits System.Windows.Forms.Form


	Private Sub formXYMessages_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		If sSystemDpiRatio <> 1 Then	'change fonts for high dpi
			Call AdjustFontsDpi()
		End If

		iLocalExit = 0				'change to 1 on exit
		iCancelFlag = 0				' signals a cancel to the calling forms
		' These flags are shared with the calling forms, so they are cleared on every load before
		' any reply from this dialog is read.
		iMessageReturnFlag1 = 0
		' Reparenting the labels onto the picture boxes makes their Location relative to the image
		' and lets a transparent label background show the picture instead of the form.
		LabelXYSetColors1.Parent = PictureBoxXYSetColors
		LabelXYTilt3.Parent = PictureBoxXYTilt
		LabelXYTilt3.Text = ""
		LabelXYTilt4.Text = ""
	End Sub

	Private Sub formXYMessages_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		' This runs in Shown rather than Load, so the form is already on screen; the 100 ms wait
		' comes before the message is chosen.
		formMain.MyDelay(100)
		ShowXYMessage()	'show correct message

	End Sub

	Private Sub CloseFormXYMessages()
		On Error GoTo ErrorHandler
		Me.Cursor = Cursors.Default
		Me.Close()	'close the form

		Exit Sub
ErrorHandler:
		' cLocation is set first so the shared handler is given this routine's name.
		cLocation = "formXYMessages: CloseFormXYMessages"
		Call GeneralErrorHandler()
		Exit Sub
	End Sub


End Class
