Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Imaging

Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    'local variables

    'Copy screen image to clipboard
    Private Sub mnuGraphCopyScreenImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphCopyScreenImage.Click
        ' Any error jumps to the shared handler, which returns to this sub's End Sub, so a
        ' failed copy is abandoned rather than retried.
        On Error GoTo ErrorHandler
        Application.DoEvents()
        ' The area of the screen covered by this window is copied to the clipboard as an
        ' image. The DoEvents before it lets the closed menu finish repainting so it is not
        ' captured. The DoEvents after it lets pending messages be handled before the message
        ' box becomes the active window.
        CopyWindowImageToClipboard(Me)
        Application.DoEvents()
        MessageBox.Show("The current screen image has been Copied to the Clipboard, and can now be Pasted into another program (presentation program, word processor, graphics, etc.).", "Screen Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
ErrorHandler:
        cLocation = "formGraph: mnuGraphCopyScreenImage_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Load (x,y) data off demo screen
    Private Sub mnuGraphLoadxyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphLoadxyData.Click
        ' As in the other menu handlers, a Retry in GeneralErrorHandler does not resume this
        ' sub. It only returns, and the remaining steps are skipped.
        On Error GoTo ErrorHandler
        TestFormSize() 'Tests if form size is less than screen size, and enlarges form if necessary.
        Dim i As Integer

        'Demo program routine.
        If bDemo Then
            MessageBox.Show("Load (x,y) Data option not available on Demo program Graphing Screen.", "Load (x,y) Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Alert user of impending loss of current data.
        If bSavePrompt Then
            iMessageButton = MessageBox.Show("Loading (x,y) Data will erase the data currently in memory." & vbCrLf & vbCrLf & "Do you want to continue?", "Load (x,y) Data", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = vbCancel Then Exit Sub
        End If

        'Determine which "Save..." page to display when form is loaded.
        cSavePage = "LoadXY"

        'Show save form.
        formSave.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after use.
        formSave.Dispose()
        Application.DoEvents()

        'Enable the View drop down menu item.
        GraphMenuCheck()

        'Select scale type based on current graph.
        For i = 1 To iXYNum
            ' And binds tighter than Or, so this reads (X is log and x <= 0) or (Y is log and
            ' y <= 0). Types 3 and 4 log the X axis, 2 and 4 log the Y axis, and 1 is linear
            ' on both. For example, with type 2 a point (-1, 5) passes, but (5, 0) forces
            ' linear.
            If (iGraphScaleType = 3 Or iGraphScaleType = 4) And (sXTT(i) <= 0) Or (iGraphScaleType = 2 Or iGraphScaleType = 4) And (sYTT(i) <= 0) Then
                'XY points out of range for log, switch to linear.
                MessageBox.Show("The data points loaded contain X or Y values that are less than or equal to zero." & vbCrLf & vbCrLf & "These values are not compatible with the current Log Scale. The current Scale will be switched to Linear.", "Scale Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                iGraphScaleType = 1 'Linear/Linear
                ' The first bad point is enough to switch to linear, so the warning appears
                ' once however many points fail.
                Exit For
            End If
        Next

        'Determine the max and min values of each axis.
        GSDetermineMinMax(0)

        'Draw the graph image. 
        PBDrawGraphMain()
        'Draw the satellite grid image.
        DrawGraphDataGrid()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph:  mnuGraphLoadxyData_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Copy the graph and xy data to the clipboard
    Private Sub mnuGraphToClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrGraphToClipboard.Click, mnusubGraphToClipboard.Click
        On Error GoTo ErrorHandler
        TestFormSize() 'Tests if form size is less than screen size, and enlarges form if necessary.

        'Match the form size to the panel size.
        formSave.Width = formSave.PanelViewXY.Width + iClientFixedSingleWidth + 4
        formSave.Height = formSave.PanelViewXY.Height + iClientFixedSingleHeight + 4

        'Place the panel in the tope left hand corner of the form.
        formSave.PanelViewXY.Left = 3
        formSave.PanelViewXY.Top = 3

        'Determines the panel to display and what controls to access when form is loaded.
        cSavePage = "CopyXY"

        'Show save form.
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphToClipboard_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Save a JCAMP format text file
    Private Sub mnuGraphToFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrGraphToFile.Click, mnusubGraphToFile.Click
        ' Unlike the clipboard copy, this does not call TestFormSize before resizing formSave.
        On Error GoTo ErrorHandler

        'Match the form size to the panel size.
        formSave.Width = formSave.PanelJCAMP.Width + iClientFixedSingleWidth + 4
        formSave.Height = formSave.PanelJCAMP.Height + iClientFixedSingleHeight + 4

        'Place the panel in the top left hand corner of the form.
        formSave.PanelJCAMP.Left = 3
        formSave.PanelJCAMP.Top = 3

        'Determine which "Save..." page to display when form is loaded.
        cSavePage = "SaveXY"

        'Show save form.
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphToFile_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Open the graphing information file
    Private Sub mnuGraphGraphingHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrGraphGraphingHelp.Click, mnuGraphGraphingHelp.Click
        On Error GoTo ErrorHandler

        'Indicate main help file is being accessed.
        cHelpPage = "HelpGraph"

        'Resize the form and panel.
        formXYHelp.PanelHelpGeneral.Width = 600
        ' The extra menu height leaves room for the help menu, and the panel sits just below
        ' it.
        formXYHelp.PanelHelpGeneral.Height = 465 + formXYHelp.mnuHelpGraph.Height
        ' Adding the non-client width makes the client area exactly the panel size. For
        ' example, if the frame adds 16 pixels, the form becomes 616 wide for a 600-pixel
        ' panel.
        formXYHelp.Width = formXYHelp.PanelHelpGeneral.Width + (formXYHelp.Width - formXYHelp.ClientSize.Width)
        formXYHelp.Height = formXYHelp.PanelHelpGeneral.Height + (formXYHelp.Height - formXYHelp.ClientSize.Height)
        formXYHelp.PanelHelpGeneral.Left = 0
        formXYHelp.PanelHelpGeneral.Top = 0 + formXYHelp.mnuHelpGraph.Height

        'Show help form.
        formXYHelp.ShowDialog()

        'Close and dispose of form.
        formXYHelp.Dispose()
        Application.DoEvents()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphGraphingHelp_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Show information form concerning DPI settings.
    Private Sub tbrGraphDpi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrGraphDpi.Click
        formMain.DisplayDpiWarning()
    End Sub

    'Opens the customer information file.
    Private Sub mnuGraphCustomerSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphCustomerSupport.Click
        On Error GoTo ErrorHandler

        'Show customer information
        formSplash.PanelSplashCust.BorderStyle = BorderStyle.FixedSingle
        cSplashPage = "Customer"
        formSplash.ShowDialog()
        formSplash.Dispose()
        Application.DoEvents()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphCustomerSupport_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Go back to the digitizing screen
    Private Sub mnuGraphExitToDigitizingScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphExitToDigitizingScreen.Click
        On Error GoTo ErrorHandler
        Dim i As Integer

        'Check for a log scale when accessing the Digitizing Screen.
        For i = 1 To iXYNum
            'If graph is in log scale and trace contains data set to zero or less, then alert user and return.
            If (iXYScaleType = 3 Or iXYScaleType = 4) And (sXTT(i) <= 0) Or (iXYScaleType = 2 Or iXYScaleType = 4) And (sYTT(i) <= 0) Then
                'XY points out of range for log, switch to linear.
                MessageBox.Show("The current data points contain X or Y values that are less than or equal to zero." & vbCrLf & vbCrLf & "These values are not compatible with the current Log Scale setting in the Digitizing Screen. Unable to Return to Digitizing Screen.", "Scale Type", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next i

        'Indicate that user is returning to the digitizing screen.
        cGraphReturn = "ReturnToDigitize"
        CloseFormGraph()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphExitToDigitizingScreen_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Go back to the main menu screen
    Private Sub mnuGraphExitToMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphExitToMainMenu.Click
        On Error GoTo ErrorHandler

        'Indicate that user is returning to the main menu screen.
        cGraphReturn = "ReturnToMain"
        CloseFormGraph()
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: mnuGraphExitToMainMenu_Click"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'Determines which cursor keys are to be active based on which cursor image is visible.
    Private Sub TimerCursorGraph_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCursorGraph.Tick

        'Test to see which OnOff key is pressed.
        If Not PictureBoxGraphLC.Visible And Not PictureBoxGraphRC.Visible Then
            'Do nothing
            Exit Sub
        End If

        'Alternate on/off images (cursors).
        If iGraphCursor = 1 Then
            PictureBoxGraphLC.Visible = Not PictureBoxGraphLC.Visible
            PictureBoxGraphRC.Visible = True
        End If
        If iGraphCursor = 2 Then
            PictureBoxGraphRC.Visible = Not PictureBoxGraphRC.Visible
            PictureBoxGraphLC.Visible = True
        End If
    End Sub

    'SKIPGRAPH TIMER
    Private Sub TimerSkipGraph_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSkipGraph.Tick
        'Skip the adding of the second cursor when user clicks to activate TL and call the add point sub.

        'If LC and left mouse button, then display LC
        If iGraphCursor = 1 Then
            PBLCOn()
        End If

        'If RC and left mouse button, then display RC
        If iGraphCursor = 2 Then
            PBRCOn()
        End If

        'Disable the timer.
        TimerSkipGraph.Enabled = False
    End Sub

    'MODULE LEVEL ROUTINES follow
#Region "Common Functions"

    'Converts a variable into a single type variable 
    Private Function myCSng(ByVal myNumber As Object) As Single
        On Error GoTo ErrorHandler
        ' Non-numeric input skips the assignment, so the function returns its default of 0
        ' without a message.
        If IsNumeric(myNumber) Then myCSng = CSng(myNumber)
        Exit Function
ErrorHandler:
        myCSng = 0
        ' Only a failed conversion, such as a value beyond the Single range, reaches here with
        ' an error set. The caption uses whatever cLocation was last set, not this function's
        ' name.
        If Err.Number Then
            cMessage = "A single precision conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   'formGraph: myCSng'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Northwind Labs" & vbCrLf & "Tel: 555-0100 (U.S.A)" & vbCrLf & "E-mail: info@northwindlabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Function

    'Converts a variable into a integer type variable 
    Private Function myCInt(ByVal myNumber As Object) As Integer
        On Error GoTo ErrorHandler
        ' The value is range-checked as a Single before CInt, so out-of-range numbers return 0
        ' instead of raising an overflow. CInt rounds halves to even: "12.5" gives 12 and
        ' "13.5" gives 14.
        If IsNumeric(myNumber) Then If CSng(myNumber) > Integer.MinValue And CSng(myNumber) < Integer.MaxValue Then myCInt = CInt(myNumber)
        Exit Function
ErrorHandler:
        myCInt = 0
        If Err.Number Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   'formGraph: myCInt'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Northwind Labs" & vbCrLf & "Tel: 555-0100 (U.S.A)" & vbCrLf & "E-mail: info@northwindlabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Function

#End Region

#Region "Form"

    ''' <summary>
    ''' Closes the graphing form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseFormGraph()
        On Error GoTo ErrorHandler
        'Set cursor.
        Cursor = Cursors.Default

        'Save the original size and location of form.
        CheckWindowSize()

        'Set flags.
        bSkipSub = True
        iLocalExit = 1 'close program query

        ' Close does not end this sub. The code below still runs to bring up the next screen.
        Me.Close()

        If cGraphReturn = "ReturnToMain" Then
            'Return to the main menu screen.
            formMain.Left = iWindowLeft
            formMain.Top = iWindowTop
            formMain.Width = iWindowWidth
            formMain.Height = iWindowHeight
            Application.DoEvents()

            formMain.Visible = True
            formMain.Refresh()
            ' The window state is only changed when the stored state differs from the state
            ' recorded for that form.
            If iWindowState <> iWindowStateFormMain Then
                If iWindowState = windowstate.normal Then formMain.WindowState = FormWindowState.Normal
                If iWindowState = windowstate.minimized Then formMain.WindowState = FormWindowState.Minimized
                If iWindowState = windowstate.maximized Then formMain.WindowState = FormWindowState.Maximized
            End If
        End If

        If cGraphReturn = "ReturnToDigitize" Then
            'Return to the digitizing screen.
            formXY.Left = iWindowLeft
            formXY.Top = iWindowTop
            formXY.Width = iWindowWidth
            formXY.Height = iWindowHeight
            Application.DoEvents()

            formXY.Visible = True
            If iWindowState <> iWindowStateFormXY Then
                If iWindowState = windowstate.normal Then formXY.WindowState = FormWindowState.Normal
                If iWindowState = windowstate.minimized Then formXY.WindowState = FormWindowState.Minimized
                If iWindowState = windowstate.maximized Then formXY.WindowState = FormWindowState.Maximized
            End If
        End If

        'Pause and exit menu sub
        formMain.MyDelay(100)
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: CloseFormGraph"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

#End Region

#Region "Error Handler"

    ''' <summary>
    ''' Adjust all fonts on form to the current system DPI.
    ''' </summary>
    ''' <remarks>
    ''' Only the form and form menu are automatically adjusted in "Common Routines".
    ''' </remarks>
    Private Sub AdjustFontsDpi()
        On Error GoTo ErrorHandler

        'Resize grid font .
        GridGraphData.Font = New System.Drawing.Font(GridGraphData.Font.Name, GridGraphData.Font.Size / sSystemGridDpiRatio, GridGraphData.Font.Style)
        GridGraphDataTemp.Font = New System.Drawing.Font(GridGraphDataTemp.Font.Name, GridGraphDataTemp.Font.Size / sSystemGridDpiRatio, GridGraphDataTemp.Font.Style)

        'Move all other labels with missing fonts.
        LabelGraphMessage.Font = New System.Drawing.Font(LabelGraphMessage.Font.Name, LabelGraphMessage.Font.Size / sSystemDpiRatio, LabelGraphMessage.Font.Style)
        LabelGraphXmin.Font = New System.Drawing.Font(LabelGraphXmin.Font.Name, LabelGraphXmin.Font.Size / sSystemDpiRatio, LabelGraphXmin.Font.Style)
        LabelGraphXmax.Font = New System.Drawing.Font(LabelGraphXmax.Font.Name, LabelGraphXmax.Font.Size / sSystemDpiRatio, LabelGraphXmax.Font.Style)
        LabelGraphYmin.Font = New System.Drawing.Font(LabelGraphYmin.Font.Name, LabelGraphYmin.Font.Size / sSystemDpiRatio, LabelGraphYmin.Font.Style)
        LabelGraphYmax.Font = New System.Drawing.Font(LabelGraphYmax.Font.Name, LabelGraphYmax.Font.Size / sSystemDpiRatio, LabelGraphYmax.Font.Style)
        LabelGraphEdit.Font = New System.Drawing.Font(LabelGraphEdit.Font.Name, LabelGraphEdit.Font.Size / sSystemDpiRatio, LabelGraphEdit.Font.Style)
        LabelGraphInsert.Font = New System.Drawing.Font(LabelGraphInsert.Font.Name, LabelGraphInsert.Font.Size / sSystemDpiRatio, LabelGraphInsert.Font.Style)
        LabelGraphDelete.Font = New System.Drawing.Font(LabelGraphDelete.Font.Name, LabelGraphDelete.Font.Size / sSystemDpiRatio, LabelGraphDelete.Font.Style)
        ButtonGraphArrowLBig.Font = New System.Drawing.Font(ButtonGraphArrowLBig.Font.Name, ButtonGraphArrowLBig.Font.Size / sSystemDpiRatio, ButtonGraphArrowLBig.Font.Style)
        ButtonGraphArrowLSmall.Font = New System.Drawing.Font(ButtonGraphArrowLSmall.Font.Name, ButtonGraphArrowLSmall.Font.Size / sSystemDpiRatio, ButtonGraphArrowLSmall.Font.Style)
        ButtonGraphArrowRSmall.Font = New System.Drawing.Font(ButtonGraphArrowRSmall.Font.Name, ButtonGraphArrowRSmall.Font.Size / sSystemDpiRatio, ButtonGraphArrowRSmall.Font.Style)
        ButtonGraphArrowRBig.Font = New System.Drawing.Font(ButtonGraphArrowRBig.Font.Name, ButtonGraphArrowRBig.Font.Size / sSystemDpiRatio, ButtonGraphArrowRBig.Font.Style)
        LabelGraphErase.Font = New System.Drawing.Font(LabelGraphErase.Font.Name, LabelGraphErase.Font.Size / sSystemDpiRatio, LabelGraphErase.Font.Style)
        LabelGraphSort.Font = New System.Drawing.Font(LabelGraphSort.Font.Name, LabelGraphSort.Font.Size / sSystemDpiRatio, LabelGraphSort.Font.Style)
        LabelGraphExpand.Font = New System.Drawing.Font(LabelGraphExpand.Font.Name, LabelGraphExpand.Font.Size / sSystemDpiRatio, LabelGraphExpand.Font.Style)
        LabelGraphArea.Font = New System.Drawing.Font(LabelGraphArea.Font.Name, LabelGraphArea.Font.Size / sSystemDpiRatio, LabelGraphArea.Font.Style)
        LabelGraphAdjust.Font = New System.Drawing.Font(LabelGraphAdjust.Font.Name, LabelGraphAdjust.Font.Size / sSystemDpiRatio, LabelGraphAdjust.Font.Style)
        LabelGraphSmooth.Font = New System.Drawing.Font(LabelGraphSmooth.Font.Name, LabelGraphSmooth.Font.Size / sSystemDpiRatio, LabelGraphSmooth.Font.Style)
        LabelGraphDerivative.Font = New System.Drawing.Font(LabelGraphDerivative.Font.Name, LabelGraphDerivative.Font.Size / sSystemDpiRatio, LabelGraphDerivative.Font.Style)
        LabelGraphLeast.Font = New System.Drawing.Font(LabelGraphLeast.Font.Name, LabelGraphLeast.Font.Size / sSystemDpiRatio, LabelGraphLeast.Font.Style)
        Exit Sub

ErrorHandler:
        cLocation = "formGraph: AdjustFontsDpi"
        'Calls the error handling routine. Goes to the routine, give it a description of the error and where it originated
        'from, and whether to Retry or Exit the program.
        GeneralErrorHandler()
    End Sub

    'ERROR HANDLER CODE
    Private Sub GeneralErrorHandler()
        'displays an error message, and gives the user a chance to "Retry" or "Cancel" (close the form)
        Cursor = Cursors.Default
        ' Both cursors are shown again so the blink timer is not left suspended by an error
        ' mid-update.
        PictureBoxGraphLC.Visible = True
        PictureBoxGraphRC.Visible = True

        'Set error/exit flags back to normal. 
        iAutoExitFlag = 0
        iGraphSkipFlag = 0

        'Reset menu if cannel channel selection on startup.
        GraphMenuOn()

        'If an application and coding error occurs, display an error message with the error and the location.
        'Offer user the ability to Retry after ignoring the problem, or Terminate the application.
        If Err.Number Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Northwind Labs" & vbCrLf & "Tel: 555-0100 (U.S.A)" & vbCrLf & "E-mail: info@northwindlabs.example"
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            Err.Clear()
            'exit if cancel selected
            If iMessageButton = vbCancel Then CloseFormGraph()
        End If
    End Sub

#End Region

End Class
