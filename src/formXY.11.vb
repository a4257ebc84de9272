' Sets up the digitizing window after setup and checks the setup icons before digitizing.
' DSConfirmSetup and DSConfirmSetupPolar test icon positions and axis values. On the first failed
' test they show a message and set iLocalExit to 2 as a stop signal. The polar routine also turns
' the two (r, angle) icons into Cartesian min and max scale points. DSDigSet resets the cursor,
' menus, grid and points, then calls PBLocateEraser to move the erase button into whichever panel
' is showing. No routine takes parameters or returns a value; they all work through form-level
' fields shared with the rest of the class.
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    Private Sub PBLocateEraser()
        Dim cValue1 As Boolean
        cValue1 = ButtonXYErase.Visible

        ' The erase button goes on the current values panel when that panel is visible, otherwise
        ' on the message panel. In both cases it sits 2 pixels in from the bottom-right corner of
        ' the panel's client area. For example, a client width of 200 and a button width of 30
        ' give x = 168.
        If Me.PanelXYCurrentValues.Visible = False Then
            Me.ButtonXYErase.Parent = Me.PanelXYMessageMain
            Me.ButtonXYErase.Location = New Point(Me.PanelXYMessageMain.ClientSize.Width - Me.ButtonXYErase.Width - 2, Me.PanelXYMessageMain.ClientSize.Height - Me.ButtonXYErase.Height - 2)
            ' Child index 0 is the top of the parent's z-order, so BringToFront runs only when
            ' another control could cover the button.
            If Me.ButtonXYErase.Parent.Controls.GetChildIndex(Me.ButtonXYErase) <> 0 Then
                Me.ButtonXYErase.BringToFront()
            End If
            ' Focus goes back to the main panel so that keyboard input stays with the digitizing
            ' area and not with the moved button.
            Me.PanelXYMain.Focus()
        Else
            'put the eraser button in the current values window
            Me.ButtonXYErase.Parent = Me.PanelXYCurrentValues
            Me.ButtonXYErase.Location = New Point(Me.PanelXYCurrentValues.ClientSize.Width - Me.ButtonXYErase.Width - 2, Me.PanelXYCurrentValues.ClientSize.Height - Me.ButtonXYErase.Height - 2)
            If Me.ButtonXYErase.Parent.Controls.GetChildIndex(Me.ButtonXYErase) <> 0 Then
                Me.ButtonXYErase.BringToFront()
            End If
            Me.PanelXYMain.Focus()
        End If
    End Sub

    Private Sub DSDigSet()

        Me.Cursor = Cursors.Default()

        ' The demo checks run before anything else is set up; which one applies depends on the
        ' demo image number and the digitizing mode letter.
        If bDemo = True And iXYDemoImage > 0 Then
            DSDemoCheck()
        End If

        If cDigMode = "D" And iXYDemoImage > 0 Then
            DSDemoCheck2()
        End If

        If bDemo = True And iXYDemoImage = 0 And cDigMode = "R" Then
            DSDemoCheck4()
        End If

        ' Scan mode type 5 is the (r, angle) mode. The save, clear and copy labels are rewritten
        ' to show polar data, using the Chr(216) character as the angle symbol.
        If iXYScanModeType = 5 Then
            sPolarVar(7) = 1
            mnuXYSaveCurrentxyData.Text = "&Save Current (r, " & Chr(216) & ") Data..."
            tbrXYToClipboard.ToolTipText = "Copy (r, " & Chr(216) & ") Data to Clipboad"
            tbrXYToFile.ToolTipText = "Save (r, " & Chr(216) & ") Data"
            mnuXYClearCurrentxyData.Text = "&Clear Current (r, " & Chr(216) & ") Data"

        End If

        If cDigMode = "D" And iWarningTemp2 = 0 And iXYViewType = -1 Then
            ' The panel-to-image ratio compares the panel's width/height against the image's. For
            ' example, an 800x400 panel and a 400x800 image give 2 * 2 = 4, which is above 2, so
            ' the stretch warning appears.
            If iPanelWidth / iPanelHeight * (iImageHeight / iImageWidth) < 0.5 Or iPanelWidth / iPanelHeight * (iImageHeight / iImageWidth) > 2 Then
                cMessage = "The current Main Image View setting is Stretch to Fit." & ControlChars.CrLf & _
                           ControlChars.CrLf & _
                           "The Width/Height ratio of this image may cause the image to appear distorted when Stretched to Fit the main digitizing window. This stretching will not affect the quality of the digitized data which is extracted from the image." & ControlChars.CrLf & _
                           ControlChars.CrLf & _
                           "This stretching effect can be reduced or eliminated by either resizing the main digitizing window, or by switching the Main Image View setting to Maintain Aspect Ratio."
                MessageBox.Show(cMessage, "Main Image View", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting the flag means the stretch warning is shown only once until something
                ' else resets iWarningTemp2.
                iWarningTemp2 = 1
            End If
        End If

        iKKFlag = 0 'added June 2003

        ' The cursor is reset a second time after the crosshair move, because that move can leave
        ' a different cursor in place.
        IMMoveWithCrosshair()
        Me.Cursor = Cursors.Default() 'added 5/27/08

        XYMenuOn()
        DrawSetupGrid()

        If cDigMode = "R" Then
            PBDrawAllPoints()
        End If

        ' The eraser is placed after the points are drawn. Its visibility is then set by the point
        ' count, so with no points (iXYNum = 0) it stays hidden and shifting is disabled.
        PBLocateEraser()

        If iXYNum > 0 Then
            Me.ButtonXYErase.Visible = True
            ' Shift stays disabled in the polar scan mode (type 5) even when points exist.
            If iXYScanModeType <> 5 Then
                tbrXYShift.Enabled = True
            End If
        Else
            Me.ButtonXYErase.Visible = False
            tbrXYShift.Enabled = False
        End If

        ' Resetting the axis setup count and re-enabling the Digitize, Erase and Add buttons
        ' returns the window to the ready state.
        iAxisSetupCount = 0 '11/12/04
        ButtonXYDigitize.Text = "Digitize"
        ButtonXYDigitize.Enabled = True
        ButtonXYErase.Enabled = True
        ButtonXYAdd.Enabled = True
        Me.PanelXYMain.Focus()

        PBTestIconsReady()

    End Sub

    Private Sub DSConfirmSetup()

        Dim cString As String = ""
        Dim iPNum As Integer

        '11/12/04 added the following:
        If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYLineDirection = 1 Then
            iXPosEnd1 = 0
            iXPosEnd2 = iXPosEnd
        End If
        If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYLineDirection = 2 Then
            iXPosEnd1 = iXPosEnd
            iXPosEnd2 = iImageWidth
        End If

        ' Smaller Y is higher on screen, so the upper limit icon must have a smaller Y than the
        ' lower limit icon. On failure the crosshair moves to the upper limit icon to point it
        ' out.
        If iXYScanModeType = 1 And iYPosULim >= iYPosLLim Then
            MessageBox.Show("The Upper Limit Icon must be above the Lower Limit Icon." & ControlChars.CrLf & ControlChars.CrLf & _
                               "Please reposition these Setup Icons.", "Upper/Lower Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            imVX = iXPosULim
            imVY = iYPosULim
            IMMoveWithCrosshair()
            iLocalExit = 2
            Exit Sub
        End If

        ' Scan mode value 6 skips the begin/end order checks. With direction 1 the begin icon must
        ' lie left of iXPosEnd2; with direction 2 it must lie right of iXPosEnd1.
        If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYScanModeValue <> 6 And iXYLineDirection = 1 Then
            If iXPosBegin >= iXPosEnd2 Then
                MessageBox.Show("The Line Follow Direction is currently >>> Left to Right >>>, therefore, " & _
                                   "the Begin Icon must be to the Left of the End Icon." & ControlChars.CrLf & ControlChars.CrLf & _
                                   "Please reposition these Setup Icons.", "Line Follow Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iLocalExit = 2
                Exit Sub
            End If
        End If
        If (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYScanModeValue <> 6 And iXYLineDirection = 2 Then
            If iXPosBegin <= iXPosEnd1 Then
                MessageBox.Show("The Line Follow Direction is currently <<< Right to Left <<<, therefore, " & _
                                   "the Begin Icon must be to the Right of the End Icon." & ControlChars.CrLf & ControlChars.CrLf & _
                                   "Please reposition these Setup Icons.", "Line Follow Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
                iLocalExit = 2
                Exit Sub
            End If
        End If

        'chk log scale for appropriate values
        If (iXYScaleType = 2 Or iXYScaleType = 4) And (sYValYmin <= 0 Or sYValYmax <= 0) Or (iXYScaleType = 3 Or iXYScaleType = 4) And (sXValXmin <= 0 Or sXValXmax <= 0) Then
            MessageBox.Show("The axis values on the Log scale must be greater than zero." & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate axis Setup Icons, and enter a value greater than zero.", "Log Scale", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        'chk for values being the same
        If sXValXmin = sXValXmax Or sYValYmin = sYValYmax Then
            If sXValXmin = sXValXmax Then
                cString = "X"
            Else
                cString = "Y"
            End If
            MessageBox.Show("The Lowest " & cString & " and Highest " & cString & " values cannot be the same value." & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate " & cString & " axis Setup Icon, and enter a different value.", "Value Conflict", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        'chk for positions being the same
        If iXPosXmin = iXPosXmax Or iYPosYmin = iYPosYmax Then
            If iXPosXmin = iXPosXmax Then
                cString = "X"
            Else
                cString = "Y"
            End If
            MessageBox.Show("The Lowest " & cString & " and Highest " & cString & " positions cannot be the same location." & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate " & cString & " axis Setup Icon, and move to a different location.", "Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        ' Raster mode (type 3) needs the lower-left icon to be left of the upper-right icon and to
        ' have a larger screen Y. The horizontal conflict is reported first.
        If (iXYScanModeType = 3 And iXPosLLeft >= iXPosURight) Or (iXYScanModeType = 3 And iYPosLLeft <= iYPosURight) Then
            If iXYScanModeType = 3 And iXPosLLeft >= iXPosURight Then
                cString = "to the Left of the"
            Else
                cString = "Below"
            End If
            MessageBox.Show("The Lower Left Icon must be " & cString & " Upper Right Icon." & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate Icon, and move to a different location.", "Raster Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        ' iLocalExit is tested again after these two calls, so a value of 2 that they leave stops
        ' the remaining steps.
        DSMeasureThickness()

        PBTestIconsReady()

        Me.Cursor = Cursors.Default

        If iLocalExit = 2 Then Exit Sub

        If iXYScanModeValue = 2 And iXYMultiLine = 1 Then
            iPauseBarNum = 0
            ' Pause bars are counted over slots 0 to 9. A slot counts only when both its X and Y
            ' are nonzero, so a bar with either coordinate at 0 is treated as unset.
            For iPNum = 0 To 9
                If iXPosPauseBar(iPNum) <> 0 And iYPosPauseBar(iPNum) <> 0 Then
                    iPauseBarNum = iPauseBarNum + 1
                End If
            Next
        End If

        ' The begin/end check runs only when thickness is not ignored, its warning has not been
        ' shown (iWarningTemp7 = 0), and both begin and end icons have a Y position. Its result
        ' comes back through iMessageReturnFlag1.
        If (iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 5) And _
            bIgnoreThickness = False And _
            iWarningTemp7 = 0 And _
        iYPosBegin <> 0 And iYPosEnd <> 0 Then
            iMessageReturnFlag1 = 0
            DSCheckBeginEnd()
            iLocalExit = iMessageReturnFlag1
            If iLocalExit = 2 Then Exit Sub
        End If

        ' The tilt check runs only for a nonzero image rotation. The tutorial form is made visible
        ' again afterward, even when the check stops the setup.
        If Math.Abs(sThetaDegrees) > 0 Then
            iMessageReturnFlag1 = 0
            DSTilt()
            iLocalExit = iMessageReturnFlag1
            If bTutorialFlag = True Then
                formTutorial.Visible = True
            End If
            If iLocalExit = 2 Then Exit Sub
        End If

    End Sub

    Private Sub DSConfirmSetupPolar()

        'check for poor resolution
        On Error GoTo ErrorHandler

        Dim sTangent As Single
        sTangent = 0

        ' The +1 terms avoid dividing by zero when an icon shares a row or column with the origin.
        ' For example, dx = 50 and dy = 4 give 51/5 = 10.2, above 5, so the icon counts as nearly
        ' horizontal. The error is raised only when both icons are.
        If (Math.Abs(iXPosRTheta1 - iXPosOrigin) + 1) / (Math.Abs(iYPosRTheta1 - iYPosOrigin) + 1) > 5 And (Math.Abs(iXPosRTheta2 - iXPosOrigin) + 1) / (Math.Abs(iYPosRTheta2 - iYPosOrigin) + 1) > 5 Then
            MessageBox.Show("At least one of the (r, " & Chr(216) & ") Icons must have a Vertical component to properly set the scale" & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate (r, " & Chr(216) & ") Setup Icon, and move to a different location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        If (Math.Abs(iYPosRTheta1 - iYPosOrigin) + 1) / (Math.Abs(iXPosRTheta1 - iXPosOrigin) + 1) > 5 And (Math.Abs(iYPosRTheta2 - iYPosOrigin) + 1) / (Math.Abs(iXPosRTheta2 - iXPosOrigin) + 1) > 5 Then
            MessageBox.Show("At least one of the (r, " & Chr(216) & ") Icons must have a Horizontal component to properly set the scale" & ControlChars.CrLf & _
                               ControlChars.CrLf & _
                               "Please select the appropriate (r, " & Chr(216) & ") Setup Icon, and move to a different location.", "Polar Position Conflict", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iLocalExit = 2
            Exit Sub
        End If

        ' The polar tilt check reports through iMessageReturnFlag1 the same way DSTilt does in the
        ' Cartesian setup.
        DSTiltPolar()
        iLocalExit = iMessageReturnFlag1
        If bTutorialFlag = True Then
            formTutorial.Visible = True
        End If
        If iLocalExit = 2 Then Exit Sub

        ' The origin icon becomes both the Xmin and Ymin point with value 0. The polar scale is
        ' therefore built as a Cartesian frame centred on the origin.
        sXValOrigin = 0
        sYValOrigin = 0
        iXPosXmin = iXPosOrigin
        iYPosXmin = iYPosOrigin
        sXValXmin = 0
        iXPosYmin = iXPosOrigin
        iYPosYmin = iYPosOrigin
        sYValYmin = 0

        ' Angle units 1 are degrees, so angles are divided by 57.2957795 (degrees per radian)
        ' before Math.Cos, Math.Sin and Math.Tan.
        If iXYAngleUnits = 1 Then

            ' Xmax comes from the icon with the larger horizontal offset from the origin, Ymax
            ' from the one with the larger vertical offset, so an icon on the 90 or 0 degree axis
            ' (no offset along that scale) does not give a scale of zero length.
            If Math.Abs(iXPosRTheta1 - iXPosOrigin) > Math.Abs(iXPosRTheta2 - iXPosOrigin) Then
                ' The tangent is skipped at 90 and 270 degrees, where it is undefined. The tilt
                ' correction is the tilt angle scaled by |tan(angle)|.
                If sYValRTheta1 <> 90 And sYValRTheta1 <> 270 Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta1 / 57.2957795))
                End If
                iXPosXmax = iXPosRTheta1
                iYPosXmax = iYPosRTheta1
                ' Xmax is r*cos(angle minus the scaled tilt). For example, r = 10 at 60 degrees
                ' with no tilt gives 10 * 0.5 = 5.
                sXValXmax = sXValRTheta1 * Math.Cos((sYValRTheta1 - sThetaDegrees * sTangent) / 57.2957795)
            Else
                If sYValRTheta2 <> 90 And sYValRTheta2 <> 270 Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta2 / 57.2957795))
                End If
                iXPosXmax = iXPosRTheta2
                iYPosXmax = iYPosRTheta2
                sXValXmax = sXValRTheta2 * Math.Cos((sYValRTheta2 - sThetaDegrees * sTangent) / 57.2957795)
            End If
            If Math.Abs(iYPosRTheta1 - iYPosOrigin) > Math.Abs(iYPosRTheta2 - iYPosOrigin) Then
                ' For the Y scale the tangent is taken of the angle minus 90 degrees, and it is
                ' skipped at 0 and 180 degrees, where that value is undefined.
                If sYValRTheta1 <> 0 And sYValRTheta1 <> 180 Then
                    sTangent = Math.Abs(Math.Tan((sYValRTheta1 - 90) / 57.2957795))
                End If
                iXPosYmax = iXPosRTheta1
                iYPosYmax = iYPosRTheta1
                ' Ymax is r*sin(angle minus the scaled tilt). For example, r = 10 at 30 degrees
                ' with no tilt gives 5.
                sYValYmax = sXValRTheta1 * Math.Sin((sYValRTheta1 - sThetaDegrees * sTangent) / 57.2957795)
            Else
                If sYValRTheta2 <> 0 And sYValRTheta2 <> 180 Then
                    sTangent = Math.Abs(Math.Tan((sYValRTheta2 - 90) / 57.2957795))
                End If
                iXPosYmax = iXPosRTheta2
                iYPosYmax = iYPosRTheta2
                sYValYmax = sXValRTheta2 * Math.Sin((sYValRTheta2 - sThetaDegrees * sTangent) / 57.2957795)
            End If

        End If

        ' Angle units 2 are radians, so angles go straight to the trig functions and the tilt
        ' comes from sThetaRadians.
        If iXYAngleUnits = 2 Then

            If Math.Abs(iXPosRTheta1 - iXPosOrigin) > Math.Abs(iXPosRTheta2 - iXPosOrigin) Then
                ' The angle is rounded to two decimals as text so that values near pi/2 (1.57) and
                ' 3pi/2 (4.71) are excluded. For example, 1.5708 formats as "1.57".
                If sYValRTheta1.ToString("0.00") <> "1.57" And sYValRTheta1.ToString("0.00") <> "4.71" Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta1))
                End If
                iXPosXmax = iXPosRTheta1
                iYPosXmax = iYPosRTheta1
                sXValXmax = sXValRTheta1 * Math.Cos(sYValRTheta1 - (sThetaRadians * sTangent))
            Else
                If sYValRTheta2.ToString("0.00") <> "1.57" And sYValRTheta2.ToString("0.00") <> "4.71" Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta2))
                End If
                iXPosXmax = iXPosRTheta2
                iYPosXmax = iYPosRTheta2
                sXValXmax = sXValRTheta2 * Math.Cos(sYValRTheta2 - (sThetaRadians * sTangent))
            End If
            If Math.Abs(iYPosRTheta1 - iYPosOrigin) > Math.Abs(iYPosRTheta2 - iYPosOrigin) Then
                ' Values near 0 and pi (3.14) are excluded here, matching the degree branch's 0
                ' and 180 test.
                If sYValRTheta1 <> 0 And sYValRTheta1.ToString("0.00") <> "3.14" Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta1 - 1.570796))
                End If
                iXPosYmax = iXPosRTheta1
                iYPosYmax = iYPosRTheta1
                sYValYmax = sXValRTheta1 * Math.Sin(sYValRTheta1 - (sThetaRadians * sTangent))
            Else
                If sYValRTheta2 <> 0 And sYValRTheta2.ToString("0.00") <> "3.14" Then
                    sTangent = Math.Abs(Math.Tan(sYValRTheta2 - 1.570796))
                End If
                iXPosYmax = iXPosRTheta2
                iYPosYmax = iYPosRTheta2
                sYValYmax = sXValRTheta2 * Math.Sin(sYValRTheta2 - (sThetaRadians * sTangent))
            End If

        End If

        ' The explicit exit keeps normal completion from falling into the error handler.
        Exit Sub

ErrorHandler:
        ' Any runtime error in this routine records its location in cLocation before the shared
        ' handler runs.
        cLocation = "formXY: DSConfirmSetupPolar"
        GeneralErrorHandler()


    End Sub

End Class
