Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DTI.ImageMan.Winforms
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ' This form is used for Auto and Manual modes - all Plot Types (1-10)

    'XY Form Global Variables

    Private Sub mnuXYCurrentSettingsAndImageInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYCurrentSettingsAndImageInfo.Click
        'This event processes clicks of the Current Settings Help menu item

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' cMessage is shared, so it is reset by assignment rather than appended to.
        cMessage = "Current Settings..."

        'Format general mode settings
        cMessage = cMessage & vbNewLine & vbNewLine & "Graph Digitizing Mode: "
        If iXYScanModeValue = 1 Then cMessage = cMessage & "Standard Line"
        If iXYScanModeValue = 2 Then cMessage = cMessage & "Intersecting Line"
        If iXYScanModeValue = 3 Then cMessage = cMessage & "Cyclic Graph"
        If iXYScanModeValue = 4 Then cMessage = cMessage & "Bar Graph/Mass Spec"
        If iXYScanModeValue = 5 Then cMessage = cMessage & "Dashed/Dotted Line"
        If iXYScanModeValue = 6 Then cMessage = cMessage & "Contour Plot"
        If iXYScanModeValue = 7 Then cMessage = cMessage & "Shapes/Drawings"
        If iXYScanModeValue = 8 Then cMessage = cMessage & "Symbols/Scatter Plot"
        If iXYScanModeValue = 9 Then cMessage = cMessage & "(x,y) Digitizing Tablet"
        If iXYScanModeValue = 10 Then cMessage = cMessage & "Polar Digitizing Tablet"
        ' Mode 0 shows no view or color settings, only the mode heading and the image info.
        If iXYScanModeValue > 0 Then
            cMessage = cMessage & vbNewLine & "Main Image View: "
            If iXYViewType = 1 Then cMessage = cMessage & "Maintain Aspect Ratio (1x Zoom)"
            If iXYViewType = 2 Then cMessage = cMessage & "Maintain Aspect Ratio (2x Zoom)"
            If iXYViewType = 4 Then cMessage = cMessage & "Maintain Aspect Ratio (4x Zoom)"
            If iXYViewType = 8 Then cMessage = cMessage & "Maintain Aspect Ratio (8x Zoom)"
            If iXYViewType = 100 Then cMessage = cMessage & "Maintain Aspect Ratio (100% View)"
            If iXYViewType = -1 Then cMessage = cMessage & "Stretch to Fit"
        End If
        If iXYScanModeValue > 0 Then
            cMessage = cMessage & vbNewLine & "Color Type: "
            If iXYColorType = 1 Then cMessage = cMessage & "Black and White (Line Art)"
            ' For grayscale, the intensity range setting is appended to the label.
            If iXYColorType = 2 Then cMessage = cMessage & "Grayscale (Intensity Range: " & iXYGrayScaleRange & ")"
            If iXYColorType = 3 Then cMessage = cMessage & "Color"
            If iXYColorType = 4 Then cMessage = cMessage & "Digitize All Except Background"
        End If
        'Format general scan settings
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Or iXYScanModeValue = 7 Or iXYScanModeValue = 8 Or iXYScanModeValue = 9 Then
            ' Scale type is listed for modes 1-9 but not for the polar tablet (10).
            cMessage = cMessage & vbNewLine & "Scale: "
            If iXYScaleType = 1 Then cMessage = cMessage & "Linear"
            If iXYScaleType = 2 Then cMessage = cMessage & "Semi-Log (X-Linear)"
            If iXYScaleType = 3 Then cMessage = cMessage & "Semi-Log (Y-Linear)"
            If iXYScaleType = 4 Then cMessage = cMessage & "Log-Log"
        End If
        ' The grid line filter applies only to the line-following modes 1-6.
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            cMessage = cMessage & vbNewLine & "Grid Line Filter: "
            If iXYGridFilter = 1 Then cMessage = cMessage & "None"
            If iXYGridFilter = 2 Then cMessage = cMessage & "Line Intensity (Grayscale)"
            If iXYGridFilter = 3 Then cMessage = cMessage & "Line Thickness"
            If iXYGridFilter = 4 Then cMessage = cMessage & "Horiz/Vert Filter (Range: " & iXYGridFilterRange & ")"
        End If
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 5 Then
            cMessage = cMessage & vbNewLine & "Line Side | Point Assignment: "
            If iXYPointMethod = 1 And iXYLineSide = 1 Then cMessage = cMessage & "Upper Surface of Line"
            If iXYPointMethod = 1 And iXYLineSide = 2 Then cMessage = cMessage & "Lower Surface of Line"
            If iXYPointMethod = 2 And iXYLineSide = 1 Then cMessage = cMessage & "Variable Surface of Line | Currently Upper"
            If iXYPointMethod = 2 And iXYLineSide = 2 Then cMessage = cMessage & "Variable Surface of Line | Currently Lower"
            ' Point method 3 ignores iXYLineSide, because both surfaces are used.
            If iXYPointMethod = 3 Then cMessage = cMessage & "Both Surfaces (Mid-Line)"
        End If
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Then
            'Other modes where search direction is fixed
            cMessage = cMessage & vbNewLine & "Line Follow Direction: "
            If iXYLineDirection = 1 Then cMessage = cMessage & ">>> Left to Right >>>"
            If iXYLineDirection = 2 Then cMessage = cMessage & "<<< Right to Left <<<"
        End If
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            cMessage = cMessage & vbNewLine & "Line Follow Algorithm: "
            If iXYLineAlgorithm = 1 Then cMessage = cMessage & "Sloped"
            If iXYLineAlgorithm = 2 Then cMessage = cMessage & "Non-Sloped"
        End If
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Or iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            cMessage = cMessage & vbNewLine & "Digitizing Speed: "
            If iXYSpeed = 1 Then cMessage = cMessage & "1 | Fastest"
            If iXYSpeed = 2 Then cMessage = cMessage & "2 | Fast"
            If iXYSpeed = 3 Then cMessage = cMessage & "3 | Medium"
            If iXYSpeed = 4 Then cMessage = cMessage & "4 | Slow"
            If iXYSpeed = 5 Then cMessage = cMessage & "5 | Slowest"
        End If
        'Format specific scan settings
        If iXYScanModeValue = 2 Then
            cMessage = cMessage & vbNewLine & "Multi-line Method: "
            If iXYMultiLine = 1 Then cMessage = cMessage & "Manual Pause Bars"
            If iXYMultiLine = 2 Then cMessage = cMessage & "Overlap Search with Auto Pause"
            If iXYMultiLine = 3 Then cMessage = cMessage & "Overlap Search with Auto Continue"
        End If
        If iXYScanModeValue = 3 Then
            cMessage = cMessage & vbNewLine & "Cyclic Line Follow Method: "
            If iXYCyclicMode = 1 Then cMessage = cMessage & "Upper Surface >>> Left to Right >>> then Reverse"
            If iXYCyclicMode = 2 Then cMessage = cMessage & "Upper Surface <<< Right to Left <<< then Reverse"
            If iXYCyclicMode = 3 Then cMessage = cMessage & "Lower Surface >>> Left to Right >>> then Reverse"
            If iXYCyclicMode = 4 Then cMessage = cMessage & "Lower Surface <<< Right to Left <<< then Reverse"
            cMessage = cMessage & vbNewLine & "Cyclic Reversal Method: "
            If iXYCyclicReverse = 1 Then cMessage = cMessage & "Auto Reversal at Turn Around Point"
            If iXYCyclicReverse = 2 Then cMessage = cMessage & "Pause at Turn Around Point"
        End If
        If iXYScanModeValue = 4 Then
            cMessage = cMessage & vbNewLine & "Bar Graph Type: "
            If iXYPointMethod = 1 And iXYLineSide = 1 Then cMessage = cMessage & "Upward Bars (Follow Upper Surface)"
            If iXYPointMethod = 1 And iXYLineSide = 2 Then cMessage = cMessage & "Downward Bars (Follow Lower Surface)"
            If iXYPointMethod = 2 And iXYLineSide = 1 Then cMessage = cMessage & "Up and Down Bars (Follow Upper/Lower Surface)"
        End If
        If iXYScanModeValue = 5 Then
            cMessage = cMessage & vbNewLine & "Dashed/Dotted Line Follow Method: "
            If iXYDashedMethod = 1 Then cMessage = cMessage & "Semi-Automatic: Interactive Vertical Limits"
            If iXYDashedMethod = 2 Then cMessage = cMessage & "Automatic: Auto-Estimating Vertical Limits (Vertical Search Window: " & iXYDashedVertWindow & ")"
        End If
        If iXYScanModeValue = 6 Then
            cMessage = cMessage & vbNewLine & "Contour Line Follow Start: "
            ' For contour plots, iXYCyclicMode, iXYLineSide and iXYLineDirection must all agree.
            ' Any mismatched combination leaves the start label empty.
            If iXYCyclicMode = 1 And iXYLineSide = 1 And iXYLineDirection = 1 Then cMessage = cMessage & "Upper Surface >>> Left to Right >>> then Reverse"
            If iXYCyclicMode = 2 And iXYLineSide = 1 And iXYLineDirection = 2 Then cMessage = cMessage & "Upper Surface <<< Right to Left <<< then Reverse"
            If iXYCyclicMode = 3 And iXYLineSide = 2 And iXYLineDirection = 1 Then cMessage = cMessage & "Lower Surface >>> Left to Right >>> then Reverse"
            If iXYCyclicMode = 4 And iXYLineSide = 2 And iXYLineDirection = 2 Then cMessage = cMessage & "Lower Surface <<< Right to Left <<< then Reverse"
            cMessage = cMessage & vbNewLine & "Contour Line Follow Method: "
            If iXYDashedMethod = 1 Then cMessage = cMessage & "Semi-Automatic: Interactive Vertical Limits"
            If iXYDashedMethod = 2 Then cMessage = cMessage & "Auto-Estimating Vertical Limits with Auto Pause (Vertical Search Window: " & iXYDashedVertWindow & ")"
        End If
        If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            'Drawing or symbol raster scan direction
            cMessage = cMessage & vbNewLine & "Raster Scan Direction: "
            ' iXYLineDirection selects the left or right starting edge, and iXYLineSide selects
            ' the lower or upper starting edge.
            If iXYLineDirection = 1 And iXYLineSide = 1 Then cMessage = cMessage & "Lower Left Corner to Upper Right Corner"
            If iXYLineDirection = 1 And iXYLineSide = 2 Then cMessage = cMessage & "Upper Left Corner to Lower Right Corner"
            If iXYLineDirection = 2 And iXYLineSide = 1 Then cMessage = cMessage & "Lower Right Corner to Upper Left Corner"
            If iXYLineDirection = 2 And iXYLineSide = 2 Then cMessage = cMessage & "Upper Right Corner to Lower Left Corner"
        End If
        If iXYScanModeValue = 9 Or iXYScanModeValue = 10 Then
            cMessage = cMessage & vbNewLine & "Manual Point Assignment Method: "
            If iXYManualMethod = 1 Then cMessage = cMessage & "Crosshair Position | Single Point Click"
            If iXYManualMethod = 2 Then cMessage = cMessage & "Crosshair Position | Multi-Point Drag"
            If iXYManualMethod = 3 Then cMessage = cMessage & "Center of Gravity | Symbol (Search Window: " & iXYManualSearchSize & ")"
        End If
        If iXYScanModeValue = 9 Then
            cMessage = cMessage & vbNewLine & "Automatic X Increments: "
            If iXYAutoIncrements = 1 Then cMessage = cMessage & "On"
            If iXYAutoIncrements = 2 Then cMessage = cMessage & "Off"
        End If
        If iXYScanModeValue = 10 Then
            cMessage = cMessage & vbNewLine & "Angle Units: "
            If iXYAngleUnits = 1 Then cMessage = cMessage & "Degrees (0 - 360)"
            If iXYAngleUnits = 2 Then cMessage = cMessage & "Radians (0 - 2 pi)"
        End If

        'Format current image info
        cMessage = cMessage & vbNewLine & vbNewLine & vbNewLine & "Image Info..."
        cMessage = cMessage & vbNewLine & vbNewLine & "Image: " & cImageNameXY
        If iXYImageColorType = 1 Then cMessage = cMessage & vbNewLine & "Type: Black & White (1-bit)"
        ' BitDepth and Resolution are read from the viewer's current image. Any error raised here
        ' jumps to ErrorHandler, and the message box is not shown.
        If iXYImageColorType = 2 Then cMessage = cMessage & vbNewLine & "Type: Grayscale (" & ImagemanXYMain.Images.CurrentImage.BitDepth & "-bit)"
        If iXYImageColorType = 3 Then cMessage = cMessage & vbNewLine & "Type: Color (" & ImagemanXYMain.Images.CurrentImage.BitDepth & "-bit)"
        cMessage = cMessage & vbNewLine & "Resolution: X: " & ImagemanXYMain.Images.CurrentImage.Resolution.X & "  Y: " & ImagemanXYMain.Images.CurrentImage.Resolution.Y
        cMessage = cMessage & vbNewLine & "Size: " & iImageWidth & " x " & iImageHeight

        MessageBox.Show(cMessage, "Current Settings and Image Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYCurrentSettingsAndImageInfo_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYCopyScreenImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYCopyScreenImage.Click
        'This event processes clicks of the Copy Screen Image menu item

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' The first DoEvents lets the menu dropdown close before the capture.
        Application.DoEvents() 'Removes menu dropdown from print image
        CopyWindowImageToClipboard(Me) 'copies the screen area of the form window only to the Clipboard
        ' The second DoEvents lets pending messages be processed before the message box opens.
        Application.DoEvents()
        MessageBox.Show("The current screen image has been Copied to the Clipboard, and can now be Pasted into another program (presentation program, word processor, graphics, etc.).", "Screen Image", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYCopyScreenImage_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYToClipboard.Click, tbrXYToClipboard.Click
        'This event processes clicks of the Save To Clipboard menu item and file toolbar button

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' TestFormSize runs before formSave is sized and shown.
        TestFormSize()

        'Set up form for clipboard copy
        formSave.Width = formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
        ' The form is the panel size plus the border size plus 4, and the panel sits at (3,3). For
        ' example, a 500-pixel panel with a 16-pixel border gives a 520-pixel form.
        formSave.Height = formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4
        formSave.PanelViewXY.Left = 3
        formSave.PanelViewXY.Top = 3

        'Show dialog forms
        cSavePage = "CopyXY"
        ' cSavePage must be set before ShowDialog, because it selects the page formSave shows.
        formSave.ShowDialog()

        'Dispose of dialog forms
        formSave.Dispose()
        ' DoEvents lets pending paint messages run after the dialog is disposed.
        Application.DoEvents()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYToClipboard_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYToFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubXYToFile.Click, tbrXYToFile.Click
        'This event processes clicks of the Save To File menu item and file toolbar button

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        'Set up form for file save
        formSave.Width = formSave.PanelJCAMP.Width + iClientFixedSingleWidth + 4
        ' This uses the same sizing rule as the clipboard copy, but based on PanelJCAMP.
        formSave.Height = formSave.PanelJCAMP.Height + iClientFixedSingleHeight + 4
        formSave.PanelJCAMP.Left = 3
        formSave.PanelJCAMP.Top = 3

        'Show dialog forms
        cSavePage = "SaveXY"
        formSave.ShowDialog()

        'Dispose of dialog forms
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYToFile_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuXYClearCurrentxyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYClearCurrentxyData.Click, tbrXYClearCurrentxyData.Click
        'This event processes the Clear Current (x,y) Data menu item and toolbar button

        '***********************************************************************************************
        'Declare local variables and constants
        Dim cTitle As String

        On Error GoTo ErrorHandler

        cTitle = ""
        ' sPolarVar(7) picks the label. Any value other than 0 or 1 leaves cTitle empty, and the
        ' prompt still appears.
        If sPolarVar(7) = 0 Then cTitle = "(x,y)"
        If sPolarVar(7) = 1 Then cTitle = "(r, " & Chr(216) & ")"
        iMessageButton = MessageBox.Show("Clear " & cTitle & " Data...", "Clear Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' MessageBox.Show returns a DialogResult, compared here with MsgBoxResult. The OK and
        ' Cancel values match in both (1 and 2), and Option Strict Off allows the comparison.
        If iMessageButton = MsgBoxResult.Cancel Then Exit Sub

        If iMessageButton = MsgBoxResult.Ok Then
            ' The erase button and the shift button carry their stop images only while that mode
            ' is on. Their click handlers are called here to turn the mode off before the data is
            ' cleared.
            If ButtonXYErase.Image Is ImageEraseStop.Image Then ButtonXYErase_Click(Nothing, System.EventArgs.Empty)
            If tbrXYShift.Image Is ImageShiftStop.Image Then tbrXYShift_Click(Nothing, System.EventArgs.Empty)
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Both counters go to 0 together, so iXYNum - iXYNumOld is 0 and the delete handler
            ' has nothing to remove.
            iXYNum = 0
            iXYNumOld = 0
            ' Array.Clear zeroes the elements but keeps the array lengths.
            Array.Clear(sXTT, 0, sXTT.Length)                           'Clear (xtt,ytt) data arrays
            Array.Clear(sYTT, 0, sYTT.Length)
            GridXYData.Rows.Clear()
            GridXYData.Visible = False
            ButtonXYErase.Visible = False                   'Hide clear data button
            tbrXYShift.Enabled = False                         'Disable shift data toolbar button
            mnuXYDelete.Enabled = False                         'Disable delete data point menu item
            tbrXYDeletePoint.Enabled = False                      'Disable delete data point toolbar button
            ' The main picture is redrawn only after the arrays and counters are cleared, so no
            ' old points are drawn. XYMenuCheck runs last so it sees the final control states.
            PBDrawMain()                                    'Update main picture box

            Cursor = System.Windows.Forms.Cursors.Default
            XYMenuCheck()                                   'Check menu and toolbar items
        End If

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYClearCurrentxyData_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYSaveAxisSetupParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYSaveAxisSetupParameters.Click
        'This event processes clicks of the Save Axis Setup Parameters menu item
        'Opens the file save/load form to define filename

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        'Show dialog forms
        cSavePage = "SaveXYAxis"
        ' No panel sizing is done here, so formSave shows at its current size.
        formSave.ShowDialog()

        'Dispose of dialog forms
        formSave.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYSaveAxisSetupParameters_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYLoadAxisSetupParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYLoadAxisSetupParameters.Click
        'This event processes clicks of the Load Axis Setup Parameters menu item
        'Opens the file save/load form to define filename

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' TestFormSize runs before the load dialog, as it does for the clipboard copy.
        TestFormSize()

        'Show dialog forms
        cSavePage = "LoadXYAxis"
        formSave.ShowDialog()

        'Dispose of dialog forms and update set up grid
        formSave.Dispose()
        Application.DoEvents()
        ' After a setup is loaded, the zoom, icon layout, crosshair and scroll values are
        ' refreshed before the main image and setup grid are redrawn. Icon readiness and menu
        ' states are checked last.
        SetZoomProperties()
        PBSetIconLayout()
        PBShowCrosshair()
        PBSetScrollValues()
        PBDrawMain() 'Draws main image
        DrawSetupGrid()
        PBTestIconsReady()
        XYMenuCheck()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYLoadAxisSetupParameters_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYDeletePoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYDeletePoint.Click, tbrXYDeletePoint.Click
        'This event processes clicks of the Delete Data Point menu item and toolbar button

        '***********************************************************************************************

        iKKFlag = 27 'Disables all other buttons/menus
        ' iXYNum - iXYNumOld is the count of points added since iXYNumOld was set, so only those
        ' can be deleted; for example 12 - 10 leaves 2 deletable points. While paused, a delete is
        ' always allowed. Otherwise it needs iDeletePoint = 1.
        If (iXYNum - iXYNumOld) > 0 And iPauseFlag = 1 Then DSDigDelete()
        If (iXYNum - iXYNumOld) > 0 And iPauseFlag <> 1 And iDeletePoint = 1 Then DSDigDelete()
        ' iKKFlag is cleared only when iDeleteFlag is 1. Otherwise it stays at 27 and the other
        ' buttons and menus remain disabled.
        If iDeleteFlag = 1 Then iKKFlag = 0
        ' Once no points past iXYNumOld remain, both delete controls are turned off so a further
        ' click cannot run DSDigDelete.
        If (iXYNum - iXYNumOld) <= 0 Then
            mnuXYDelete.Enabled = False
            tbrXYDeletePoint.Enabled = False
        End If
    End Sub
    Private Sub mnuXYPauseAutomaticDigitizing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYPauseAutomaticDigitizing.Click, tbrXYPauseAutomaticDigitizing.Click
        'This event processes clicks of the Pause Automatic Digitizing menu item and toolbar button

        '***********************************************************************************************

        'VB 6 to 2010 Change
        'When scan loop pauses - no longer exits to allow act button enabling

        If iPauseFlag = 1 Then iCountXY8 = 1
        ' The iCountXY8 check above runs before this toggle, so iCountXY8 is set to 1 only when a
        ' paused scan is being resumed.
        If iPauseFlag = 0 Then
            iPauseFlag = 1
        Else
            iPauseFlag = 0
        End If
        ' DSDigPause runs after the flag changes, so the menu item and toolbar button reflect the
        ' new pause state.
        DSDigPause() 'Updates menu item and toolbar button
    End Sub
    Private Sub mnuXYDigitizingHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYDigitizingHelp.Click, tbrXYDigitizingHelp.Click
        'This event processes clicks of the General Digitizing Help menu item
        'and toolbar button

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        'Set up help dialog
        cHelpPage = "HelpXYGeneral"
        formXYHelp.PanelHelpGeneral.Width = 600
        ' The panel height includes the menu strip height. Its Top is offset by the same amount so
        ' the 465-pixel content area sits below the menu.
        formXYHelp.PanelHelpGeneral.Height = 465 + formXYHelp.mnuHelpXY.Height
        ' Width minus ClientSize.Width is the border width. For example, a 600-pixel panel with a
        ' 16-pixel border gives a 616-pixel form, so the panel exactly fills the client area.
        formXYHelp.Width = formXYHelp.PanelHelpGeneral.Width + (formXYHelp.Width - formXYHelp.ClientSize.Width)
        formXYHelp.Height = formXYHelp.PanelHelpGeneral.Height + (formXYHelp.Height - formXYHelp.ClientSize.Height)
        formXYHelp.PanelHelpGeneral.Left = 0
        formXYHelp.PanelHelpGeneral.Top = 0 + formXYHelp.mnuHelpXY.Height

        'Show dialog forms
        formXYHelp.ShowDialog()

        'Dispose of dialog forms
        formXYHelp.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYDigitizingHelp_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub tbrXYDpi_Click(sender As System.Object, e As System.EventArgs) Handles tbrXYDpi.Click
        'This event processes clicks of the DPI toolbar button

        '***********************************************************************************************

        formMain.DisplayDpiWarning()
    End Sub
    Private Sub mnuXYCustomerSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYCustomerSupport.Click
        'This event processes clicks of the Customer Support menu item

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' The border is set before ShowDialog, and cSplashPage selects the customer page.
        formSplash.PanelSplashCust.BorderStyle = BorderStyle.FixedSingle
        cSplashPage = "Customer"
        formSplash.ShowDialog()
        ' Each dialog is disposed right after it closes, as the other menu handlers do.
        formSplash.Dispose()
        Application.DoEvents()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYCustomerSupport_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYExitToGraphingScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYExitToGraphingScreen.Click
        'This event processes clicks of the Graphing Screen menu item and file toolbar button

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' With 0 or 1 points, nothing can be graphed, so the graphing dialog never opens.
        If iXYNum <= 1 Then
            MessageBox.Show("Graphing (x,y) data requires at least 2 data points...", "Insufficient Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The tutorial is hidden while the graphing dialog is modal. It is shown again only on the
        ' ReturnToDigitize path.
        If bTutorialFlag Then formTutorial.Visible = False 'Hides tutorial dialog when using the main dialog
        cGraphMode = "GraphDig" 'Flags form to go to XY digitizing window
        iLocalExit = 0
        Application.DoEvents() 'This statement is necessary to allow processing of most menu/job panel actions

        ' bSkipSub stops the Main form page-change code from altering the window state. The
        ' current state is saved so it can be compared after the graphing dialog closes.
        bSkipSub = True 'Skips window state code in the Main form page change sub
        iWindowStateFormXY = iWindowState

        formGraph.ShowDialog()
        formGraph.Dispose()
        ' iLocalExit is cleared again after the modal dialog returns, in case it was changed while
        ' formGraph was open.
        iLocalExit = 0

        ' Only "ReturnToMain" and "ReturnToDigitize" are acted on. Any other value of cGraphReturn
        ' leaves the form as it is.
        If cGraphReturn = "ReturnToMain" Then
            CloseFormXY()
            Exit Sub
        End If

        If cGraphReturn = "ReturnToDigitize" Then
            bSkipSub = True
            Me.Visible = True
            ' The window state is reapplied only if it changed while graphing. Values 0, 1 and 2
            ' map to Normal, Minimized and Maximized.
            If Not iWindowState = iWindowStateFormXY Then
                If iWindowState = 0 Then Me.WindowState = FormWindowState.Normal
                If iWindowState = 1 Then Me.WindowState = FormWindowState.Minimized
                If iWindowState = 2 Then Me.WindowState = FormWindowState.Maximized
            End If
            bSkipSub = False

            CheckWindowSize() 'Has to be called here at the top since skpsub can be set to avoid form_resize calling CheckWindowSize
            XYMenuCheck() 'Updates upper left panel labels
            ' The stored resize size is zeroed before formXY_ResizeEnd is called directly, because
            ' no user resize triggers it on this path.
            iResizeWidth = 0
            iResizeHeight = 0
            formXY_ResizeEnd(Nothing, System.EventArgs.Empty)
            DrawDataGrid()
            formMain.MyDelay(100)
            PBSetScrollValues()
            Cursor = System.Windows.Forms.Cursors.Default
            If bTutorialFlag Then formTutorial.Visible = True
        End If

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYExitToGraphingScreen_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYExitToMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYExitToMainMenu.Click
        'This event processes clicks of the Main Menu menu item and file toolbar button

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        CloseFormXY()

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYExitToMainMenu_Click"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuXYExitAutoMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYExitAutoMode.Click
        'This event processes clicks of the toolbar exit menu item

        '***********************************************************************************************

        On Error GoTo ErrorHandler

        ' Setting iLocalExit to 1 and clearing the pause flag and iCountXY8 ends the automatic
        ' scan state. iKKFlag = 1 differs from the 27 used to lock controls during a delete.
        iKKFlag = 1
        iLocalExit = 1
        iPauseFlag = 0
        iCountXY8 = 0

        'Reenable all other buttons/menus
        ButtonXYDigitize.Enabled = True
        ButtonXYErase.Enabled = True
        ButtonXYAdd.Enabled = True

        Exit Sub

ErrorHandler: 'Call general error handler
        cLocation = "formXY: " & "mnuXYExitAutoMode_Click"
        GeneralErrorHandler()
    End Sub
End Class
