' Mouse and button handlers for the (x,y) digitizing screen, which turn pointer positions on the
' picture box into image pixel coordinates and start, pause, erase or shift digitized points.
' Mouse moves drag the eraser or shift box, the dashed-line limit icons or the manual crosshair.
' Mouse downs and the Digitize button route each click to erase, shift, pause, point selection or
' a full digitizing session. The caption of ButtonXYDigitize and the image on ButtonXYErase and
' tbrXYShift act as mode flags that these handlers compare against. Form-level counters and flags
' such as iPauseFlag, iCountXY4, iLocalExit and iVSDum3 carry state between handlers and the
' long-running digitizing routines.
Imports Microsoft.VisualBasic.PowerPacks
Imports DTI.ImageMan

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The two tests cover different cases: a zero point difference or scan mode value 9 or 10 only
    ''' shows instructions, and a positive difference outside those modes leaves for the main menu.
    ''' A negative difference outside modes 9 and 10 matches neither test, so nothing happens.
    ''' </summary>
    Private Sub mnuXYRelocateSetupIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYRelocateSetupIcons.Click
        If iXYNum - iXYNumOld = 0 Or iXYScanModeValue = 9 Or iXYScanModeValue = 10 Then
            MessageBox.Show("To Relocate Setup Icons..." & vbCrLf & vbCrLf & "Exit Digitizing Screen and go to Main Menu, then select Return to Current (x,y) Graph Image...", "Relocate Setup Icons", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If iXYNum - iXYNumOld > 0 And iXYScanModeValue <> 9 And iXYScanModeValue <> 10 Then
            ' The exit handler is called directly with a Nothing sender, so it must not rely on
            ' sender.
            mnuXYExitToMainMenu_Click(Nothing, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub PictureBoxXYMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYMain.MouseMove
        On Error GoTo ErrorHandler

        ' Each test reads as (e.Button = X) = True. Because the values are compared for equality,
        ' a combined press such as Left plus Right matches none of the three lines and
        ' iMouseButton keeps its previous value.
        If e.Button = Windows.Forms.MouseButtons.None = True Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left = True Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right = True Then iMouseButton = 2

        'Erase box is active
        If ButtonXYErase.Image Is ImageEraseStop.Image Then
            ' Centres the eraser box on the pointer: with a width of 20 and e.X of 100, Left
            ' becomes 90.
            ShapeEraserBox.Left = e.X - ShapeEraserBox.Width / 2
            ShapeEraserBox.Top = e.Y - ShapeEraserBox.Height / 2
            ' Child index 0 is the top of the z-order, so BringToFront runs only when the box is
            ' not already on top, which avoids reordering on every move.
            If ShapeEraserBox.Parent.Controls.GetChildIndex(ShapeEraserBox) <> 0 Then
                ShapeEraserBox.BringToFront()
            End If
            ' Returning here keeps the crosshair and limit icons still while erase mode is on.
            Exit Sub
        End If

        'Shift box is active
        If tbrXYShift.Image Is ImageShiftStop.Image Then
            ShapeShiftBox.Left = e.X - ShapeShiftBox.Width / 2
            ShapeShiftBox.Top = e.Y - ShapeShiftBox.Height / 2
            If ShapeShiftBox.Parent.Controls.GetChildIndex(ShapeShiftBox) <> 0 Then
                ShapeShiftBox.BringToFront()
            End If
            Exit Sub
        End If

        ' iVSDum3 is a re-entrancy guard: Application.DoEvents below can dispatch another
        ' MouseMove before this one ends, and that nested call sees 1 and returns at once.
        If iVSDum3 = 1 Then Exit Sub
        iVSDum3 = 1

        ' Only in scan mode type 2 with dashed method 1, the right button held and iVSDumCount at
        ' 1, the two vertical limit icons follow the pointer.
        If iXYScanModeType = 2 And iXYDashedMethod = 1 And iMouseButton = 2 And iVSDumCount = 1 Then
            iVSDum = 1
            ' Panel to image conversion: subtract the shift offset, then scale when the panel and
            ' image differ in size. With an image width of 2000, a panel width of 1000, e.X of 310
            ' and a shift of 10, the result is (310 - 10) * 2 = 600.
            If iPanelWidth = iImageWidth Then
                imVXTemp = e.X - iShiftPixelX
            Else
                imVXTemp = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                imVYTemp = e.Y - iShiftPixelY
            Else
                imVYTemp = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
            End If

            ' Image Y grows downward, so the lower limit sits below the pointer and the upper
            ' limit above it. With imVYTemp at 400 and a window of 25, the lower limit is 425 and
            ' the upper limit is 375.
            iYPosLLimDashed = imVYTemp + iXYDashedVertWindow
            iYPosULimDashed = imVYTemp - iXYDashedVertWindow
            ' The icons are placed at the fixed column iXA + iTXA, converted back from image to
            ' panel coordinates, so only their vertical position tracks the mouse. For example,
            ' 600 in a 2000 wide image on a 1000 wide panel maps to Int(300) plus the shift.
            If iPanelWidth = iImageWidth Then
                iCrosshairX = iXA + iTXA + iShiftPixelX
            Else
                iCrosshairX = Int((iXA + iTXA) / iImageWidth * iPanelWidth) + iShiftPixelX
            End If
            If iPanelHeight = iImageHeight Then
                iCrosshairY = iYPosLLimDashed + iShiftPixelY
            Else
                iCrosshairY = Int(iYPosLLimDashed / iImageHeight * iPanelHeight) + iShiftPixelY
            End If
            ' The hotspot offset puts the icon's marker point, not its top-left corner, on the
            ' computed position.
            IconLLim.Location = New Point(iCrosshairX - ptHotSpotIconLLim.X, iCrosshairY - ptHotSpotIconLLim.Y)
            IconLLim.Visible = True
            IconLLim.BringToFront()
            If iPanelHeight = iImageHeight Then
                iCrosshairY = iYPosULimDashed + iShiftPixelY
            Else
                iCrosshairY = Int(iYPosULimDashed / iImageHeight * iPanelHeight) + iShiftPixelY
            End If
            IconULim.Left = iCrosshairX - ptHotSpotIconULim.X
            IconULim.Top = iCrosshairY - ptHotSpotIconULim.Y
            IconULim.Visible = True
            IconULim.BringToFront()
            ' The arrow is drawn after both icons are placed, and the two crosshair lines are
            ' raised again so the icons do not cover them.
            DrawDirectionalSemiArrow()
            LinepbXYPBHoriz.BringToFront()
            LinepbXYPBVert.BringToFront()
        End If

        ' In manual modes 4 and 5 with method 2, dragging with the right button moves the
        ' crosshair, and iSelectPoint = 1 marks that a point should be taken at it.
        If (iXYScanModeType = 4 Or iXYScanModeType = 5) And iMouseButton = 2 And iXYManualMethod = 2 Then
            If iPanelWidth = iImageWidth Then
                imVX = e.X - iShiftPixelX
            Else
                imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                imVY = e.Y - iShiftPixelY
            Else
                imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
            End If
            IMMoveWithCrosshair()
            iSelectPoint = 1
        End If

        ' Lets pending paint and input events run. Any MouseMove dispatched here is blocked by
        ' iVSDum3, which is cleared only after this call.
        Application.DoEvents()
        iVSDum3 = 0
        Exit Sub

ErrorHandler:
        ' Records which handler failed before passing control to the shared error routine.
        cLocation = "formXY: PictureBoxXYMain_MouseMove"
        GeneralErrorHandler()
    End Sub

    Private Sub PictureBoxXYMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYMain.MouseDown
        On Error GoTo ErrorHandler

        If e.Button = Windows.Forms.MouseButtons.None = True Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left = True Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right = True Then iMouseButton = 2

        ' A click on a disabled child (a setup icon while digitizing, the search box) is taken
        ' where it was made.
        e = MouseEventWhereMade(PictureBoxXYMain, e)

        ' Clicks outside the panel area are ignored. Because the test is strict, X equal to
        ' iPanelWidth still passes.
        If e.X > iPanelWidth Or e.X < 0 Then Exit Sub
        If e.Y > iPanelHeight Or e.Y < 0 Then Exit Sub
        ' Stops while a wait cursor shows the screen is busy, or when the panel width is zero,
        ' before the ratio iImageWidth / iPanelWidth is used below.
        If Me.Cursor = Cursors.WaitCursor = True Or iPanelWidth = 0 Then Exit Sub

        'Erase
        If ButtonXYErase.Image Is ImageEraseStop.Image Then
            DSDigErase()
            PanelXYMain.Focus()
            Exit Sub
        End If

        'Shift
        If tbrXYShift.Image Is ImageShiftStop.Image Then
            ' The left button gives iShiftVertical 1 and the right gives -1. DSDigShift runs only
            ' when the variable holds one of those two values.
            If iMouseButton = 1 Then iShiftVertical = 1
            If iMouseButton = 2 Then iShiftVertical = -1
            If iShiftVertical = 1 Or iShiftVertical = -1 Then DSDigShift()
            PanelXYMain.Focus()
            Exit Sub
        End If

        ' A click during scan mode type 2 while iXYSpeed is 0 switches the speed to 1 and
        ' refreshes the menu check marks.
        If (iXYScanModeType = 2 Or iTempScanModeType = 2) And iXYSpeed = 0 Then
            iXYSpeed = 1
            XYMenuCheck()
        End If

        'Pause in Dashed Line Mode
        If (iXYScanModeType = 4 And ((iXYScanModeValue = 5 Or iXYScanModeValue = 6) And iXYDashedMethod = 1) And iMouseButton = 2 And IconULim.Left > 0 And Not IconULim.Visible) Then
            If iPauseFlag = 1 Then iCountXY8 = 1
            If iPauseFlag = 0 Then
                iPauseFlag = 1
            Else : iPauseFlag = 0
            End If
            DSDigPause()
            ' Clearing iMouseButton stops the check on the next statement from also treating this
            ' pause click as a point selection.
            iVSDum = 0
            iMouseButton = 0
        End If

        If (iXYScanModeType = 4 Or iXYScanModeType = 5) And iMouseButton = 2 Then iSelectPoint = 1

        ' iCountXY4 is 1 while a finished automatic run is being reviewed and accepted, so clicks
        ' do not move the crosshair during that time.
        If iCountXY4 = 1 Then Exit Sub

        ' Same panel to image conversion as in MouseMove; the crosshair then moves to the clicked
        ' image pixel.
        If iPanelWidth = iImageWidth Then
            imVX = e.X - iShiftPixelX
        Else
            imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
        End If

        If iPanelHeight = iImageHeight Then
            imVY = e.Y - iShiftPixelY
        Else
            imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
        End If

        IMMoveWithCrosshair()

        ' Sets iKKFlag to 99 only for a right click in scan mode type 2 while iCountXY4 holds 99.
        If iXYScanModeType = 2 And iMouseButton = 2 And iCountXY4 = 99 Then iKKFlag = 99

        Exit Sub

ErrorHandler:
        cLocation = "formXY: PictureBoxXYMain_MouseDown"
        GeneralErrorHandler()
    End Sub

    Private Sub PictureBoxXYMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxXYMain.MouseEnter, PanelXYMain.MouseEnter
        ' Gives the panel keyboard focus as soon as the pointer enters, so key presses such as Esc
        ' reach the digitizing screen.
        PanelXYMain.Focus()
    End Sub

    Private Sub PictureBoxXYMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxXYMain.MouseLeave
        ' Stops edge scrolling once the pointer leaves the picture.
        TimerScrollXY.Enabled = False
    End Sub

    Private Sub GridXYSetup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridXYSetup.MouseClick
        MessageBox.Show("To adjust the Setup Icon positions or values, drag the appropriate Setup Icon on the Main Image.", "Setup Icons", MessageBoxButtons.OK, MessageBoxIcon.Information)
        GridXYSetup.ClearSelection()
        ' The setup grid stays disabled after this click, so the message appears only once.
        GridXYSetup.Enabled = False
    End Sub

    Private Sub GridXYData_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridXYData.MouseClick
        GridXYData.ClearSelection()
        ' iWarningTemp4 limits the hint to the first click, and the selection then returns to the
        ' last digitized row.
        If iWarningTemp4 = 0 Then
            MessageBox.Show("The digitized data values can be saved to a file or copied to the clipboard using the Toolbar or Options Menu." & vbCrLf & vbCrLf & "The digitized data values can be modified or graphed by switching to the Graphing Screen.", "Digitized Data Values", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iWarningTemp4 = 1
        End If
        If GridXYData.RowCount > 0 Then GridXYData.Rows(iXYNum - 1).Selected = True
    End Sub

    Private Sub PictureBoxXYMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxXYMode.Click
        ' Reads as (Me.Cursor <> WaitCursor) = True, so the hint appears only when the screen is
        ' not busy.
        If Me.Cursor <> Cursors.WaitCursor = True Then MessageBox.Show("This icon displays the current Graph Digitizing Mode. The Digitize Button is located below this icon.", "Graph Digitizing Mode", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub PictureBoxXYModeArrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxXYModeArrow.Click
        If Me.Cursor <> Cursors.WaitCursor Then MessageBox.Show("This icon displays the current Digitizing Direction. The Digitize Button is located below this icon.", "Digitizing Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ButtonXYDigitize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYDigitize.Click
        On Error GoTo ErrorHandler

        'Hide tutorial form as needed
        If bTutorialFlag = True And ButtonXYDigitize.Text <> "Digitize Point" Then formTutorial.Visible() = False

        ' While an automatic run is in progress the caption reads Pause or Continue, so a click
        ' here toggles pause exactly as the right-click path in MouseDown does.
        If ButtonXYDigitize.Text = "Pause" & vbCrLf & "(Switch to Manual Mode)" Or ButtonXYDigitize.Text = "Continue" & vbCrLf & "(Resume Automatic Digitizing)" Then
            If iPauseFlag = 1 Then
                iCountXY8 = 1
            End If
            If iPauseFlag = 0 Then
                iPauseFlag = 1
            Else : iPauseFlag = 0
            End If
            PanelXYMain.Focus()
            DSDigPause()
            Exit Sub
        End If

        ' The caption "Digitize Point" is set only while DSDigManual runs. A click then flags a
        ' point and moves the grid's current cell to the last row.
        If ButtonXYDigitize.Text = "Digitize Point" And (iXYScanModeType = 4 Or iXYScanModeType = 5) And PanelXYCurrentValues.Visible = True Then
            iSelectPoint = 1
            If iXYNum > 0 Then GridXYData.CurrentCell = GridXYData.Item(0, iXYNum - 1)
            PanelXYMain.Focus()
            Exit Sub
        End If

        ButtonXYAdd.Visible = False
        ' A new session cannot start until every required setup icon is placed; the tutorial
        ' window is shown again on this exit.
        If ButtonXYDigitize.Text = "Digitize" And PBTestIconsReady() = False Then
            cMessage = "All of the required Setup Icons must be dragged to their corresponding graphical locations before digitizing can begin." & vbCrLf & vbCrLf & "The pending required Setup Icons are indicated with a gray arrow beside the icon, and can be found along the bottom" & vbCrLf & "edge of the main digitizing window."
            MessageBox.Show(cMessage, "Incomplete Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If bTutorialFlag = True Then formTutorial.Visible() = True
            Exit Sub
        End If

        ' Polar mode 5 uses its own setup confirmation. Either routine sets iLocalExit to 2 to
        ' cancel the start.
        If iXYScanModeType <> 5 Then DSConfirmSetup()
        If iXYScanModeType = 5 Then DSConfirmSetupPolar()

        If iLocalExit = 2 Then
            iLocalExit = 0
            If bTutorialFlag = True Then formTutorial.Visible() = True
            Exit Sub
        End If

        ' Grid filter 3 needs both line thicknesses to be nonzero.
        If iXYGridFilter = 3 And (iDataLineThickness = 0 Or iGridLineThickness = 0) Then
            MessageBox.Show("Data Line and Grid Line thickness must be greater than zero. Check Setup Icon positions and Data Color.", "Incomplete Setup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iKKFlag = 0
            If bTutorialFlag = True Then formTutorial.Visible() = True
            Exit Sub
        End If

9:
        ' Label 9 is the target of GoTo 9 in the preview loop below, so a preview restarts the
        ' whole run from this point.
        iAxisSetupCount = 12
        iKKFlag = 0
        PanelXYMain.Focus()

        If iXYScanModeType = 1 Then
            iYPosLLimDashed = iYPosLLim
            iYPosULimDashed = iYPosULim
        End If

        ' For dashed method 1 the limits span the whole image height: the lower limit is the
        ' bottom row and the upper limit is one row above the top.
        If iXYScanModeType = 2 And iXYDashedMethod = 1 Then
            iXPosLLim = 0
            iYPosLLim = iImageHeight - 1
            iXPosULim = 0
            iYPosULim = -1
        End If

        sXValXminTemp = sXValXmin : sXValXmaxTemp = sXValXmax : sYValYminTemp = sYValYmin : sYValYmaxTemp = sYValYmax
        ' Log scales are handled by working in logarithms: scale types 2 and 4 convert Y, and
        ' types 3 and 4 convert X. A Y range of 10 to 1000 becomes about 2.303 to 6.908. The Exp
        ' calls after the run convert the ranges back, and bLogFlag marks while they are in log
        ' form.
        If iXYScaleType = 2 Or iXYScaleType = 4 Then sYValYmin = Math.Log(sYValYmin) : sYValYmax = Math.Log(sYValYmax)
        If iXYScaleType = 3 Or iXYScaleType = 4 Then sXValXmin = Math.Log(sXValXmin) : sXValXmax = Math.Log(sXValXmax)
        bLogFlag = True

        DSSetDrawVariables()
        iLocalExit = 0
        DSIconDisable()
        iDigitizeStarted = 1
        AcceptButton = ButtonXYDigitize
        mnuXYLoadAxisSetupParameters.Enabled = False

        ' Automatic modes run inside DSDigAuto for types 1 and 2 or DSDigRaster for type 3, and
        ' those calls return only when the run ends. Delete and pause are enabled only for the
        ' duration of the call, and the Pause caption routes button clicks during the run to the
        ' pause branch above.
        If iXYScanModeType = 1 Or iXYScanModeType = 2 Or iXYScanModeType = 3 Then
            ButtonXYErase.Visible = False
            tbrXYShift.Enabled = False
            iAutoExitFlag = 1
            XYMenuCheck()
            mnuXYDelete.Enabled = True
            tbrXYDeletePoint.Enabled = True
            mnuXYPause.Enabled = True
            tbrXYPauseAutomaticDigitizing.Enabled = True
            ButtonXYDigitize.Text = "Pause" & vbCrLf & "(Switch to Manual Mode)"
            If bTutorialFlag = True Then formFloating.ShowTutorialMessageXY("XYPause")
            tbrXYPauseAutomaticDigitizing.Image = My.Resources.mnuIconPause
            tbrXYPauseAutomaticDigitizing.Enabled = True
            If iXYScanModeType = 1 Or iXYScanModeType = 2 Then DSDigAuto()
            If iXYScanModeType = 3 Then DSDigRaster()
            mnuXYDelete.Enabled = False
            tbrXYDeletePoint.Enabled = False
            mnuXYPause.Enabled = False
            tbrXYPauseAutomaticDigitizing.Enabled = False
            ButtonXYDigitize.Text = "Digitize"
        End If

        ' Manual modes stay inside DSDigManual while the user picks points, and the caption
        ' returns to Digitize afterwards.
        If iXYScanModeType = 4 Or iXYScanModeType = 5 Then
            'Manual Methods
            mnuXYDelete.Enabled = True
            tbrXYDeletePoint.Enabled = True
            ButtonXYDigitize.Text = "Digitize Point"
            If bTutorialFlag = True Then formFloating.ShowTutorialMessageXY("XYManual")
            DSDigManual()
            ButtonXYDigitize.Text = "Digitize"
        End If

        iAutoExitFlag = 0
        XYMenuCheck()

        If iXYScaleType = 2 Or iXYScaleType = 4 Then sYValYmin = Math.Exp(sYValYmin) : sYValYmax = Math.Exp(sYValYmax)
        If iXYScaleType = 3 Or iXYScaleType = 4 Then sXValXmin = Math.Exp(sXValXmin) : sXValXmax = Math.Exp(sXValXmax)
        bLogFlag = False

        ' Folds the temporary offsets into the base crosshair position and clears them, so imVX
        ' ends up equal to the new iXA.
        iXA = iXA + iTXA
        iTXA = 0
        iYA = iYA + iTYA
        iTYA = 0
        imVX = iXA + iTXA
        imVY = iYA + iTYA
        IMMoveWithCrosshair()

        ' Preview loop: the results stay on screen for up to 5 seconds. Unless iLocalExit becomes
        ' 1 during that wait, the new points are discarded by resetting iXYNum to iXYNumOld, the
        ' crosshair returns to the begin point and GoTo 9 repeats the run.
        If iShowLoop = 1 And iLocalExit <> 1 Then
            If iXYSpeed = 0 Then
                PBDrawAllPoints()
                DrawDataGrid()
            End If
            PanelXYCurrentValues.BringToFront()
            PanelXYCurrentValues.Visible = True
            PBLocateEraser()
            dTimeValue = Microsoft.VisualBasic.DateAndTime.Timer
            ' Timer counts seconds since midnight. The >= test ends the wait if the clock wraps
            ' past midnight, and DoEvents plus a 10 ms sleep keeps the form responsive so the exit
            ' flag can change.
            While (Microsoft.VisualBasic.DateAndTime.Timer - dTimeValue <= 5 And Microsoft.VisualBasic.DateAndTime.Timer >= dTimeValue And iLocalExit <> 1) = True
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
            If iLocalExit = 1 Then GoTo 10
            PanelXYMessageMain.Visible = True
            iXYNum = iXYNumOld
            imVX = iXPosBegin : imVY = iYPosBegin
            IMMoveWithCrosshair()
            GridXYData.Rows.Clear()
            GridXYData.Visible = False
            ButtonXYErase.Visible = False
            tbrXYShift.Enabled = False
            PBDrawMain()
            XYMenuCheck()
            GoTo 9
10:
            PanelXYCurrentValues.Visible = False
        End If

        ' After an automatic run, the Erase, Shift and Add controls are set up for review, and
        ' DSAccept decides the fate of the new points.
        If iXYScanModeType = 1 Or iXYScanModeType = 2 Or iXYScanModeType = 3 Then
            iLocalExit = 0
            If iXYScanModeValue = 4 Then DSBarConvert()
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
            If iXYNum > 0 Then
                PBLocateEraser()
                ButtonXYErase.Visible = True
                tbrXYShift.Enabled = True
                If ButtonXYErase.Parent.Controls.GetChildIndex(ButtonXYErase) <> 0 Then
                    ButtonXYErase.BringToFront()
                End If
                PanelXYMain.Focus()
            End If
            If ButtonXYErase.Visible = True Then
                ' Add sits 10 pixels left of Erase when Erase is shown, and otherwise takes
                ' Erase's place.
                ButtonXYAdd.Location = New System.Drawing.Point((ButtonXYErase.Left - ButtonXYAdd.Width - 10), ButtonXYErase.Top)
            Else
                ButtonXYAdd.Location = ButtonXYErase.Location
            End If
            ButtonXYAdd.Visible = True
            If ButtonXYAdd.Parent.Controls.GetChildIndex(ButtonXYAdd) <> 0 Then
                ButtonXYAdd.BringToFront()
            End If

            If iXYScanModeType = 2 Then
                ' Moving the limit icons to x = -100 takes them off screen without hiding them.
                IconLLim.Left = -100
                IconULim.Left = -100
            End If

            ' Blocks crosshair-moving clicks in MouseDown while the results are reviewed; it is
            ' cleared again once DSAccept returns.
            iCountXY4 = 1
            iVSDumCount = 0 : iVSDum = 0
            PBDrawMain()
            If iXYSpeed = 0 Then DrawDataGrid()
            If iXYScanModeValue = 2 And iXYMultiLine = 1 Then mnuXYClearPauseBars.Enabled = True
            If iXYScanModeValue = 6 Then iXYLineDirection = 1 : iXYLineSide = 1 : XYMenuCheck()

            ' When a session adds no points, the user is warned, the icons are re-enabled and
            ' acceptance is skipped.
            If iXYNum - iXYNumOld = 0 Then
                MessageBox.Show("Warning! No new data points were digitized in this session." & vbCrLf & vbCrLf & "Make sure the Color Icon, Begin Icon, End Icon, etc. are properly positioned.", "No Data Points", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DSIconEnable()
                PanelXYMain.Focus()
                Exit Sub
            End If

            LabelXYMessageMain.Text = "" : LabelXYCurrentStatus.Text = ""
            DSAccept()
            DSIconEnable()
            PanelXYMain.Focus()
            iCountXY4 = 0
            AcceptButton = Nothing

            ' iXYAccept comes from DSAccept: 1 keeps the points, 2 keeps them and opens the
            ' graphing screen, and 3 rolls back to the count before this session.
            If iXYAccept = 1 Then iXYNumOld = iXYNum
            If iXYAccept = 2 Then
                iXYNumOld = iXYNum
                mnuXYExitToGraphingScreen_Click(Nothing, System.EventArgs.Empty)
                Exit Sub
            End If
            If iXYAccept = 3 Then
                iXYNum = iXYNumOld
                XYMenuCheck()
                DrawDataGrid()
                If iXYNum = 0 Then
                    GridXYData.Visible = False
                    ButtonXYErase.Visible = False
                    tbrXYShift.Enabled = False
                End If
            End If
            iCountXY1 = 0
            mnuXYLoadAxisSetupParameters.Enabled = True
            PBDrawMain()
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formXY: ButtonXYDigitize_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub ButtonXYErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYErase.Click
        ' Static locals persist between clicks, so the message texts and menu and label states
        ' saved on entering erase mode are still there to restore on leaving it.
        Static cMessageTemp1 As String
        Static cMessageTemp2 As String
        Static iMenuCheckTemp4 As Integer
        Static iMenuCheckTemp5 As Integer

        On Error GoTo ErrorHandler

        ' With no points in memory, erase mode cannot be entered, although an active erase mode
        ' can still be turned off.
        If iXYNum = 0 And ButtonXYErase.Image Is ImageErase.Image Then
            MessageBox.Show("No digitized data points currently in memory.", "No Data Points", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PanelXYMain.Focus()
            Exit Sub
        End If

        ' Swaps the button image. Later checks here and in the mouse handlers compare the image
        ' reference against ImageEraseStop.Image to tell whether erase mode is on.
        If ButtonXYErase.Image Is ImageErase.Image Then
            ButtonXYErase.Image = ImageEraseStop.Image
        Else : ButtonXYErase.Image = ImageErase.Image
        End If

        If ButtonXYErase.Image Is ImageEraseStop.Image Then
            cMessageTemp1 = LabelXYMessageMain.Text
            cMessageTemp2 = LabelXYMessageOther.Text
            ToolTipXY.SetToolTip(ButtonXYErase, "Stop Erase (x,y) data points")
            ' The box is parked off screen at x = -100 until the first MouseMove centres it on the
            ' pointer.
            ShapeEraserBox.Left = -100
            ShapeEraserBox.Visible = True
            ButtonXYDigitize.Enabled = False
            ButtonXYAdd.Enabled = False
            tbrXYPauseAutomaticDigitizing.Enabled = False
            tbrXYDeletePoint.Enabled = False
            ' Remembers whether the menus and the second message label were active, so leaving
            ' erase mode can restore them.
            If mnuXYExit.Enabled = False Then iMenuCheckTemp4 = 0
            If mnuXYExit.Enabled = True Then iMenuCheckTemp4 = 1
            If LabelXYMessageOther.Visible = False Then iMenuCheckTemp5 = 0
            If LabelXYMessageOther.Visible = True Then iMenuCheckTemp5 = 1
            LabelXYMessageMain.Text = "Move the Erase Box Over the Points to Erase" & vbCrLf & "and Click the Left Mouse Button to Erase" & vbCrLf & "(Press Esc to Exit Erase Mode)"
            LabelXYMessageOther.Text = "Move the Erase Box Over the Points to Erase" & vbCrLf & "and Click the Left Mouse Button to Erase" & vbCrLf & "(Press Esc to Exit Erase Mode)"
            LabelXYMessageOther.Visible = True
            DSIconDisable()
            XYMenuOff()
            ' XYMenuOff disables the menus, and Options is then switched back on so it stays
            ' usable during erasing.
            mnuXYOptions.Enabled = True
        End If

        If ButtonXYErase.Image Is ImageErase.Image Then
            ToolTipXY.SetToolTip(ButtonXYErase, "Erase (x,y) data points")
            ShapeEraserBox.Visible = False
            ButtonXYDigitize.Enabled = True
            ButtonXYAdd.Enabled = True
            tbrXYPauseAutomaticDigitizing.Enabled = True
            tbrXYDeletePoint.Enabled = True
            LabelXYMessageMain.Text = cMessageTemp1
            LabelXYMessageOther.Text = cMessageTemp2
            If iMenuCheckTemp5 = 0 Then LabelXYMessageOther.Visible = False
            If iMenuCheckTemp5 = 1 Then LabelXYMessageOther.Visible = True
            ' Setup icons are re-enabled only when no digitizing session is in progress, which the
            ' Digitize caption shows.
            If ButtonXYDigitize.Text = "Digitize" Then DSIconEnable()
            XYMenuOff()
            ' Menus are turned back on only if they were enabled when erase mode started.
            If iMenuCheckTemp4 = 1 Then XYMenuOn()
        End If
        PanelXYMain.Focus()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: ButtonXYErase_Click"
        GeneralErrorHandler()
    End Sub

End Class
