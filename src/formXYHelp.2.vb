' On load, rescales fonts unless the DPI ratio is 1, resets the exit and cancel flags, chooses the
' icon by help page and hides both help menus.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 
    Private Sub formXYHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If sSystemDpiRatio <> 1 Then
            Call AdjustFontsDpi()
        End If

        iLocalExit = 0
        iCancelFlag = 0

        ' Any value other than HelpGraph gets the XY icon.
        If cHelpPage = "HelpGraph" Then
            Me.Icon = My.Resources.iconHelpGraph
        Else
            Me.Icon = My.Resources.iconHelpXY
        End If

        mnuHelpGraph.Visible = False
        mnuHelpXY.Visible = False

    End Sub
End Class
