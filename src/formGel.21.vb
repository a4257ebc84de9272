Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles distance measuring. iGelProgressFlag moves 0 to 5 before analysis and 30 to 35 after
    ''' it while the tool is on, and goes back on the second click.
    ''' </summary>
    Private Sub mnuGelDistanceMeasuringTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelDistanceMeasuringTool.Click, tbrGelDistanceMeasuringTool.Click
        '----------------------------------------------------------------------------------------------
        'Distance Measuring Tool
        '----------------------------------------------------------------------------------------------
        Static cSavedMessageMain As String
        ' Static locals keep their values between calls, so the message saved when the tool turns
        ' on is still here when it turns off.
        Static iSavedMessageMainHelpFlag As Integer

        'only available during Setup1, before Analysis, and Setup2, after Analysis
        If (iGelProgressFlag <> 0 And iGelProgressFlag <> 5 And iGelProgressFlag <> 30 And _
            iGelProgressFlag <> 35) Then
            MessageBox.Show("The Distance Measuring Tool is not available at this point in the analysis process.", _
                "Distance Measuring Tool", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The save must happen before the flag flips, and only on the way on. Otherwise the off
        ' click would store the tool's own instructions and restore them.
        If bDistanceMeasureFlag = False Then 'on...
            'save current message
            cSavedMessageMain = LabelGelMessageMain.Text
            iSavedMessageMainHelpFlag = iMessageMainHelpFlag
        End If

        bDistanceMeasureFlag = Not bDistanceMeasureFlag

        If bDistanceMeasureFlag = True Then
            'turn on instructions 
            PanelGelMessageMain.Visible = True
            PanelGelMessageMain.BringToFront()
            LabelGelMessageMain.Text = "Click and Drag the mouse on the main image to measure Distance..." & vbCrLf & _
                                        "(Press Esc to Exit Distance Measuring Mode)"
            If bTutorialFlag Then formFloating.ShowTutorialMessageGel("GelMainMessage")
            iMessageMainHelpFlag = 2

            'turn off other buttons and menus
            If iGelProgressFlag = 0 Then 'stage 1 (Pre Analysis)
                ' Once the flag is 5, the check for 30 below cannot also fire. Setting 0 back on
                ' the off path cannot meet the 35 check either, so one click changes exactly one
                ' stage.
                iGelProgressFlag = 5 'in progress flag
                If iSegBoxIndexOld > 0 Then PBRemoveSegHighlight(iSegBoxIndexOld)
                PictureBoxGelMain.Cursor = Cursors.Cross
                iSegBoxDragType = 0 'no dragging segment box
                GelMenuOff()
                mnuGelExit.Enabled = True
                ButtonGelAnalyze.Enabled = False
                GridGelSetup.Enabled = False
                PanelGelToolsDistance.Visible = True
                PanelGelToolsDistance.BringToFront()
            End If
            If iGelProgressFlag = 30 Then 'stage 2 (Post Analysis)
                iGelProgressFlag = 35
                PictureBoxGelMain.Cursor = Cursors.Cross
                iSegBoxDragType = 0 'no dragging segment box
                GelMenuOff()
                mnuGelExit.Enabled = True
                ButtonGelAnalyze.Enabled = False
                GridGelSetup.Enabled = False
                GridGelResults.Enabled = False
                PanelGelToolsDistance.Visible = True
                PanelGelToolsDistance.BringToFront()
            End If
        End If

        If bDistanceMeasureFlag = False Then 'off....
            If iGelProgressFlag = 5 Then 'stage 1 (Pre Analysis); replace with original message
                'turn on other buttons and menus
                iGelProgressFlag = 0 'in progress flag
                LineShapeDistance.Visible = False
                LabelDistanceXValue.Text = "0"
                LabelDistanceYValue.Text = "0"
                LabelDistanceZValue.Text = "0"
                PictureBoxGelMain.Cursor = Cursors.Default
                GelMenuOn()
                GelMenuCheck()
                ButtonGelAnalyze.Enabled = True
                GridGelSetup.Enabled = True
                PanelGelToolsDistance.Visible = False

                LabelGelMessageMain.Text = cSavedMessageMain
                If bTutorialFlag Then formFloating.ShowTutorialMessageGel("GelMainMessage")
                iMessageMainHelpFlag = iSavedMessageMainHelpFlag
            End If
            If iGelProgressFlag = 35 Then 'stage 2 (Post Analysis); replace with original message
                'turn on other buttons and menus
                iGelProgressFlag = 30
                ' Only the post-analysis exit hides the message panel. The pre-analysis exit
                ' leaves it visible with the restored text.
                PanelGelMessageMain.Visible = False
                LineShapeDistance.Visible = False
                LabelDistanceXValue.Text = "0"
                LabelDistanceYValue.Text = "0"
                LabelDistanceZValue.Text = "0"
                PictureBoxGelMain.Cursor = Cursors.Default
                GelMenuOn()
                GelMenuCheck()
                ButtonGelAnalyze.Enabled = True
                GridGelSetup.Enabled = True
                GridGelResults.Enabled = True
                PanelGelToolsDistance.Visible = False

                LabelGelMessageMain.Text = cSavedMessageMain
                If bTutorialFlag Then formFloating.ShowTutorialMessageGel("GelSave")
                iMessageMainHelpFlag = iSavedMessageMainHelpFlag
                PanelGelToolsResults.Visible = True
                PanelGelToolsResults.BringToFront()
                GridGelResults.Visible = True
                GridGelResults.BringToFront()
            End If
        End If

    End Sub

    Private Sub ButtonDistanceClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ButtonDistanceClose.Click

        ' This toggles rather than forces off. It turns the tool off because the panel holding
        ' this button is made visible only when the tool turns on, and hidden when it turns off.
        mnuGelDistanceMeasuringTool_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ButtonDistanceCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ButtonDistanceCopy.Click
        'copy result to clipboard
        On Error GoTo ButtonDistanceCopy_Click_Error
        Me.Cursor = Cursors.WaitCursor

        'first, set up temporary gel grid to hold Header and Data values before Copying to Clipboard
        '-----------------------------------------------------------------------------------------------------
        GridGelDataTemp.Rows.Clear() 'remove all existing rows
        ' One row is filled in columns 0 to 3, so GridGelDataTemp must have at least four columns.
        GridGelDataTemp.RowCount = 1 'add one row at a time starting with Header Row
        'Load Header Row
        GridGelDataTemp(0, 0).Value = "test"
        If iGelDistanceUnit = 1 Then GridGelDataTemp(0, 0).Value = "pixels (x,y,z)"
        If iGelDistanceUnit = 2 Then GridGelDataTemp(0, 0).Value = "inches (x,y,z)"
        If iGelDistanceUnit = 3 Then GridGelDataTemp(0, 0).Value = "cm (x,y,z)"
        GridGelDataTemp(1, 0).Value = LabelDistanceXValue.Text
        GridGelDataTemp(2, 0).Value = LabelDistanceYValue.Text
        GridGelDataTemp(3, 0).Value = LabelDistanceZValue.Text

        'next, load data values into the Temp Grid and Copy Data to Clipboard
        '-----------------------------------------------------------------------------------------------------
        GridGelDataTemp.SelectAll() 'select the data
        Clipboard.Clear()
        ' GetClipboardContent takes only the selected cells, so SelectAll must come first.
        ' ClearSelection afterwards does not affect what was copied.
        Clipboard.SetDataObject(GridGelDataTemp.GetClipboardContent())
        GridGelDataTemp.ClearSelection()

        Me.Cursor = Cursors.Default
        Exit Sub

ButtonDistanceCopy_Click_Error:
        cLocation = "formGel: ButtonDistanceCopy_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelHideShowYPositionLines_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelHideShowYPositionLines.Click

        Dim iColNum As Integer
        ' Entries 1 to iGelNum are used. Visible takes the flag's old value before it flips, so
        ' after each click bHideYPosition is True exactly when the lines are hidden.
        For iColNum = 1 To iGelNum
            'hide all Y-position line shapes after Gel Main Image Redraw
            LineShapeSegBox(iColNum).Visible = bHideYPosition
        Next iColNum
        bHideYPosition = Not bHideYPosition
        Call GelMenuCheck()

    End Sub

    Private Sub mnuGelExpandGrid_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles mnuGelExpandGrid.Click, ButtonResultsExpand.Click
        'Toggle Expand to Reduced Grid Output

        bExpandGridResultsFlag = Not bExpandGridResultsFlag

        ' Expanding shrinks PanelGelMain and grows the grid by the same iGelExpandResultsValue,
        ' and moves the results toolbar and grid up by it. With a value of 200, a grid at top 500
        ' and height 150 becomes top 300 and height 350.
        If bExpandGridResultsFlag = True Then 'expand grid...Size and Position Changes
            'resize PanelGelMain to which also hides the Horiz and Vert Scroll regions
            PanelGelMain.Height = PanelGelMain.Height - iGelExpandResultsValue
            PanelGelToolsResults.Top = PanelGelToolsResults.Top - iGelExpandResultsValue 'move results tool-bar to top
            GridGelResults.Top = GridGelResults.Top - iGelExpandResultsValue
            GridGelResults.Height = GridGelResults.Height + iGelExpandResultsValue
            'change label to Reduce Text
            mnuGelExpandGrid.Text = "Reduce Results &Grid"
            mnuGelExpandGrid.Image = My.Resources.mnuIconGridReduce
            ButtonResultsExpand.Image = My.Resources.btnGelResultsReduce
            'save Bitmap size size for PictureBoxGelMain height and width
            PBSetPictureSize()
            'Redraw Entire Picture
            PBDrawMain()
            'set the scroll ranges after changing aspecyratio
            PBSetScrollValues()
        End If

        ' This exactly reverses the expand step, so the layout returns to its start only if
        ' iGelExpandResultsValue has not changed since the expand.
        If bExpandGridResultsFlag = False Then 'go back to original size
            GridGelResults.Height = GridGelResults.Height - iGelExpandResultsValue
            GridGelResults.Top = GridGelResults.Top + iGelExpandResultsValue
            PanelGelToolsResults.Top = PanelGelToolsResults.Top + iGelExpandResultsValue
            'resize PanelGelMain to which also hides the Horiz and Vert Scroll regions
            PanelGelMain.Height = PanelGelMain.Height + iGelExpandResultsValue
            'change label to Expand Text
            mnuGelExpandGrid.Text = "Expand Results &Grid"
            mnuGelExpandGrid.Image = My.Resources.mnuIconGridExpand
            ButtonResultsExpand.Image = My.Resources.btnGelResultsExpand
            'save Bitmap size size for PictureBoxGelMain height and width
            PBSetPictureSize()
            'Redraw Entire Picture
            PBDrawMain()
            'set the scroll ranges after changing aspecyratio
            PBSetScrollValues()
        End If

    End Sub

    Private Sub mnuGelSetScreenColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelSetScreenColors.Click

        'Disable TimerHighlight
        On Error GoTo mnuPreferencesSetScreenColors_Click_Error

        ' Remember whether highlighting was running, so that only a timer that was on is turned
        ' back on at the end.
        Dim bTimerFlag As Boolean = TimerHighlight.Enabled
        TimerHighlight.Enabled = False
        Dim iColNum As Integer

        'set formMessage size
        formGelMessages.PanelGelSetColors.Size = New Size(590, 400)
        ' The form is the panel size plus iClientFixedSingleWidth or iClientFixedSingleHeight plus
        ' 4, and the panel sits at (3,3). For example, with a frame value of 6, a 590 x 400 panel
        ' gives a 600 x 410 form.
        formGelMessages.Width = formGelMessages.PanelGelSetColors.Width + iClientFixedSingleWidth + 4
        formGelMessages.Height = formGelMessages.PanelGelSetColors.Height + iClientFixedSingleHeight + 4
        'set PanelGelSetColors location
        formGelMessages.PanelGelSetColors.Left = 3
        formGelMessages.PanelGelSetColors.Top = 3

        'Show and Hide formGelMessages
        cMessagePage = "GelSetColors"
        ' Disposing the default instance means the next reference to formGelMessages gives a fresh
        ' form. The sizing and cMessagePage above must be set again before every ShowDialog.
        formGelMessages.ShowDialog()
        formGelMessages.Dispose()
        Application.DoEvents()

        'reset crosshair color
        LinepbGelIMHoriz.BackColor = formMain.myQBColor(iGelCrosshairColor)
        LinepbGelIMVert.BackColor = formMain.myQBColor(iGelCrosshairColor)
        LineShapeDistance.BorderColor = formMain.myQBColor(iGelCrosshairColor)
        LineShapeRelMobYStart.BorderColor = formMain.myQBColor(iGelCrosshairColor)
        LineShapeRelMobYTracking.BorderColor = formMain.myQBColor(iGelCrosshairColor)
        'based on background segment color as well
        RectangleShapeBackground.BorderColor = formMain.myQBColor(iGelCrosshairColor)

        'reload the border box, peak shape, and y-position colors in case those colors were changed
        For iColNum = 1 To iGelNum
            'load the segment box color
            RectangleShapeSegBox(iColNum).BorderColor = formMain.myQBColor(iGelBoxColor)
            ' Ovals exist only in dot blot mode (scan mode 3), so only they are recoloured there.
            If iGelScanMode = 3 Then 'dot blot mode
                'change existing Oval border colors
                OvalShapeSegBox(iColNum).BorderColor = formMain.myQBColor(iGelBoxColor)
            End If
            'if Analysis complete, set New y-position line colors
            If iGelProgressFlag = 30 Then 'analysis complete
                ' Y-position lines may not exist for every column here, so each one is checked for
                ' Nothing before it is recoloured.
                If LineShapeSegBox(iColNum) IsNot Nothing Then
                    LineShapeSegBox(iColNum).BorderColor = formMain.myQBColor(iGelBoxColor)
                End If
            End If
        Next iColNum

        'redraw pics
        PBDrawMain()

        'enable TimerHighlight
        TimerHighlight.Enabled = bTimerFlag

        Exit Sub

mnuPreferencesSetScreenColors_Click_Error:
        cLocation = "formGel: mnuGelSetScreenColors_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelCurrentSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelCurrentSettings.Click
        'Display current Analysis Settings

        On Error GoTo mnuGelCurrentSettings_Click_Error
        '--------------------------------------------------------------------------------------
        cMessage = "Current Settings..."
        ' For each setting, a value that matches none of the listed codes leaves the label with
        ' nothing after it.
        cMessage = cMessage & vbCrLf & vbCrLf & "Gel Analysis Mode: "
        If iGelNegative = 1 Then cMessage = cMessage & cGelModeText3 + " Analysis (Positive)"
        If iGelNegative = 2 Then cMessage = cMessage & cGelModeText3 + " Analysis (Negative)"
        cMessage = cMessage & vbCrLf & "Main Image View: "
        If iGelViewType = 1 Then cMessage = cMessage & "Maintain Aspect Ratio (1x Zoom)"
        If iGelViewType = 2 Then cMessage = cMessage & "Maintain Aspect Ratio (2x Zoom)"
        If iGelViewType = 4 Then cMessage = cMessage & "Maintain Aspect Ratio (4x Zoom)"
        If iGelViewType = 8 Then cMessage = cMessage & "Maintain Aspect Ratio (8x Zoom)"
        If iGelViewType = 100 Then cMessage = cMessage & "Maintain Aspect Ratio (100% View)"
        If iGelViewType = -1 Then cMessage = cMessage & "Stretch to Fit"
        cMessage = cMessage & vbCrLf & "Color Mode: "
        If iGelColorMode = 2 Then cMessage = cMessage & "Grayscale Intensity"
        If iGelColorMode = 3 Then cMessage = cMessage & "HSB Color Intensity"
        cMessage = cMessage & vbCrLf & "Background Correction: "
        ' Code 1 has different text in lane mode (scan mode 1) and in segment and dot blot modes
        ' (2 and 3).
        If iGelBackCorrection = 1 And iGelScanMode = 1 Then cMessage = cMessage & "Standard Density Profile Baseline"
        If iGelBackCorrection = 1 And (iGelScanMode = 2 Or iGelScanMode = 3) Then cMessage = cMessage & "No Background Subtraction"
        If iGelBackCorrection = 2 Then cMessage = cMessage & "Subtract Single Region"
        If iGelBackCorrection = 3 Then cMessage = cMessage & "Subtract Upper and Lower Edge"
        If iGelBackCorrection = 4 Then cMessage = cMessage & "Subtract Four Corners"
        If iGelBackCorrection = 5 Then cMessage = cMessage & "Calibrate Image Background"
        If iGelBackCorrection = 6 Then cMessage = cMessage & "Calibrate Overall Image"
        If iGelBackCorrection = 7 Then cMessage = cMessage & "Load Previous Calibration"
        cMessage = cMessage & vbCrLf & "Optical Intensity Calculation: "
        If iGelOptical = 1 Then cMessage = cMessage & "Linear"
        If iGelOptical = 2 Then cMessage = cMessage & "Logarithmic"
        cMessage = cMessage & vbCrLf & "Scan Direction: "
        If iGelScanDirection = 1 Then cMessage = cMessage & "Top to Bottom"
        If iGelScanDirection = 2 Then cMessage = cMessage & "Bottom to Top"
        If iGelScanMode = 1 Then cMessage = cMessage & vbCrLf & "Lane Drawing Method: "
        If iGelScanMode = 2 Then cMessage = cMessage & vbCrLf & "Segment Drawing Method: "
        If iGelScanMode = 3 Then cMessage = cMessage & vbCrLf & "Dot Blot Segment Drawing Method: "
        If iGelDrawMethod = 1 Then cMessage = cMessage & "Standard"
        If iGelDrawMethod = 2 Then cMessage = cMessage & "Clone"
        If iGelScanMode = 1 Then
            cMessage = cMessage & vbCrLf & "Lane Width: "
            If iGelLaneWidthMode = 1 Then cMessage = cMessage & "Variable"
            If iGelLaneWidthMode = 2 Then cMessage = cMessage & "Single Pixel"
        End If
        If iGelScanMode = 1 Then cMessage = cMessage & vbCrLf & "Lane Box Line Type: "
        If iGelScanMode = 2 Then cMessage = cMessage & vbCrLf & "Segment Box Line Type: "
        If iGelScanMode = 3 Then cMessage = cMessage & vbCrLf & "Dot Blot Segment Oval Line Type: "
        If iGelLineType = 1 Then cMessage = cMessage & "Solid"
        If iGelLineType = 2 Then cMessage = cMessage & "Dashed"
        If iGelLineType = 3 Then cMessage = cMessage & "Dotted"
        cMessage = cMessage & vbCrLf & "Saturation Checking: "
        If iGelSatCheck = 1 Then cMessage = cMessage & "Off"
        If iGelSatCheck = 2 Then cMessage = cMessage & "On"
        If iGelScanMode = 1 Then
            cMessage = cMessage & vbCrLf & "ACGT Sequence Mode: "
            If iGelSequenceMode = 1 Then cMessage = cMessage & "Off"
            If iGelSequenceMode = 2 Then cMessage = cMessage & "On"
        End If
        cMessage = cMessage & vbCrLf & "Digitizing Speed: "
        If iGelSpeed = 1 Then cMessage = cMessage & "Standard"
        ' Here 0 means Turbo and 1 means Standard. The code is 0, not 2.
        If iGelSpeed = 0 Then cMessage = cMessage & "Turbo"
        cMessage = cMessage & vbCrLf & "Analysis Resolution: " & iGelResolution & " Scanner Pixel Unit"

        cMessage = cMessage & vbCrLf & vbCrLf & vbCrLf & "Image Info..."
        cMessage = cMessage & vbCrLf & vbCrLf & "Image: " & cImageNameGel
        ' This reads the ImageMan current image. If none is loaded, the error handler runs and the
        ' settings box is not shown.
        If iGelImageColorMode = 2 Then cMessage = cMessage & vbCrLf & "Type: Grayscale (" + CStr(ImagemanGelMain.Images.CurrentImage.BitDepth) + "-bit)"
        If iGelImageColorMode = 3 Then cMessage = cMessage & vbCrLf & "Type: Color (" + CStr(ImagemanGelMain.Images.CurrentImage.BitDepth) + "-bit)"
        cMessage = cMessage & vbCrLf & "Resolution: " & "X: " & CStr(ImagemanGelMain.Images.CurrentImage.Resolution.X) & _
            "  Y: " & CStr(ImagemanGelMain.Images.CurrentImage.Resolution.Y)
        cMessage = cMessage & vbCrLf & "Size: " & CStr(iImageWidth) & " x " & CStr(iImageHeight)

        MessageBox.Show(cMessage, "Current Settings and Image Info", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Exit Sub

mnuGelCurrentSettings_Click_Error:
        cLocation = "formGel: mnuGelCurrentSettings_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelCopyScreenImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelCopyScreenImage.Click, ButtonDensityCopyScreen.Click
        ' copy screen to clipboard

        On Error GoTo mnuGelCopyScreenImage_Click_Error

        Application.DoEvents()
        ' The area of the screen covered by this window is copied to the clipboard as an image.
        ' The DoEvents before it lets pending repaints finish first.
        CopyWindowImageToClipboard(Me)
        ' Lets pending messages be handled while this form is still active, before the message
        ' box opens and becomes the active window.
        Application.DoEvents()
        MessageBox.Show("The current screen image has been Copied to the Clipboard, and can now be Pasted into another program (presentation program, word processor, graphics, etc.).", "Screen Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'set focus to ButtonQuantify
        ButtonDensityQuantify.Focus()

        Exit Sub

mnuGelCopyScreenImage_Click_Error:
        cLocation = "formGel: mnuGelCopyScreenImage_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelToClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnusubGelToClipboard.Click, tbrGelToClipboard.Click, ButtonResultsSaveClip.Click
        'copy data to clipboard

        On Error GoTo mnuGelToClipboard_Click_Error

        ' An iGelNum of zero means there are no results, and the save dialog is never shown.
        If iGelNum = 0 Then
            MessageBox.Show("There are currently No Gel Data Results to Copy.", _
            "Copy Gel Data Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'set formSave size
        TestFormSize()
        formSave.Width = formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
        formSave.Height = formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
        'set PanelSaveGel location
        formSave.PanelViewGel.Left = 3
        formSave.PanelViewGel.Top = 3

        'Show and Hide formSave
        cSavePage = "CopyGel"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelToClipboard_Click_Error:
        cLocation = "formGel: mnuGelToClipboard_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelToFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnusubGelToFile.Click, tbrGelToFile.Click, ButtonResultsSaveFile.Click
        'save data to Excel or Text file

        On Error GoTo mnuGelToFile_Click_Error

        If iGelNum = 0 Then
            MessageBox.Show("There are currently No Gel Data Results to Save.", _
            "Save Gel Data Results", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'set formSave size
        formSave.Width = formSave.PanelViewGel.Width + iClientFixedSingleWidth + 4
        formSave.Height = formSave.PanelViewGel.Height + iClientFixedSingleHeight + 4
        'set PanelSaveGel location
        formSave.PanelViewGel.Left = 3
        formSave.PanelViewGel.Top = 3

        'Show and Hide formSave
        cSavePage = "SaveGel"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelToFile_Click_Error:
        cLocation = "formGel: mnuGelToFile_Click"
        Call GeneralErrorHandler()
    End Sub

    Private Sub mnuGelSaveSegmentPositions_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles mnuGelSaveSegmentPositions.Click, tbrGelSaveSegmentPositions.Click
        'save segment box positions

        On Error GoTo mnuGelSaveSegmentPositions_Click_Error

        If iGelNum = 0 Then
            MessageBox.Show("There are currently No " + cGelModeText1 + " Positions to Save.", _
                "Save " + cGelModeText1 + " Positions", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Show and Hide formSave
        cSavePage = "SaveGelSegmentPositions"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelSaveSegmentPositions_Click_Error:
        cLocation = "formGel: mnuGelSaveSegmentPositions_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub mnuGelLoadSegmentPositions_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles mnuGelLoadSegmentPositions.Click, tbrGelLoadSegmentPositions.Click
        'load segment box positions

        On Error GoTo mnuGelLoadSegmentPositions_Click_Error
        TestFormSize()

        'don't load in Analysis mode
        If iGelProgressFlag = 0 Then 'not in Analysis mode

            'if there is Gel data (iGelNum > 0)
            '    display message Warning that loading lane file will delete all current segment and peak data
            '    and ask if they want to continue
            '------------------------------
            If iGelNum > 0 Then 'warning message
                iMessageButton = MessageBox.Show("Loading " + cGelModeText1 + " Positions will delete all current " + _
                    cGelModeText2 + "." & vbCrLf & vbCrLf & "Do you want to continue?", _
                    "Load " + cGelModeText1 + " Positions", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                ' A return value of 2 is DialogResult.Cancel, which leaves the existing segments
                ' untouched.
                If iMessageButton = 2 Then Exit Sub 'don't load lane file if they decide to cancel
                'if OK then first delete all Lanes and Peaks
                bSkipSub = True
                mnuGelDeleteAllSegments_Click(Nothing, EventArgs.Empty)
                bSkipSub = False 'reset
            End If

            'load positions from .pos file
            '--------------------------------------------------
            bSkipMouse = True 'turn off Mouse Up processing
            'Show and Hide formSave
            cSavePage = "LoadGelSegmentPositions"
            formSave.ShowDialog()
            formSave.Dispose()
            Application.DoEvents()
            'read in Lane positions from selected lane file
            CreateSegBoxAll()
            Application.DoEvents()
            bSkipMouse = False 'turn back on

        End If

        Exit Sub

mnuGelLoadSegmentPositions_Click_Error:
        cLocation = "formGel: mnuGelLoadSegmentPositions_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub mnuGelSaveIntensityCalibrationData_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles mnuGelSaveIntensityCalibrationData.Click
        'save intensity calibration data

        On Error GoTo mnuGelSaveIntensityCalibrationData_Click_Error

        ' Calibration counts as absent only when all three coefficients are exactly zero. One
        ' non-zero value is enough to allow saving.
        If sCalibrateLSQA = 0 And sCalibrateLSQB = 0 And sCalibrateLSQC = 0 Then
            MessageBox.Show("There are currently No Intensity Calibration Data to Save.", _
                "Save Intensity Calibration Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Show and Hide formSave
        cSavePage = "SaveGelCalibration"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelSaveIntensityCalibrationData_Click_Error:
        cLocation = "formGel: mnuGelSaveIntensityCalibrationData_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub GelLoadCalibration()
        'load intensity calibration data

        On Error GoTo GelLoadCalibration_Error
        Call TestFormSize()

        'Show and Hide formSave
        cSavePage = "LoadGelCalibration"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

GelLoadCalibration_Error:
        cLocation = "formGel: GelLoadCalibration"
        Call GeneralErrorHandler()

    End Sub

    Private Sub mnuGelAnalysisHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelAnalysisHelp.Click, tbrGelAnalysisHelp.Click
        'Lane Analysis Help

        On Error GoTo mnuGelAnalysisHelp_Click_Error

        'set formHelp PanelHelp size and location
        cHelpPage = "HelpGelGeneral"
        formGelHelp.PanelHelpGeneral.Width = 600
        ' Adds the MenuStrip height so the 465-pixel content area sits fully below the menu.
        formGelHelp.PanelHelpGeneral.Height = 465 + formGelHelp.mnuHelpGel.Height 'make room for the MenuStrip, if not using a tabcontrol
        ' The frame size comes from the form itself, as Width minus ClientSize.Width. For example,
        ' a 600-pixel panel with a 16-pixel frame gives a 616-pixel form.
        formGelHelp.Width = formGelHelp.PanelHelpGeneral.Width + _
            (formGelHelp.Width - formGelHelp.ClientSize.Width)
        formGelHelp.Height = formGelHelp.PanelHelpGeneral.Height + _
            (formGelHelp.Height - formGelHelp.ClientSize.Height)
        formGelHelp.PanelHelpGeneral.Left = 0 'from left of client area
        ' Starts the panel at the menu's bottom edge, so the menu does not cover it.
        formGelHelp.PanelHelpGeneral.Top = 0 + formGelHelp.mnuHelpGel.Height 'below the MenuStrip, if not using a tabcontrol

        'Show and Hide formHelp
        formGelHelp.ShowDialog()
        ' As with the other dialogs, a fresh default instance is created next time, so sizes are
        ' set again before each show.
        formGelHelp.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelAnalysisHelp_Click_Error:
        cLocation = "formGel:  mnuGelAnalysisHelp_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub mnuGelCustomerSupport_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelCustomerSupport.Click
        ' Show customer support form

        On Error GoTo mnuGelCustomerSupport_Click_Error

        ' The border must be set before ShowDialog, and cSplashPage chooses which splash panel the
        ' form shows.
        formSplash.PanelSplashCust.BorderStyle = BorderStyle.FixedSingle
        cSplashPage = "Customer"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub

mnuGelCustomerSupport_Click_Error:
        cLocation = "formGel: mnuGelCustomerSupport_Click"
        Call GeneralErrorHandler()

    End Sub

    Private Sub mnuGelExitToMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mnuGelExitToMainMenu.Click
        'exit to main menu

        On Error GoTo mnuGelExitToMainMenu_Click_Error

        CloseFormGel()

        Exit Sub

mnuGelExitToMainMenu_Click_Error:
        cLocation = "formGel: mnuGelExitToMainMenu_Click"
        Call GeneralErrorHandler()
    End Sub

End Class
