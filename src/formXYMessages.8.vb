' Shows the pending Err error in a Retry/Cancel box titled with cLocation, then closes the form on
' Cancel or stays open on Retry.
Option Strict Off
Option Explicit On

Imports System.Math


Partial Public Class formXYMessages
	Inherits System.Windows.Forms.Form

	Private Sub GeneralErrorHandler()

        ' The cursor is restored before anything else, even when no error is pending.
        Me.Cursor = Cursors.Default

        If Err.Number <> 0 Then
            cMessage = "A general error of type..." & vbCrLf _
                       & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf _
                       & "occurred in module... " & vbCrLf _
                       & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf _
                       & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf _
                       & "Example Vendor, Inc." & vbCrLf _
                       & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf _
                       & "E-mail: support@vendor.example"

            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Clearing Err means a later call sees 0 and stays silent until a new error occurs.
            Err.Clear()
            If iMessageButton = vbCancel Then
                CloseFormXYMessages()
            Else
                'stay in this form
            End If
        End If

    End Sub

End Class
