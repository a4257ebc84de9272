Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires each time the form regains focus, not just on first display, so GelMenuCheck
    ''' reruns on every switch back to this window.
    ''' </summary>
    Private Sub formGel_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        'This sub activates the GelMenuCheck sub when the Gel Analysis form is displayed 

        GelMenuCheck()

    End Sub

    Private Sub formGel_FormClosing(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                Handles MyBase.FormClosing

        'If form is closed by double-clicking next to the icon, the "you need to save your work?" prompt comes up on exit

        If iAutoExitFlag = 1 And iLocalExit = 0 Then
            ' Cancelling keeps the form open on this pass, and clearing the flag first means the
            ' next close with iLocalExit still 0 takes the ElseIf branch and is not cancelled
            ' again.
            e.Cancel = True
            iAutoExitFlag = 0
            CloseFormGel()
        ElseIf iLocalExit = 0 Then
            ' Here the close is not cancelled, so the form closes after CloseFormGel returns; when
            ' iLocalExit is nonzero, closing skips CloseFormGel entirely.
            CloseFormGel()
        End If

    End Sub

    ''' <summary>
    ''' One handler serves the panel and the listed buttons; keys other than the four arrows are
    ''' left with their default handling.
    ''' </summary>
    Private Sub PreviewKey_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles PanelGelMain.PreviewKeyDown, ButtonGelAnalyze.PreviewKeyDown, ButtonDensityAdd.PreviewKeyDown, ButtonDensityDelete.PreviewKeyDown, ButtonDensityResolve.PreviewKeyDown, ButtonGelMessageMainHelp.PreviewKeyDown

        'This sub allows the Panel and all panel objects to accept an arrow key press via preview key down
        'and pass it to the keydown event sub

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Without this, Windows Forms uses arrow keys to move focus between controls, and the
            ' KeyDown event of these controls never sees them.
            e.IsInputKey = True
        End If

    End Sub

End Class
