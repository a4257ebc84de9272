' Runs the startup sequence of the (x,y) digitizing window and handles its window and keyboard
' events. The Shown handler loads the image and may show the setup dialog up to three times,
' checking iCancelFlag after each step and closing the form on cancel. The scan mode value (1 to
' 10) then picks the mode picture, the title, the visible or enabled menus and toolbar buttons,
' and the polar column headings. iFormXYShown is set to 1 near the end of startup, and the Resize
' and ResizeEnd handlers do nothing until then. KeyDown moves the crosshair with the arrow keys
' inside the image bounds, and first uses Escape to stop erase, add or shift actions.
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Startup work is done on Shown rather than Load, so the window is already on screen while the
    ''' setup dialogs run modally over it.
    ''' </summary>
    Private Sub formXY_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Any runtime error jumps to ErrorHandler and skips every later step, so the form can be
        ' left only partly set up.
        On Error GoTo ErrorHandler

        formMain.MyDelay(100)

        Dim iPanelWidth As Integer, iPanelHeight As Integer
        Dim cTemp As String
        cTemp = ""
        iPanelWidth = 0
        iPanelHeight = 0

        ' The main form stays hidden while this window is active.
        formMain.Visible = False

        XYMenuOff()

        IMLoadImageXY()
        ' After each step that can cancel, iLocalExit is reset and iCancelFlag is checked; a value
        ' of 1 closes the form and ends the handler before any later setup runs.
        iLocalExit = 0
        If iCancelFlag = 1 Then
            CloseFormXY()
            Exit Sub
        End If

        ' This first title has no mode name because the mode is not chosen yet; it may be extended
        ' once the mode is known.
        Me.Text = "UN-SCAN-IT Digitize (x,y) | " & cImageNameXYShort

        DrawDataGrid()

        ' In "R" mode the bit depth is converted before the setup dialogs. In "D" mode it is
        ' converted after them, and only if an image name is set.
        If cDigMode = "R" And iXYImageColorTypeTemp > 0 Then IMConvertBitDepth()

        ' Sample images are recognised only by their exact short file name, giving iXYDemoImage 1
        ' to 5 (for example "Demo-grid.jpg" gives 2). Any other name leaves 0.
        If cDigMode = "D" And bDemo = False Then
            iXYDemoImage = 0
            If cImageNameXYShort = "Demo-curve.tif" Then iXYDemoImage = 1
            If cImageNameXYShort = "Demo-grid.jpg" Then iXYDemoImage = 2
            If cImageNameXYShort = "Demo-color.bmp" Then iXYDemoImage = 3
            If cImageNameXYShort = "Demo-intersect.pcx" Then iXYDemoImage = 4
            If cImageNameXYShort = "Demo-tablet.jpg" Then iXYDemoImage = 5
            formXYSetup.AssignDemoSampleValues()
        End If

        ' *********************************************************
        '   Show XY SetupMode Flash Page
        '   Show XY Setup Options
        ' *********************************************************

        If iBypass = 0 Then

            formMain.MyDelay(100)

            cSetupPage = "XYSetupMode"

            ' The panel takes the size of its background image, and the form adds its border and
            ' title sizes (Width minus ClientSize.Width). Example: a 600-wide form with a 584-wide
            ' client area adds 16, so a 500-wide image gives a 516-wide form.
            formXYSetup.PanelXYSetupMode.Size = formXYSetup.PictureBoxXYSetupMode.BackgroundImage.Size
            formXYSetup.Width = formXYSetup.PanelXYSetupMode.Width + (formXYSetup.Width - formXYSetup.ClientSize.Width)
            formXYSetup.Height = formXYSetup.PanelXYSetupMode.Height + (formXYSetup.Height - formXYSetup.ClientSize.Height)

            ' Each setup page follows the same order: set cSetupPage, size the form, show it
            ' modally, dispose it, pump messages, reset iLocalExit, then check for cancel.
            formXYSetup.ShowDialog()
            formXYSetup.Dispose()
            Application.DoEvents()
            iLocalExit = 0
            If iCancelFlag = 1 Then
                CloseFormXY()
                Exit Sub
            End If

            ' The options page is always 578 wide. Its height depends on the mode: 352 for modes
            ' 1, 3, 4 and 6; 396 for 2 and 5; 258 for 7 to 9; 199 for 10. Any other value leaves
            ' the height at 0, so the form is only its borders tall.
            iPanelWidth = 578

            If iXYScanModeValue = 1 Then iPanelHeight = 352
            If iXYScanModeValue = 2 Then iPanelHeight = 396
            If iXYScanModeValue = 3 Then iPanelHeight = 352
            If iXYScanModeValue = 4 Then iPanelHeight = 352
            If iXYScanModeValue = 5 Then iPanelHeight = 396
            If iXYScanModeValue = 6 Then iPanelHeight = 352
            If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then iPanelHeight = 258
            If iXYScanModeValue = 9 Then iPanelHeight = 258
            If iXYScanModeValue = 10 Then iPanelHeight = 199

            cSetupPage = "XYSetupOptions"

            formXYSetup.Width = iPanelWidth + (formXYSetup.Width - formXYSetup.ClientSize.Width)
            formXYSetup.Height = iPanelHeight + (formXYSetup.Height - formXYSetup.ClientSize.Height)

            formXYSetup.ShowDialog()
            formXYSetup.Dispose()
            Application.DoEvents()
            iLocalExit = 0
            If iCancelFlag = 1 Then
                CloseFormXY()
                Exit Sub
            End If

            ' *********************************************************
            '   Set Demo Passcode
            ' *********************************************************

            If bDemo = True And cDigMode = "D" And iXYDemoImage = 0 Then

                ' *********************************************************
                '   Assign Demo Values
                ' *********************************************************

                IMDemoCodeRandom()
                ' IMDemoCodeRandom reports an unusable image with -999. The passcode page is
                ' reached only in a demo build, in "D" mode, on an image that is not one of the
                ' five samples.
                If iDemoRandom = -999 Then
                    MessageBox.Show("This sample image is not a valid image." & vbCrLf & vbCrLf & "Please contact customer support if this error persists.", "Sample Image", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CloseFormXY()
                    Exit Sub
                End If

                cSetupPage = "XYDemoPasscode"

                formXYSetup.PanelDemoPasscode.Size = formXYSetup.PictureBoxDemoPasscode.BackgroundImage.Size
                formXYSetup.Width = formXYSetup.PanelDemoPasscode.Width + (formXYSetup.Width - formXYSetup.ClientSize.Width)
                formXYSetup.Height = formXYSetup.PanelDemoPasscode.Height + (formXYSetup.Height - formXYSetup.ClientSize.Height)

                formXYSetup.ShowDialog()
                formXYSetup.Dispose()
                Application.DoEvents()
                iLocalExit = 0
                If iCancelFlag = 1 Then
                    CloseFormXY()
                    Exit Sub
                End If
            End If
        End If

        ' *********************************************************
        '   Show XY Setup Mode
        ' *********************************************************

        If iXYScanModeValue = 1 Then
            ' Each mode value 1 to 10 sets its picture and name. For any other value cTemp stays
            ' empty, and the tooltip reads just "Mode: ".
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode1
            cTemp = "Standard Line"
        End If
        If iXYScanModeValue = 2 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode2
            cTemp = "Intersecting Line"
        End If
        If iXYScanModeValue = 3 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode3
            cTemp = "Cyclic Graph"
        End If
        If iXYScanModeValue = 4 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode4
            cTemp = "Bar Graph/Mass Spec"
        End If
        If iXYScanModeValue = 5 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode5
            cTemp = "Dashed/Dotted Line"
        End If
        If iXYScanModeValue = 6 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode6
            cTemp = "Contour Plot"
        End If
        If iXYScanModeValue = 7 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode7
            cTemp = "Shapes/Drawings"
        End If
        If iXYScanModeValue = 8 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode8
            cTemp = "Symbols/Scatter Plot"
        End If
        If iXYScanModeValue = 9 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode9
            cTemp = "(x,y) Digitizing Tablet"
        End If
        If iXYScanModeValue = 10 Then
            PictureBoxXYMode.BackgroundImage = My.Resources.xyMode10
            cTemp = "Polar Digitizing Tablet"
        End If
        PictureBoxXYMode.Visible = True
        ToolTipXY.SetToolTip(PictureBoxXYMode, "Mode: " & cTemp)

        ' The 28-character prefix plus the image name must be 60 characters or fewer, so names of
        ' up to 32 characters get the mode inserted. Longer names keep the title set earlier.
        If Len(Me.Text) <= 60 Then
            Me.Text = "UN-SCAN-IT Digitize (x,y) | " & cTemp & " | " & cImageNameXYShort
        End If

        If cDigMode = "D" And cImageNameXY <> "" And iXYImageColorTypeTemp > 0 Then IMConvertBitDepth()

        ' *********************************************************
        '   Assign Cursor Sizes
        ' *********************************************************

        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ' The eraser size is shared by the shift box and the graph window's eraser box, so all
        ' three stay the same size.
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)

        ' *********************************************************
        '   Change Point Assignment Method if needed
        ' *********************************************************

        If (iXYGridFilter = 3 Or iXYGridFilter = 4 Or iXYScanModeValue = 4) And iXYPointMethod = 3 Then
            ' Mid-line assignment (method 3) is replaced by method 1 with line side 1. If both
            ' conditions hold, the bar-graph wording wins because it is assigned last.
            iXYPointMethod = 1
            iXYLineSide = 1
            If iXYGridFilter = 3 Or iXYGridFilter = 4 Then cTemp = "the Line Thickness or Horiz/Vert Grid Filters."
            If iXYScanModeValue = 4 Then cTemp = "Bar Graphs."
            MessageBox.Show("Mid-Line Point Assignment does not work with " & cTemp & vbCrLf & vbCrLf & _
                "Point Assignment Method changed to Upper Surface of Line.", "Point Assignment", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' *********************************************************
        '   Set Initial Crosshair Position
        ' *********************************************************

        imVX = iImageWidth / 2
        ' The crosshair starts at the image centre before the first crosshair redraw.
        imVY = iImageHeight / 2
        IMMoveWithCrosshair()

        ' *********************************************************
        '   Assign Menus and Tool Bar
        ' *********************************************************

        XYMenuCheck()

        ' *********************************************************
        '   Show and Hide Menus
        ' *********************************************************

        mnuXYPointAssignmentMethod.Visible = False
        ' Every mode-dependent menu and button is first hidden or disabled, and the blocks below
        ' switch on only what the current mode uses. The outcome therefore depends only on
        ' iXYScanModeValue.
        mnuXYManualPointAssignment.Visible = False
        mnusubXYCrosshairPositionSinglePointClick.Enabled = False
        mnusubXYCrosshairPositionMultiPointDrag.Enabled = False
        mnusubXYCenterOfGravitySymbol.Enabled = False
        mnuXYBarGraphType.Visible = False
        mnuXYLineFollowSide.Visible = False
        mnusubXYFollowUpperSurfaceOfLine.Enabled = False
        mnusubXYFollowLowerSurfaceOfLine.Enabled = False
        tbrXYFollowUpperSurfaceOfLine.Visible = False
        tbrXYFollowLowerSurfaceOfLine.Visible = False
        mnuXYLineFollowDirection.Visible = False
        mnusubXYLeftToRight.Enabled = False
        mnusubXYRightToLeft.Enabled = False
        tbrXYLeftToRight.Visible = False
        tbrXYRightToLeft.Visible = False
        mnuXYAutomaticXIncrements.Visible = False
        mnuXYChangeLineSideAndDirection.Visible = False
        mnuXYClearPauseBars.Visible = False
        mnuXYSetDigitizingSpeed.Visible = False
        tbrXYSetDigitizingSpeed.Visible = False
        mnusubXYSpeed1.Enabled = False
        mnusubXYSpeed2.Enabled = False
        mnusubXYSpeed3.Enabled = False
        mnusubXYSpeed4.Enabled = False
        mnusubXYSpeed5.Enabled = False
        mnusubXYSpeed0.Enabled = False
        mnuXYSetDigitizingResolution.Visible = False
        mnuXYSetVerticalSearchWindowSize.Visible = False
        mnuXYSetSymbolSearchWindowSize.Visible = False
        mnuXYDelete.Enabled = False
        tbrXYDeletePoint.Enabled = False
        mnuXYPause.Enabled = False
        tbrXYPauseAutomaticDigitizing.Enabled = False

        ' The follow-side toolbar buttons are turned on by this block and again by the next
        ' line-follow block; modes 1, 2 and 5 pass both.
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 5 Then
            mnuXYPointAssignmentMethod.Visible = True
            tbrXYFollowUpperSurfaceOfLine.Visible = True
            tbrXYFollowLowerSurfaceOfLine.Visible = True
        End If
        ' Only tablet modes 9 and 10 get the manual point assignment choices.
        If iXYScanModeValue = 9 Or iXYScanModeValue = 10 Then
            mnuXYManualPointAssignment.Visible = True
            mnusubXYCrosshairPositionSinglePointClick.Enabled = True
            mnusubXYCrosshairPositionMultiPointDrag.Enabled = True
            mnusubXYCenterOfGravitySymbol.Enabled = True
        End If
        If iXYScanModeValue = 4 Then mnuXYBarGraphType.Visible = True
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            mnuXYLineFollowSide.Visible = True
            tbrXYFollowUpperSurfaceOfLine.Visible = True
            tbrXYFollowLowerSurfaceOfLine.Visible = True
            mnusubXYFollowUpperSurfaceOfLine.Enabled = True
            mnusubXYFollowLowerSurfaceOfLine.Enabled = True
        End If
        ' Every mode except polar mode 10 gets direction controls. Modes 7 and 8 relabel them as a
        ' plain digitizing direction.
        If iXYScanModeValue <> 10 Then
            mnuXYLineFollowDirection.Visible = True
            mnusubXYLeftToRight.Enabled = True
            mnusubXYRightToLeft.Enabled = True
            tbrXYLeftToRight.Visible = True
            tbrXYRightToLeft.Visible = True
            If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
                mnuXYLineFollowDirection.Text = "Digitizing Direction"
                tbrXYLeftToRight.ToolTipText = "Left to Right"
                tbrXYRightToLeft.ToolTipText = "Right to Left"
            End If
        End If
        If iXYScanModeValue = 9 Then mnuXYAutomaticXIncrements.Visible = True
        If iXYScanModeValue = 3 Or iXYScanModeValue = 6 Then
            mnuXYChangeLineSideAndDirection.Visible = True
        End If
        ' Pause bars exist only in intersecting-line mode with iXYMultiLine set to 1.
        If iXYScanModeValue = 2 And iXYMultiLine = 1 Then
            mnuXYClearPauseBars.Visible = True
        End If
        ' Speed controls appear in modes 1 to 8, that is, every mode except the two tablet modes.
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or _
            iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Or _
            iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            mnuXYSetDigitizingSpeed.Visible = True
            tbrXYSetDigitizingSpeed.Visible = True
            mnusubXYSpeed1.Enabled = True
            mnusubXYSpeed2.Enabled = True
            mnusubXYSpeed3.Enabled = True
            mnusubXYSpeed4.Enabled = True
            mnusubXYSpeed5.Enabled = True
            mnusubXYSpeed0.Enabled = True
        End If
        If iXYScanModeValue <> 10 Then mnuXYSetDigitizingResolution.Visible = True
        If iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            mnuXYSetVerticalSearchWindowSize.Visible = True
        End If
        If iXYScanModeValue = 9 Or iXYScanModeValue = 10 Then
            mnuXYSetSymbolSearchWindowSize.Visible = True
        End If

        ' *********************************************************
        '    Setup Tabular Data Heading for Polar Mode
        ' *********************************************************

        If iXYScanModeValue = 10 Then
            ' In polar mode the grid columns and current-value labels are renamed for r and for
            ' the angle shown with Chr(216).
            XPos.HeaderText = "Pos"
            XPos.ToolTipText = "Position"
            YPos.HeaderText = "Pos"
            YPos.ToolTipText = "Position"
            XValue.HeaderText = "r:"
            XValue.ToolTipText = "r Value"
            YValue.HeaderText = Chr(216) & ":"
            YValue.ToolTipText = Chr(216) & " Value"
            LabelXYCurrentTitleX.Text = "r:"
            LabelXYCurrentTitleY.Text = Chr(216)
        End If

        ' *********************************************************
        '   Allow graph(s) to be shown: demo graphs
        ' *********************************************************

        If iXYDemoImage >= 1 And iXYDemoImage <= 5 Then
            ' Graphs are shown only when a sample image is opened in its matching mode: samples 1
            ' to 3 in mode 1, sample 4 in mode 2 and sample 5 in mode 9. This also requires
            ' iBypass > 0, meaning the setup dialogs were skipped.
            If (iXYDemoImage = 1 And iXYScanModeValue = 1) Or _
                (iXYDemoImage = 2 And iXYScanModeValue = 1) Or _
                (iXYDemoImage = 3 And iXYScanModeValue = 1) Or _
                (iXYDemoImage = 4 And iXYScanModeValue = 2) Or _
                (iXYDemoImage = 5 And iXYScanModeValue = 9) Then
                If iBypass > 0 Then DSShowMeAll()
            End If
        End If

        DrawDirectionalArrow()
        GridXYData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        ' Setting this flag turns on the resize handlers. The window state and size saved here are
        ' the baselines they compare against.
        iFormXYShown = 1
        iTestWindowStateRef = Me.WindowState
        SetToolTips()
        iResizeWidth = Me.Width
        iResizeHeight = Me.Height

        LabelXYMessageMain.Visible = True
        LabelXYCrosshairCoor.Visible = True
        LabelXYCrosshairColor.Visible = True

        ' A saved view type of 1 or -1 is applied by calling the menu handlers directly; any other
        ' value keeps the default view.
        If iXYViewType = 1 Then mnuXYView1_Click(Nothing, System.EventArgs.Empty)
        If iXYViewType = -1 Then mnuXYView0_Click(Nothing, System.EventArgs.Empty)

        If cDigMode = "D" And (bDemo = True Or (iXYDemoImage >= 1 And iXYDemoImage <= 5)) Then
            bTutorialFlag = True
            ' formTutorial and formFloating point to the same form, so the tutorial message call
            ' on formFloating goes to the window just shown. Focus then returns here so key
            ' presses reach KeyDown.
            formTutorial = formFloating
            formTutorial.Text = "Demo Graph Tutorial"
            formTutorial.Show(Me)
            DSSetFormTutorialLocation()
            formFloating.ShowTutorialMessageXY("")
            Me.Focus()
        End If

        DSDigSet()

        ' Exit Sub keeps a normal run from falling into ErrorHandler.
        Exit Sub

ErrorHandler:
        cLocation = "formXY: formXY_Shown"
        GeneralErrorHandler()

    End Sub

    ' *********************************************************************************************
    '
    '           FORM EVENTS
    '
    ' *********************************************************************************************

    Private Sub formXY_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' CheckWindowSize runs on every move, not only when a move ends.
        CheckWindowSize()
    End Sub

    ''' <summary>
    ''' Maximize, restore and minimize change WindowState without ending a user resize drag. Those
    ''' changes are sent to ResizeEnd here so the same layout work runs.
    ''' </summary>
    Private Sub formXY_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If iFormXYShown = 0 Then Exit Sub
        If Me.WindowState <> iTestWindowStateRef Then
            formXY_ResizeEnd(Nothing, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub formXY_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        On Error GoTo ErrorHandler

        If iFormXYShown = 0 Then Exit Sub
        CheckWindowSize()

        ' A minimized window or a zero-size picture box leaves iTestWindowStateRef unchanged.
        ' Restoring from minimized is then seen as a state change and runs ResizeEnd again.
        If Me.WindowState = FormWindowState.Minimized Or Me.PictureBoxXYMain.ClientSize.Width = 0 Or Me.PictureBoxXYMain.ClientSize.Height = 0 Then
            Exit Sub
        End If

        ' TimerMemoryXY is started after every accepted resize or state change.
        TimerMemoryXY.Enabled = True
        iTestWindowStateRef = Me.WindowState

        If bTutorialFlag Then DSSetFormTutorialLocation()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: formXY_ResizeEnd"
        GeneralErrorHandler()

    End Sub

    Private Sub formXY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '    Ctrl-Arrow         Moves magnify crosshair 10 pixels
        '        Arrow          Moves magnify crosshair 1 pixel and toolbar crosshair 1 screen pixel (= 1 image pixel if at full zoom)

        On Error GoTo ErrorHandler

        ' While bSkipMove is True, no key is handled at all, Escape included.
        If bSkipMove = True Then Exit Sub

        Dim XDifference As Integer, YDifference As Integer

        Dim iPixelX As Integer, iPixelY As Integer
        XDifference = 0
        YDifference = 0

        ' An active tool is detected by its button showing the stop image. While erase or shift is
        ' active, every key except Escape is ignored, and Escape stops the tool. Add does not
        ' exit, so arrow keys still move the crosshair while adding.
        If ButtonXYErase.Image Is ImageEraseStop.Image And ButtonXYErase.Enabled = True And ButtonXYErase.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                Call ButtonXYErase_Click(Nothing, System.EventArgs.Empty)
            End If
            Exit Sub
        End If
        If ButtonXYAdd.Image Is ImageAddStop.Image And ButtonXYAdd.Enabled = True And ButtonXYAdd.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                Call ButtonXYAdd_Click(Nothing, System.EventArgs.Empty)
            End If
        End If
        If tbrXYShift.Image Is ImageShiftStop.Image And tbrXYShift.Enabled = True And tbrXYShift.Enabled = True Then
            If e.KeyCode = Keys.Escape Then
                Call tbrXYShift_Click(Nothing, System.EventArgs.Empty)
            End If
            Exit Sub
        End If

        ' While the flat-spot icon is being dragged and iXYGridFilter is not 3, Escape drops the
        ' icon and asks whether to ignore thickness. Yes sets iLineThickness to 0, redraws the
        ' setup grid and sets bIgnoreThickness.
        If pbSender Is IconFlat And iXYGridFilter <> 3 Then
            If e.KeyCode = Keys.Escape Then
                PBIcon_MouseUp(IconFlat, Nothing)
                iMessageButton = MessageBox.Show("The line thickness is measured based on the position of the Flat Spot Icon, and is used to adjust the y values of the digitized data." & vbCrLf & vbCrLf & "Ignore Line Thickness Correction?", "Line Thickness", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = vbYes Then
                    iLineThickness = 0
                    DrawSetupGrid()
                    bIgnoreThickness = True
                Else
                    bIgnoreThickness = False
                End If

                Exit Sub
            End If
        End If

        ' During a "PLEASE WAIT" message, Escape is only recorded in iKKFlag (matched on the first
        ' 11 characters, in upper case), and all other handling is skipped.
        If e.KeyCode = Keys.Escape And UCase(Microsoft.VisualBasic.Left(LabelXYMessageMain.Text, 11)) = "PLEASE WAIT" And Me.PanelXYMessageMain.Visible = True Then
            iKKFlag = Keys.Escape
            Exit Sub
        End If

        ' No key handling takes place while the wait cursor shows.
        If Me.Cursor Is Cursors.WaitCursor Then
            Exit Sub
        End If

        ' In intersecting line mode with several lines, Space is recorded as 999 in iKKFlag while
        ' the scan is paused at a pause bar (iSearchVar5 = 1).
        If iXYScanModeValue = 2 And iXYMultiLine = 1 And iSearchVar5 = 1 Then
            If e.KeyCode = Keys.Space Then
                iKKFlag = 999
            End If
        End If

        ' In scan mode types 4 and 5, when not paused at a pause bar, Space sets iSelectPoint to
        ' 1.
        If (iXYScanModeType = 4 Or iXYScanModeType = 5) And iSearchVar5 <> 1 Then
            If e.KeyCode = Keys.Space Then
                iSelectPoint = 1
            End If
        End If

        ' When iCountXY4 is 1, the arrow keys do not move the crosshair.
        If iCountXY4 = 1 Then Exit Sub

        ' Plain arrows step 1 image pixel and Ctrl+arrow steps 10. Up is negative because image
        ' rows count downward.
        If e.Control = False And e.KeyCode = Keys.Left Then XDifference = -1
        If e.Control = True And e.KeyCode = Keys.Left Then XDifference = -10
        If e.Control = False And e.KeyCode = Keys.Right Then XDifference = 1
        If e.Control = True And e.KeyCode = Keys.Right Then XDifference = 10
        If e.Control = False And e.KeyCode = Keys.Up Then YDifference = -1
        If e.Control = True And e.KeyCode = Keys.Up Then YDifference = -10
        If e.Control = False And e.KeyCode = Keys.Down Then YDifference = 1
        If e.Control = True And e.KeyCode = Keys.Down Then YDifference = 10

        ' A step that would leave the image is dropped completely rather than clamped. Example: at
        ' imVX = 5, Ctrl+Left would give -5, so the crosshair does not move.
        If (XDifference <> 0 Or YDifference <> 0) And _
            imVX + XDifference >= 0 And imVX + XDifference <= iImageWidth - 1 And _
            imVY + YDifference >= 0 And imVY + YDifference <= iImageHeight - 1 Then
            imVX = imVX + XDifference
            imVY = imVY + YDifference
            IMMoveWithCrosshair()
            ' A dragged icon follows the crosshair, scaled from image to panel coordinates. This
            ' iPanelWidth is not the local of the Shown handler. Example: a 2000-pixel image in a
            ' 500-pixel panel with imVX = 1000 gives iPixelX = Int(250) = 250, then the shift
            ' offset and hotspot are applied.
            If pbSender IsNot Nothing Then
                iDragFlag = 1
                If iPanelWidth = iImageWidth Then
                    iPixelX = imVX
                Else
                    iPixelX = Int(imVX / iImageWidth * iPanelWidth)
                End If
                If iPanelHeight = iImageHeight Then
                    iPixelY = imVY
                Else
                    iPixelY = Int(imVY / iImageHeight * iPanelHeight)
                End If
                pbSender.Location = New Point(iPixelX + iShiftPixelX - ptHotSpot.X, iPixelY + iShiftPixelY - ptHotSpot.Y)
                ' iGridRow is 1-based and 0 means no row, so row n is written at index n - 1. Y is
                ' stored from the bottom: with height 600, imVY 0 is written as 599 and imVY 599
                ' as 0.
                If iGridRow > 0 Then
                    GridXYSetup.Item(0, iGridRow - 1).Value = CStr(imVX)
                    GridXYSetup.Item(1, iGridRow - 1).Value = CStr(iImageHeight - (imVY + 1))
                End If
            End If
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: formXY_KeyDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Clicks on the magnifier only show help. The crosshair moves only on clicks on the main image
    ''' or by arrow keys.
    ''' </summary>
    Private Sub ImagemanXYMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagemanXYMain.Click
        If Me.Cursor Is Cursors.WaitCursor Then
            Exit Sub
        End If
        MessageBox.Show("This is a crosshair magnification window and is used to display precise crosshair movements and alignment (not for crosshair movement)." & vbCrLf & vbCrLf & "To move the crosshair, click the mouse on any part of the main image, or use the arrow keys, or use the Ctrl + arrow keys.", "Crosshair Magnification", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
