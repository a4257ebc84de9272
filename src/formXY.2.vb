' On activation the form calls XYMenuCheck; on closing it calls CloseFormXY unless iLocalExit is
' nonzero.
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    Private Sub formXY_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        XYMenuCheck()
    End Sub

    Private Sub formXY_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When iAutoExitFlag is 1, this close is cancelled and the flag reset to 0 before
        ' CloseFormXY runs.
        If iAutoExitFlag = 1 And iLocalExit = 0 Then
            e.Cancel = True
            iAutoExitFlag = 0
            CloseFormXY()
        ElseIf iLocalExit = 0 Then
            CloseFormXY()
        End If
    End Sub
End Class
