' Handlers on the main form route menu, toolbar and demo-page clicks to modal dialogs that copy,
' save, load, paste, view, print, adjust or clear the digitized data. Most handlers first pick a
' data type from the shared counts iXYNum and iGelNum, with gel winning when both are nonzero. For
' that type they size formSave around one panel, set cSavePage to name the job, show the dialog
' modally and then dispose it. Shared flags (bSavePrompt, iPanelToggle, iVariable) carry state
' between these handlers and the dialogs. Errors in most handlers jump to a label that records
' cLocation before calling GeneralErrorHandler.
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hit-tests the click against fixed pixel rectangles drawn on the demo background image, so
    ''' the coordinates must match the artwork for the current cProductKey.
    ''' </summary>
    Private Sub PictureBoxMainDemoInst_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxMainDemoInst.MouseDown

        ' Any runtime error below skips straight to ErrorHandler, leaving the rest of the click
        ' unprocessed.
        On Error GoTo ErrorHandler

        ' iPanelToggle 0 means the instruction page is showing and its buttons are live; 1 means
        ' the page-3 image is up, and any click there just returns to the instructions.
        If iPanelToggle = 0 Then
            ' This test is not exclusive with those below: the product-specific tests still run on
            ' the same click, so overlapping rectangles would fire two actions.
            If e.X >= 56 And e.X <= 192 And e.Y >= 305 And e.Y <= 325 Then
                If cProductKey = "XY" Then PictureBoxMainDemoInst.BackgroundImage = My.Resources.splashDemoPage3Usi
                If cProductKey = "Gel" Then PictureBoxMainDemoInst.BackgroundImage = My.Resources.splashDemoPage3Usig
                ' Setting the toggle makes the next click, anywhere on the picture, take the
                ' ElseIf branch and restore the instruction image.
                iPanelToggle = 1
            End If
            If cProductKey = "XY" Then
                ' For example, a click at (100, 120) falls inside x 67–271 and y 113–130, so the
                ' digitize handler runs as if its menu item were chosen.
                If e.X >= 67 And e.X <= 271 And e.Y >= 113 And e.Y <= 130 Then mnuMainDigitizeGraph_Click(Nothing, System.EventArgs.Empty)
                If e.X >= 72 And e.X <= 268 And e.Y >= 178 And e.Y <= 195 Then
                    ' The enabled state of the Graph menu item serves as the test for whether
                    ' there is (x,y) data to graph.
                    If mnuMainGraphGraph.Enabled = True Then
                        mnuMainGraphGraph_Click(Nothing, System.EventArgs.Empty)
                    Else
                        MessageBox.Show("No (x,y) data is present. A sample graph image must be digitized before graphing the data." & vbCrLf & vbCrLf & "Select Digitize (x,y) Graph Image to digitize a sample graph...", "No Data Present", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                If e.X >= 53 And e.X <= 293 And e.Y >= 238 And e.Y <= 255 Then
                    ' Both the menu state and a positive iXYNum are required; either alone falls
                    ' through to the explanatory message.
                    If mnuMainCopy.Enabled = True And iXYNum > 0 Then
                        mnuMainCopy_Click(Nothing, System.EventArgs.Empty)
                    Else
                        MessageBox.Show("No (x,y) data is present. A sample graph image must be digitized before copying or saving the data." & vbCrLf & vbCrLf & "Select Digitize (x,y) Graph Image to digitize a sample graph...", "No Data Present", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            If cProductKey = "Gel" Then
                ' Gel builds place Analyze Gel first and Digitize Graph second, in rectangles that
                ' differ slightly from the XY layout.
                If e.X >= 94 And e.X <= 250 And e.Y >= 115 And e.Y <= 130 Then mnuMainAnalyzeGel_Click(Nothing, System.EventArgs.Empty)
                If e.X >= 70 And e.X <= 272 And e.Y >= 172 And e.Y <= 190 Then mnuMainDigitizeGraph_Click(Nothing, System.EventArgs.Empty)
                If e.X >= 83 And e.X <= 258 And e.Y >= 238 And e.Y <= 256 Then
                    ' In the gel build, copying is allowed when either gel or (x,y) data exists.
                    If mnuMainCopy.Enabled = True And (iGelNum > 0 Or iXYNum > 0) Then
                        mnuMainCopy_Click(Nothing, System.EventArgs.Empty)
                    Else
                        MessageBox.Show("No data is present. A sample gel image or graph image must be digitized before copying or saving the data." & vbCrLf & vbCrLf & "Select Analyze Gel Image or Digitize (x,y) Graph Image to digitize a sample image...", "No Data Present", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        ElseIf iPanelToggle = 1 Then
            If cProductKey = "XY" Then PictureBoxMainDemoInst.BackgroundImage = My.Resources.splashDemoInstUsi
            If cProductKey = "Gel" Then PictureBoxMainDemoInst.BackgroundImage = My.Resources.splashDemoInstUsig
            ' The toggle goes back to 0 only after the image is swapped, so the next click is
            ' hit-tested against the instruction buttons again.
            iPanelToggle = 0
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: PictureBoxMainDemoInst_MouseDown"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Shared by the Copy menu item and the toolbar button, and also called directly from the demo
    ''' page with a null sender.
    ''' </summary>
    Private Sub mnuMainCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainCopy.Click, tbrMainCopy.Click

        On Error GoTo ErrorHandler

        TestFormSize()

        ' Cleared first so that with no data neither branch below runs and nothing opens.
        cDataType = ""
        If iXYNum > 0 Then cDataType = "XY"
        ' Checked after XY, so gel overrides: with iXYNum = 5 and iGelNum = 3 the gel copy page
        ' opens.
        If iGelNum > 0 Then cDataType = "Gel"

        If cDataType = "XY" Then
            ' The dialog is sized to the panel plus the border allowance and 4 extra pixels; a
            ' 400-pixel panel with an allowance of 16 gives a 420-pixel form.
            My.Forms.formSave.Width = My.Forms.formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4
            ' The panel sits 3 pixels in from the corner, which leaves roughly the 4-pixel slack
            ' added to the form size.
            My.Forms.formSave.PanelViewXY.Left = 3
            My.Forms.formSave.PanelViewXY.Top = 3
            ' cSavePage tells formSave which job to run once it is shown.
            cSavePage = "CopyXY"
            My.Forms.formSave.ShowDialog()
            ' Disposing the My.Forms default instance makes the next reference create a new
            ' formSave, so each job starts from a freshly built dialog.
            My.Forms.formSave.Dispose()
            ' Lets pending paint messages run so the main form redraws where the dialog was before
            ' the handler continues.
            System.Windows.Forms.Application.DoEvents()
        End If

        If cDataType = "Gel" Then
            My.Forms.formSave.Width = My.Forms.formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelViewGel.Left = 3
            My.Forms.formSave.PanelViewGel.Top = 3
            cSavePage = "CopyGel"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainCopy_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainSave.Click, tbrMainSave.Click

        On Error GoTo ErrorHandler

        cDataType = ""
        If iXYNum > 0 Then cDataType = "XY"
        If iGelNum > 0 Then cDataType = "Gel"

        If cDataType = "XY" Then
            ' Saving (x,y) data uses the JCAMP panel rather than the view panel used by copy and
            ' print.
            My.Forms.formSave.Width = My.Forms.formSave.PanelJCAMP.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelJCAMP.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelJCAMP.Left = 3
            My.Forms.formSave.PanelJCAMP.Top = 3
            cSavePage = "SaveXY"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
        End If

        If cDataType = "Gel" Then
            My.Forms.formSave.Width = My.Forms.formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelViewGel.Left = 3
            My.Forms.formSave.PanelViewGel.Top = 3
            cSavePage = "SaveGel"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
        End If

        ' Refreshes the menus after the dialog closes, since saving may change what is enabled.
        MainMenuCheck()
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainSave_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainLoad.Click

        On Error GoTo ErrorHandler

        TestFormSize()

        ' The overwrite warning appears only while bSavePrompt is set; choosing Cancel leaves
        ' memory untouched.
        If bSavePrompt = True Then
            iMessageButton = MessageBox.Show("Loading (x,y) Data will erase the data currently in memory." & vbCrLf & vbCrLf & "Do you want to continue?", "Load (x,y) Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = DialogResult.Cancel Then Exit Sub
        End If
        ' Unlike the other jobs, the form is not resized here; only the job name is set before
        ' showing it.
        cSavePage = "LoadXY"
        My.Forms.formSave.ShowDialog()
        My.Forms.formSave.Dispose()
        System.Windows.Forms.Application.DoEvents()

        MainMenuCheck()
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainLoad_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' No error handler is installed here, so an exception raised in this handler propagates to the
    ''' caller.
    ''' </summary>
    Private Sub mnuMainPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainPaste.Click
        ' In demo builds only the message appears, and neither the prompt nor the dialog runs.
        If bDemo Then
            MessageBox.Show("Paste (x,y) Data from Clipboard option not available on Demo program.", "Paste (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            TestFormSize()
            If bSavePrompt = True Then
                iMessageButton = MessageBox.Show("Pasting (x,y) Data from the Clipboard will erase the data currently in memory." & vbCrLf & vbCrLf & "Do you want to continue?", "Paste (x,y) Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If iMessageButton = DialogResult.Cancel Then Exit Sub
            End If

            My.Forms.formSave.Width = My.Forms.formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelViewXY.Left = 3
            My.Forms.formSave.PanelViewXY.Top = 3
            cSavePage = "PasteXY"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
            ' Menus are refreshed because pasting replaces the data held in memory.
            MainMenuCheck()
        End If
    End Sub

    ''' <summary>
    ''' Same type selection and panel layout as copy, but with the ViewXY or ViewGel job.
    ''' </summary>
    Private Sub mnuMainView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainView.Click

        On Error GoTo ErrorHandler

        TestFormSize()

        cDataType = ""
        If iXYNum > 0 Then cDataType = "XY"
        If iGelNum > 0 Then cDataType = "Gel"

        If cDataType = "XY" Then
            My.Forms.formSave.Width = My.Forms.formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelViewXY.Left = 3
            My.Forms.formSave.PanelViewXY.Top = 3
            cSavePage = "ViewXY"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
        End If

        If cDataType = "Gel" Then
            My.Forms.formSave.Width = My.Forms.formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
            My.Forms.formSave.Height = My.Forms.formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
            My.Forms.formSave.PanelViewGel.Left = 3
            My.Forms.formSave.PanelViewGel.Top = 3
            cSavePage = "ViewGel"
            My.Forms.formSave.ShowDialog()
            My.Forms.formSave.Dispose()
            System.Windows.Forms.Application.DoEvents()
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainView_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainAdjust.Click

        On Error GoTo ErrorHandler

        ' Cleared before the dialog opens so a stale 1 from earlier cannot trigger a redraw.
        iVariable = 0
        cSplashPage = "Adjust"
        My.Forms.formSplash.ShowDialog()
        My.Forms.formSplash.Dispose()
        System.Windows.Forms.Application.DoEvents()

        ' A value of 1 left by the Adjust splash page requests a redraw, done by calling the graph
        ' handler directly; the flag is reset first.
        If iVariable = 1 Then
            iVariable = 0
            mnuMainGraphGraph_Click(Nothing, System.EventArgs.Empty)
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainAdjust_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainClear.Click

        On Error GoTo ErrorHandler

        ' Stays empty if sPolarVar(7) is neither 0 nor 1, which leaves the prompt text without a
        ' label.
        Dim cTitle As String = ""

        ' cDataType is not cleared first, so when both counts are zero it keeps the value set by
        ' the last handler that ran.
        If iXYNum > 0 Then cDataType = "XY"
        If iGelNum > 0 Then cDataType = "Gel"

        If cDataType = "XY" Then
            ' sPolarVar(7) holds the coordinate mode: 0 selects the Cartesian label, 1 the polar
            ' one.
            If sPolarVar(7) = 0 Then cTitle = "(x,y)"
            If sPolarVar(7) = 1 Then cTitle = "(r, " & Chr(216) & ")"
            iMessageButton = MessageBox.Show("Clear " & cTitle & " Data?", "Clear Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = DialogResult.Cancel Then Exit Sub
            ' Cancel has already returned, so this compares against vbOK, which has the same value
            ' as DialogResult.OK.
            If iMessageButton = vbOK Then
                Me.Cursor = Cursors.WaitCursor
                iXYNum = 0
                iXYNumOld = 0
                ' Array.Clear zeroes each element but keeps the array length, so later code can
                ' refill the arrays without reallocating them.
                Array.Clear(sXTT, 0, sXTT.Length)
                Array.Clear(sYTT, 0, sYTT.Length)
                ' Resets the mode to Cartesian so later titles read "(x,y)".
                sPolarVar(7) = 0
                ' With the prompt flag cleared, a later load or paste proceeds without asking to
                ' overwrite.
                bSavePrompt = False
                Me.Cursor = Cursors.Default
                ' Refreshes menus so items that need data are updated now that the counts are
                ' zero.
                MainMenuCheck()
            End If
        End If

        If cDataType = "Gel" Then
            iMessageButton = MessageBox.Show("Clear Gel Data...", "Clear Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = DialogResult.Cancel Then Exit Sub
            If iMessageButton = vbOK Then
                Me.Cursor = Cursors.WaitCursor
                ' Zeroing the count and every per-segment array, calibration coefficient and the
                ' sequence string returns all gel state to empty.
                iGelNum = 0
                sSegAvgBack = 0
                sSegAvgFore = 0
                sCalibrateLSQA = 0
                sCalibrateLSQB = 0
                sCalibrateLSQC = 0
                cSequenceString = ""
                Array.Clear(cSegName, 0, cSegName.Length)
                Array.Clear(bSegName, 0, bSegName.Length)
                Array.Clear(iGelBoxLeft, 0, iGelBoxLeft.Length)
                Array.Clear(iGelBoxTop, 0, iGelBoxTop.Length)
                Array.Clear(iGelBoxRight, 0, iGelBoxRight.Length)
                Array.Clear(iGelBoxBottom, 0, iGelBoxBottom.Length)
                Array.Clear(sSegPixelTotalRaw, 0, sSegPixelTotalRaw.Length)
                Array.Clear(sSegPixelTotalAdj, 0, sSegPixelTotalAdj.Length)
                Array.Clear(sSegPixelTotalNorm, 0, sSegPixelTotalNorm.Length)
                Array.Clear(sSegSize, 0, sSegSize.Length)
                Array.Clear(sSegPixelTotalPct, 0, sSegPixelTotalPct.Length)
                Array.Clear(sSegSizePct, 0, sSegSizePct.Length)
                Array.Clear(sSegBackground, 0, sSegBackground.Length)
                Array.Clear(sSegMolWeight, 0, sSegMolWeight.Length)
                Array.Clear(iSegMolWeightFlag, 0, iSegMolWeightFlag.Length)
                Array.Clear(sSegMaximumPixel, 0, sSegMaximumPixel.Length)
                Array.Clear(sSegAveragePixel, 0, sSegAveragePixel.Length)
                Array.Clear(sSegYPosition, 0, sSegYPosition.Length)
                Array.Clear(sSegConcentration, 0, sSegConcentration.Length)
                Array.Clear(iSegConcentrationFlag, 0, iSegConcentrationFlag.Length)
                Array.Clear(sSegRelMobility, 0, sSegRelMobility.Length)
                ' Stored density peaks and their counts are cleared as well, so nothing from the
                ' old gel carries over.
                Array.Clear(iDensityNumPeak, 0, iDensityNumPeak.Length)
                Array.Clear(bDensityStoredPeaks, 0, bDensityStoredPeaks.Length)
                bSavePrompt = False
                Me.Cursor = Cursors.Default
                MainMenuCheck()
            End If
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainClear_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuMainPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainPrint.Click

        On Error GoTo ErrorHandler

        Dim cTitle As String = ""

        TestFormSize()
        cDataType = ""
        If iXYNum > 0 Then
            cDataType = "XY"
            ' Values are passed through myCInt before comparison, while Clear compares
            ' sPolarVar(7) directly.
            If myCInt(sPolarVar(7)) = 0 Then
                cTitle = "(x,y)"
            ElseIf myCInt(sPolarVar(7)) = 1 Then
                cTitle = "(r, " & Chr(216) & ")"
            End If
        End If
        ' Gel again overrides XY when both exist, and the title becomes "gel".
        If iGelNum > 0 Then
            cDataType = "Gel"
            cTitle = "gel"
        End If

        ' The message offers a fixed-column printout on OK, or advises Cancel and copying to
        ' another program for a custom layout.
        cMessage = "To print standard columns of " & cTitle & " data, select OK." & vbCrLf & vbCrLf & "To customize the printout, select Cancel and then select Copy " & cTitle & " Data to Clipboard. Then Paste the " & cTitle & " data into your spreadsheet, graphing, data analysis, or word processing program."
        iMessageButton = MessageBox.Show(cMessage, "Print " & cTitle & " Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If iMessageButton = DialogResult.Cancel Then Exit Sub

        ' Only OK proceeds; the layout and the PrintXY or PrintGel job then follow the same
        ' pattern as view.
        If iMessageButton = vbOK Then
            If cDataType = "XY" Then
                My.Forms.formSave.Width = My.Forms.formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
                My.Forms.formSave.Height = My.Forms.formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4
                My.Forms.formSave.PanelViewXY.Left = 3
                My.Forms.formSave.PanelViewXY.Top = 3
                cSavePage = "PrintXY"
                My.Forms.formSave.ShowDialog()
                My.Forms.formSave.Dispose()
                System.Windows.Forms.Application.DoEvents()
            End If

            If cDataType = "Gel" Then
                My.Forms.formSave.Width = My.Forms.formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
                My.Forms.formSave.Height = My.Forms.formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
                My.Forms.formSave.PanelViewGel.Left = 3
                My.Forms.formSave.PanelViewGel.Top = 3
                cSavePage = "PrintGel"
                My.Forms.formSave.ShowDialog()
                My.Forms.formSave.Dispose()
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formMain: mnuMainPrint_Click"
        GeneralErrorHandler()
    End Sub
End Class
