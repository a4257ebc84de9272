Imports unscanit_7

' The program's start: the demo splash pages, the startup page, then the main window.
Public Class StartTests

    <Fact>
    Public Sub ProgramStartsThroughSplashPagesToMainWindow()
        Ui.Run(Sub()
                   Dim cPages As List(Of String) = Ui.StartMain()
                   Dim f As formMain = Global.unscanit_7.My.MyProject.Forms.formMain
                   Assert.True(f.Visible)
                   Assert.Contains("Demo", f.Text)
                   Assert.True(f.mnuMainDigitize.Visible)
                   Assert.False(f.mnuMainAnalyze.Visible)
                   Assert.True(cPages.Count >= 2, String.Join(" / ", cPages))
                   Assert.Empty(Ui.Answered)
               End Sub)
    End Sub

End Class
