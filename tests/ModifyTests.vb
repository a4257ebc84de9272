' Drives the Modify Image form through its own menu and toolbar handlers on a test-drawn image,
' checking results against traced pixel positions. OpenModify starts the main window, queues the
' drawn BMP for the open-file dialog, shows the form and checks it loaded. Tests then click items
' and read the result back in one of two ways: SaveAs queues an output path for the save dialog
' and reads the written file, while other checks read the form's current image directly.
' Ui.FileAnswers is consumed one path per file dialog, in order, so a path must be queued before
' each action that opens one. CloseModify clears the program's default instance so the next
' OpenModify builds a new form.
Imports System.Drawing.Imaging
Imports System.IO
Imports unscanit_7

' Modify Image (formModify) through its own menu handlers, on an image the test draws.
Public Class ModifyTests

    ' 40 x 20: left half red, right half white, one blue pixel at (2, 3); a BMP, which stores no resolution.
    Private Shared Function DrawTestImage() As String
        Dim cPath As String = Path.Combine(Ui.TempDir, "modify-in.bmp")
        Using bmp As New Bitmap(40, 20)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                ' Red covers x 0 to 19 and white covers x 20 to 39, so every rotate or flip moves
                ' a known colour boundary.
                g.FillRectangle(Brushes.Red, 0, 0, 20, 20)
            End Using
            bmp.SetPixel(2, 3, Color.Blue)
            bmp.Save(cPath, ImageFormat.Bmp)
        End Using
        Return cPath
    End Function

    Private Shared Function OpenModify() As formModify
        Ui.StartMain()
        ' Clearing drops paths left queued by an earlier test, which this form's open dialog would
        ' otherwise take first.
        Ui.FileAnswers.Clear()
        Ui.FileAnswers.Enqueue(DrawTestImage())
        Dim f As formModify = Global.unscanit_7.My.MyProject.Forms.formModify
        f.Show()
        ' The assertion's message lists every dialog answered, so a failed load shows what the
        ' program asked.
        Ui.Pump(300)
        Assert.True(CBool(Ui.GetValue(f, "bModifyImageLoaded")), String.Join(" / ", Ui.Answered))
        Return f
    End Function

    Private Shared Function SaveAs(ByVal f As formModify, ByVal cExt As String) As Bitmap
        Dim cOut As String = Path.Combine(Ui.TempDir, "modify-out." & cExt)
        ' Deleting first means ReadAllBytes fails when no save happened, instead of reading a
        ' previous run's file.
        If File.Exists(cOut) Then File.Delete(cOut)
        Ui.FileAnswers.Enqueue(cOut)
        Ui.Click(f.tbrModifySave)
        Ui.Pump(200)
        ' Reading the bytes leaves no handle on the file, so a later SaveAs can delete it.
        Return New Bitmap(New MemoryStream(File.ReadAllBytes(cOut)))
    End Function

    Private Shared Sub CloseModify(ByVal f As formModify)
        f.Close()
        Ui.Pump(100)
        ' With the default instance cleared, My.Forms builds a new formModify on the next access.
        Global.unscanit_7.My.MyProject.Forms.formModify = Nothing
    End Sub

    <Fact>
    Public Sub RotateClockwiseThenSavePng()
        Ui.Run(Sub()
                   Dim f As formModify = OpenModify()
                   Ui.Click(f.tbrModifyRotate90CW)
                   Using bmp As Bitmap = SaveAs(f, "png")
                       Assert.Equal(New Size(20, 40), bmp.Size)
                       ' (2, 3) turned clockwise in a 20-high image lands on (20 - 1 - 3, 2).
                       Assert.Equal(Color.Blue.ToArgb, bmp.GetPixel(16, 2).ToArgb)
                       ' Traced back through the clockwise turn, (10, 5) comes from (5, 20 - 1 -
                       ' 10) = (5, 9), which is in the red half.
                       Assert.Equal(Color.Red.ToArgb, bmp.GetPixel(10, 5).ToArgb)
                   End Using
                   ' Clockwise, then 180, then counter-clockwise comes to a 180 turn in all, so
                   ' (2, 3) goes to (39 - 2, 19 - 3) = (37, 16).
                   Ui.Click(f.tbrModifyRotate180)
                   Ui.Click(f.tbrModifyRotate90CCW)
                   Using bmp As Bitmap = SaveAs(f, "bmp")
                       Assert.Equal(New Size(40, 20), bmp.Size)
                       Assert.Equal(Color.Blue.ToArgb, bmp.GetPixel(37, 16).ToArgb)
                   End Using
                   CloseModify(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub FlipInvertAndBrightnessThenRestore()
        Ui.Run(Sub()
                   Dim f As formModify = OpenModify()
                   Ui.Click(f.tbrModifyRotateFlipHorizontal)
                   Ui.Click(f.tbrModifyInvert)
                   Using bmp As Bitmap = SaveAs(f, "tif")
                       ' Flipped: blue moves to (37, 3) and becomes yellow; red (now right) becomes cyan.
                       Assert.Equal(Color.Yellow.ToArgb, bmp.GetPixel(37, 3).ToArgb)
                       Assert.Equal(Color.Cyan.ToArgb, bmp.GetPixel(30, 10).ToArgb)
                       ' (5, 10) was white and stays on the left after the flip, so inverting
                       ' gives black.
                       Assert.Equal(Color.Black.ToArgb, bmp.GetPixel(5, 10).ToArgb)
                   End Using
                   Ui.Click(f.tbrModifyBrightnessIncrease)
                   Dim bmpBright As Bitmap = f.ImagemanModifyMain.Images.CurrentImage.GetBitmapImage()
                   ' Brightening black must raise the red channel above 0.
                   Assert.True(bmpBright.GetPixel(5, 10).R > 0)
                   ' Restore returns to the loaded image, undoing the flip, invert and brightness:
                   ' blue is back at (2, 3) and the modified flag is cleared.
                   Ui.Click(f.tbrModifyRestore)
                   Dim bmpRestored As Bitmap = f.ImagemanModifyMain.Images.CurrentImage.GetBitmapImage()
                   Assert.Equal(Color.Blue.ToArgb, bmpRestored.GetPixel(2, 3).ToArgb)
                   Assert.False(CBool(Ui.GetValue(f, "bImageModifiedFlag")))
                   CloseModify(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub BitDepthConversionsShowInInfoAndFile()
        Ui.Run(Sub()
                   Dim f As formModify = OpenModify()
                   Ui.Click(f.mnusubModifyCD8bitGrayscale)
                   Assert.Contains("8-bit Grayscale", f.LabelModifyImageInfo.Text)
                   Using bmp As Bitmap = SaveAs(f, "png")
                       Dim c As Color = bmp.GetPixel(5, 10)
                       ' (5, 10) is red, so the grayscale value must have equal channels and lie
                       ' strictly between 40 and 120.
                       Assert.True(c.R = c.G And c.G = c.B And c.R > 40 And c.R < 120)
                   End Using
                   ' Restoring first makes the 1-bit conversion start from the colour image, not
                   ' the grayscale one.
                   Ui.Click(f.mnuModifyRestore)
                   Ui.Click(f.mnusubModifyCD1bitBW)
                   Assert.Contains("1-bit", f.LabelModifyImageInfo.Text)
                   Using bmp As Bitmap = SaveAs(f, "png")
                       ' (30, 10) is white in the original and must stay white at 1 bit.
                       Assert.Equal(Color.White.ToArgb, bmp.GetPixel(30, 10).ToArgb)
                   End Using
                   Ui.Click(f.mnusubModifyCD24bitColor)
                   Assert.Contains("24-bit Color", f.LabelModifyImageInfo.Text)
                   CloseModify(f)
               End Sub)
    End Sub

    <Theory>
    <InlineData(DialogResult.Cancel)>
    <InlineData(DialogResult.Yes)>
    Public Sub ClosingAModifiedImageStaysOpenOnCancelOrASaveThatDidNotHappen(ByVal answer As DialogResult)
        Ui.Run(Sub()
                   Dim f As formModify = OpenModify()
                   ' Inverting sets bImageModifiedFlag, so closing prompts; the prompt is answered
                   ' with the theory's answer.
                   Ui.Click(f.tbrModifyInvert)
                   ' Yes opens the save dialog, which is cancelled.
                   If answer = DialogResult.Yes Then Ui.FileAnswers.Enqueue(Nothing)
                   f.Close()
                   Ui.Pump(300)
                   Assert.True(f.Visible)
                   Assert.True(CBool(Ui.GetValue(f, "bImageModifiedFlag")))
                   ' The flag is cleared by reflection so that CloseModify's Close is not stopped
                   ' by the prompt again.
                   Ui.SetValue(f, "bImageModifiedFlag", False)
                   CloseModify(f)
               End Sub, answer)
    End Sub

    <Fact>
    Public Sub ExitPromptsToSaveAModifiedImage()
        Ui.Run(Sub()
                   Dim f As formModify = OpenModify()
                   Ui.Click(f.tbrModifyInvert)
                   ' Run answers the save prompt with No, so the form hides without saving.
                   Ui.Click(f.mnuModifyExitToMainMenu)
                   Ui.Pump(100)
                   Assert.Contains(Ui.Answered, Function(a) a.StartsWith("Save Image"))
                   Assert.False(f.Visible)
                   ' The form is already closed here, so only the default instance is cleared
                   ' instead of calling CloseModify.
                   Global.unscanit_7.My.MyProject.Forms.formModify = Nothing
               End Sub, DialogResult.No)
    End Sub

End Class
