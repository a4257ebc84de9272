Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Math
Imports System.Drawing.Imaging
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'Variables with Class Wide Declaration In This Form

    'This Subroutine Searches For The Next Line Point.
    Private Sub DSDigSearchAuto()
        ' Finds the next curve point from iXA + iTXA, iYA + iTYA, records it if it is within the y
        ' limits and sets the next start offsets.
        Dim iStepDown, iStepUp As Int32
        On Error GoTo ErrorHandler

        iCountXY6 = 0
        If iXYSpeed <> 0 Then
            ' Each status label is written only when its text differs, so repeated passes do not
            ' rewrite it.
            If iXYScanModeType = 1 And iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Automatic Line Follow >>>" Then LabelXYCurrentStatus.Text = ">>> Automatic Line Follow >>>"
            If iXYScanModeType = 1 And iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Automatic Line Follow <<<" Then LabelXYCurrentStatus.Text = "<<< Automatic Line Follow <<<"
            If iXYScanModeType = 2 And iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Semi-Auto Line Follow >>>" Then LabelXYCurrentStatus.Text = ">>> Semi-Auto Line Follow >>>"
            If iXYScanModeType = 2 And iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Semi-Auto Line Follow <<<" Then LabelXYCurrentStatus.Text = "<<< Semi-Auto Line Follow <<<"
        End If
        ' Speed 0 is turbo: the labels show "Turbo", and IMRange, crosshairs, plotting and grid
        ' updates are skipped for every point.
        If iXYSpeed = 0 Then
            If iXYScanModeType = 1 And iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Automatic Line Follow >>> (Turbo)" Then
                LabelXYCurrentStatus.Text = ">>> Automatic Line Follow >>> (Turbo)"
                LabelXYCurrentN.Text = "Turbo"
                LabelXYCurrentX.Text = "Turbo"
                LabelXYCurrentY.Text = "Turbo"
            End If
            If iXYScanModeType = 1 And iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Automatic Line Follow <<< (Turbo)" Then
                LabelXYCurrentStatus.Text = "<<< Automatic Line Follow <<< (Turbo)"
                LabelXYCurrentN.Text = "Turbo"
                LabelXYCurrentX.Text = "Turbo"
                LabelXYCurrentY.Text = "Turbo"
            End If
            If iXYScanModeType = 2 And iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Semi-Auto Line Follow >>> (Turbo)" Then
                LabelXYCurrentStatus.Text = ">>> Semi-Auto Line Follow >>> (Turbo)"
                LabelXYCurrentN.Text = "Turbo"
                LabelXYCurrentX.Text = "Turbo"
                LabelXYCurrentY.Text = "Turbo"
            End If
            If iXYScanModeType = 2 And iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Semi-Auto Line Follow <<< (Turbo)" Then
                LabelXYCurrentStatus.Text = "<<< Semi-Auto Line Follow <<< (Turbo)"
                LabelXYCurrentN.Text = "Turbo"
                LabelXYCurrentX.Text = "Turbo"
                LabelXYCurrentY.Text = "Turbo"
            End If
        End If


0: 'Start Of Auto Search Process.
        DSDigPixelTest()
        If IMGetPixel3() = True Then GoTo 3
        If iXYLineSide = 1 And IMGetPixel3() = False Then GoTo 1
        If iXYLineSide = 2 And IMGetPixel3() = False Then GoTo 2

5:      'Auto Search Process Loop.
        ' Lets the form process input and repaint during the loop; handlers run here can change
        ' the class state this loop reads.
        Application.DoEvents()
        DSDigPixelTest()  '...Recheck Status After Potential Step Increment.
        If iXYLineSide = 1 And IMGetPixel3() = False Then GoTo 2
        If iXYLineSide = 2 And IMGetPixel3() = False Then GoTo 1

9:      If iYA + iTYA < iYPosULim + 1 Or iYA + iTYA < iYPosULimDashed + 1 Then DSDigSearchDownStep()  '...Get Point Below Start Point/Increment.
        If iYA + iTYA > iYPosLLim - 1 Or iYA + iTYA > iYPosLLimDashed - 1 Then DSDigSearchUpStep() '...Get Point Above Start Point/Decrement. 
        ' Walks across the line toward the tracked side until the pixel test fails, which ends at
        ' the edge (GoTo 6).
        If iXYLineSide = 1 Then iTYA = iTYA - 1 '...Get Previous Point On Screen, 1 Above Line, 1 Above Start/Decrement.
        If iXYLineSide = 2 Then iTYA = iTYA + 1 '...Get Previous Point On Screen, 1 Below Line, 1 Below Start/Increment.
        If iXYSpeed <> 0 Then IMRange() '...Further Re-Checking To Prevent Step Increment Errors.
        If iLocalExit = 1 Then Exit Sub
        DSDigPixelTest()
        If IMGetPixel3() = False Then GoTo 6
        GoTo 9


3:      GoTo 5 '...Recheck Status After Potential Step Increment.


1:      'Search Down For Next Point Part A - Each Step To Bottom Of Screen.
        ' Each step moves iTYA by -1 and tests the pixel. A hit jumps to 5; with no hit the sweep
        ' repeats through GoTo 1, so the search ends by GoTo 5, by iLocalExit = 1 or by the error
        ' handler.
        For iStepDown = 1 To iDumCTN
            Application.DoEvents()
            iDumCTT = iDumCTT + 1
            iCountXY1 = iCountXY1 - 1
            iTYA = iTYA - 1
            If iXYSpeed <> 0 Then IMRange()
            If iLocalExit = 1 Then Exit Sub

            'Search Down A Point Every Vertical Step.
            If iYA + iTYA < iYPosULim + 1 Or iYA + iTYA < iYPosULimDashed + 1 Then DSDigSearchDown()

            DSDigPixelTest()
            If IMGetPixel3() = True Then GoTo 5
        Next iStepDown

        'Search Down Again But With Larger Vertical Step Increment (+2).
        If iDumCTT = iDumCTN Then
            ' Search width grows per pass. If the whole pass ran without a hit, iDumCTN doubles.
            ' Example: iDumCTT 0 and iDumCTN 3 at entry give 3 steps of iTYA - 1, then iDumCTN
            ' becomes 6 and iTYA is moved back by 3. Otherwise iDumCTN takes the running total in
            ' iDumCTT.
            iDumCTN = iDumCTN + iDumCTT
        Else
            iDumCTN = iDumCTT
        End If
        ' iDumY is shared with the point recording below, which also writes it, so it holds the
        ' sweep offset only until the next recorded point.
        iDumY = 1 * iDumCTT
        iCountXY1 = 0 - iDumY
        iTYA = iTYA + iDumY
        If iXYSpeed <> 0 Then IMRange()
        If iLocalExit = 1 Then Exit Sub
        DSDigPixelTest()
        If IMGetPixel3() = True Then GoTo 5


2:      'Search Up For Next Point Part B - Each Step Back To Original Line.
        For iStepUp = 1 To iDumCTN
            Application.DoEvents()
            iDumCTT = iDumCTT + 1
            iCountXY1 = iCountXY1 - 1
            iTYA = iTYA + 1
            If iXYSpeed <> 0 Then IMRange()
            If iLocalExit = 1 Then Exit Sub

            'Search Up A Point Every Vertical Step.
            If iYA + iTYA > iYPosLLim - 1 Or iYA + iTYA > iYPosLLimDashed - 1 Then DSDigSearchUp()

            DSDigPixelTest()
            If IMGetPixel3() = True Then GoTo 5
        Next iStepUp

        'Search Up Again But With Larger Vertical Step Increment (+2).
        If iDumCTT = iDumCTN Then
            iDumCTN = iDumCTN + iDumCTT
        Else
            iDumCTN = iDumCTT
        End If
        iDumY = -1 * iDumCTT
        iCountXY1 = 0 - iDumY
        iTYA = iTYA + iDumY
        If iXYSpeed <> 0 Then IMRange()
        If iLocalExit = 1 Then Exit Sub
        DSDigPixelTest()
        If IMGetPixel3() = True Then GoTo 5

        'Fail-Safe In Case Failure At Top Or Bottom Of Screen.
        GoTo 1

        'Found A Next Point - Identified Point Scan Line.
6:      iCountXY6 = 1 '...Reset Global If Down Search Fails But Opposing (Up/Down) Search Passes.
        Application.DoEvents()

        'New For 'All Points' Overlap Detection preceding Tracking.
        If iXYScanModeValue = 2 And (iXYMultiLine = 2 Or iXYMultiLine = 3) And iSearchNum >= 5 Then
            DSDigAutoOverlap()
            If iXYMultiLine = 2 And iSearchVar3 = 1 Then GoTo 4 '...Process One Point/Move Into Line (If Existing Pt. Present) - One Pt Per Pass.
            ' GoTo 7 leaves without moving the offsets, so the next call starts from the same
            ' place.
            If iXYMultiLine = 3 And (iSearchVar3 = 1 Or iSearchVar3 = 2) Then GoTo 7 '...Process One Point/Move Into Line (If Existing Pt. Present) - Prevents Following.
        End If

        ' iCountXY6 was just set to 1, so a value of 2 here comes from a routine called since.
        ' Either flag skips recording.
        If iCountXY6 = 2 Or iSearchVar4 = 1 Then GoTo 4
        If iXYPointMethod = 2 Or iXYPointMethod = 3 Then DSDigSearchMid() '...Switch To Mid-Line Point Search.
        ' Method 1 places the calibrated point one line thickness inside the edge. For methods 2
        ' and 3, iYATemp is left to DSDigSearchMid. iYATemp2 keeps the edge itself for tracking.
        If iXYLineSide = 1 And iXYPointMethod = 1 Then iYATemp = iYA + iTYA + iLineThickness
        If iXYLineSide = 2 And iXYPointMethod = 1 Then iYATemp = iYA + iTYA - iLineThickness
        iYATemp2 = iYA + iTYA
        iXATemp = iXA + iTXA

        iDeltaX = iXATemp - iXPosXmin
        iDeltaY = iYATemp - iYPosXmin
        sACal = iDeltaX * sTanTheta
        sRCal = iDeltaY - sQCal - sACal
        ' Rotated-axis calibration from the X-min pixel. With theta 0 (sin 0, cos 1, tan 0) this
        ' reduces to x = iDeltaX * sFactorX + sXValXmin and y = (iDeltaY - sQCal) * sFactorY +
        ' sYValYmin.
        sXTTTemp = (sSinTheta * (sRCal + sQCal) + (iDeltaX / sCosTheta)) * sFactorX + sXValXmin
        sYTTTemp = sRCal * sCosTheta * sFactorY + sYValYmin

        'If Log Setting Active (2, 3 or 4), Convert Back From The Log Value.
        If iXYScaleType = 2 Then sYTTTemp = Math.Exp(sYTTTemp)
        If iXYScaleType = 3 Then sXTTTemp = Math.Exp(sXTTTemp)
        If iXYScaleType = 4 Then
            sXTTTemp = Math.Exp(sXTTTemp)
            sYTTTemp = Math.Exp(sYTTTemp)
        End If

        ' A point beyond a y limit is not recorded. iYATemp2 is set to the limit plus or minus 1,
        ' and iDFL notes the side: 1 for the upper limit, 2 for the lower.
        If iYATemp2 < (iYPosULim + 1) Then
            iYATemp2 = iYATemp2 + ((iYPosULim + 1) - iYATemp2) '...Bypass 1/0 Value If First Point Is Outside Grid.
            If iXYSpeed <> 0 Then IMRange()
            iDFL = 1
        ElseIf iYATemp2 < (iYPosULimDashed + 1) Then
            iYATemp2 = iYATemp2 + ((iYPosULimDashed + 1) - iYATemp2) '...Bypass 1/0 Value If First Point Is Outside Grid.
            If iXYSpeed <> 0 Then IMRange()
            iDFL = 1
        ElseIf iYATemp2 > (iYPosLLim - 1) Then
            iYATemp2 = iYATemp2 + ((iYPosLLim - 1) - iYATemp2) '...Bypass 1/0 Value If First Point Is Outside Grid.
            If iXYSpeed <> 0 Then IMRange()
            iDFL = 2
        ElseIf iYATemp2 > (iYPosLLimDashed - 1) Then
            iYATemp2 = iYATemp2 + ((iYPosLLimDashed - 1) - iYATemp2) '...Bypass 1/0 Value If First Point Is Outside Grid.
            If iXYSpeed <> 0 Then IMRange()
            iDFL = 2
        Else
            ' The count goes up before the write, so the first point goes into index 1, and sXTT
            ' and sYTT must hold index iXYNum.
            iXYNum = iXYNum + 1
            sXTT(iXYNum) = sXTTTemp
            sYTT(iXYNum) = sYTTTemp
            If iXYSpeed <> 0 Then
                PBShowCrosshair2()
                PBDrawPoint()
                DrawDataGridAdd()
            End If
            iSearchNum = iSearchNum + 1
            If iXYScanModeType = 2 And iXYDashedMethod = 1 Then iVSDum2 = 0 '...Allow For Future Reversal Of Dir/Side During X-Forward Search.
            ' Save, copy, clear and adjust commands are enabled once, on the first point.
            If iXYNum = 1 Then
                mnuXYSaveCurrentxyData.Enabled = True
                tbrXYToClipboard.Enabled = True
                tbrXYToFile.Enabled = True
                mnusubXYToClipboard.Enabled = True
                mnusubXYToFile.Enabled = True
                mnuXYClearCurrentxyData.Enabled = True
                tbrXYClearCurrentxyData.Enabled = True
                mnuXYAdjust.Enabled = True
                tbrXYAdjust.Enabled = True
                mnuXYExitToGraphingScreen.Enabled = True
            End If
            bSavePrompt = True
            iSearchX2 = iXATemp
            iSearchY2 = iYATemp2
            If iXYNum - iXYNumOld = 1 Then iDumY = iYATemp2
            If iXYScanModeType = 2 And iXYDashedMethod = 2 Then
                iTemp1 = iXATemp
                iTemp2 = iYATemp
                PBShowCrosshair5()
            End If
            If iXYSpeed <> 0 Then
                LabelXYCurrentN.Text = CStr(iXYNum)
                LabelXYCurrentX.Text = CStr(sXTT(iXYNum))
                LabelXYCurrentY.Text = CStr(sYTT(iXYNum))
            End If
            iPup += 1

            ' Slope is in screen pixels per x pixel and is skipped when x did not change, so there
            ' is no division by zero. CInt rounds half to even: 5 / 2 = 2.5 gives 2.
            If iPup > 1 And (iXATemp - iXAOld) <> 0 Then
                iYSlopeM = CInt((iYATemp2 - iYAOld) / (iXATemp - iXAOld)) 'iYSlopeM is in pixels (is not a recalibrated slope value).
            End If
            If iPup <= 1 Then iYSlopeM = 0 '...Use To Adjust The Search Point Method When Tracking.
            ' Scaled to one x step of iXYResolution pixels, then truncated back into the Int32
            ' slope. Example: slope 2 at resolution 3 gives 0.85 * 6 = 5.1, stored as 5, on side
            ' 1. On side 2 it gives 1.15 * 6 = 6.9, stored as 7.
            If iXYLineSide = 1 And iYSlopeM > 0 Then iYSlopeM = 0.85 * iYSlopeM * iXYResolution '...Don't Track Further"Up" Than Established Line.
            If iXYLineSide = 2 And iYSlopeM > 0 Then iYSlopeM = 1.15 * iYSlopeM * iXYResolution '...Don't Track Further "Down" Than Established Line.
            If iXYLineSide = 1 And iYSlopeM < 0 Then iYSlopeM = 1.15 * iYSlopeM * iXYResolution '...Don't Track Further "Up" Than Established Line.
            If iXYLineSide = 2 And iYSlopeM < 0 Then iYSlopeM = 0.85 * iYSlopeM * iXYResolution '...Don't Track Further "Down" Than Established Line.
            ' Algorithm 2 sets the slope to 0, so the next start point moves in x only.
            If iXYLineAlgorithm = 2 Then iYSlopeM = 0 '...Use The Above Tracking Adjustment Or No Tracking Adjustment (v1.8s).
            iXAOld = iXATemp
            iYAOld = iYATemp2

                'If DataGrid Values IF >= 3 Use Slope Linear Algorithm And iYSlopeM, ELSE Use Straight Line Algorithm (iYSlopeM~ = 0
                If Abs(iYSlopeM) > 0 And (iYATemp2 + iYSlopeM > iYPosULim + 1 Or iYATemp2 + iYSlopeM > iYPosULimDashed + 1) And (iYATemp2 + iYSlopeM < iYPosLLim - 1 Or iYATemp2 + iYSlopeM < iYPosLLimDashed - 1) Then
                    If iXYLineDirection = 1 Then
                        iYATemp2 = iYATemp2 + iYSlopeM
                        iXATemp = iXATemp + iXYResolution
                    End If
                    If iXYLineDirection = 2 Then
                        iYATemp2 = iYATemp2 + iYSlopeM
                        iXATemp = iXATemp - iXYResolution
                    End If
                Else
                    If iXYLineDirection = 1 Then iXATemp = iXATemp + iXYResolution
                    If iXYLineDirection = 2 Then iXATemp = iXATemp - iXYResolution
                End If

            ' Moves the next start 2 pixels back from the edge just found, toward the line: side 1
            ' walked up to its edge, side 2 walked down.
            If iXYLineSide = 1 Then iYATemp2 = iYATemp2 + 2
            If iXYLineSide = 2 Then iYATemp2 = iYATemp2 - 2

            ' Semi-auto dashed method 1 overrides the tracked y with imVYTemp.
            If iXYScanModeType = 2 And iXYDashedMethod = 1 Then iYATemp2 = imVYTemp
        End If

4:      If iSearchVar4 = 1 Then
            iSearchVar4 = 0
        Else
            ' Stores the next start as offsets from iXA/iYA. After label 4 with iSearchVar4 = 1,
            ' the flag is cleared and the offsets are kept.
            iTXA = iXATemp - iXA
            iTYA = iYATemp2 - iYA
        End If
7:      Exit Sub


        'Error Handler
ErrorHandler:
        cLocation = "formXY: DSDigAutoSearch"
        GeneralErrorHandler()

    End Sub


    'This Subroutine Performs The Search Down.
    Private Sub DSDigSearchDown()
        ' Moves down one pixel per pass until a line pixel is hit at or above the lower limit.
        ' Past the x end it sets iLocalExit, except in mode 6.
        On Error GoTo ErrorHandler
        If iXYSpeed <> 0 Then
            If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Upper Limit Found... Moving Down >>>" Then LabelXYCurrentStatus.Text = ">>> Upper Limit Found... Moving Down >>>"
            If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Upper Limit Found... Moving Down <<<" Then LabelXYCurrentStatus.Text = "<<< Upper Limit Found... Moving Down <<<"
        End If
        ' iCountXY1 is applied to iTYA once and cleared, so a later call does not apply it again.
        iTYA = iTYA + iCountXY1
        If iXYSpeed <> 0 Then IMRange()
        iTYA = iTYA + 1
        If iXYSpeed <> 0 Then IMRange()
        iCountXY1 = 0
0:      Application.DoEvents()
        If iLocalExit = 1 Then Exit Sub
        iTYA = iTYA + 1
        If iXYSpeed <> 0 Then IMRange()

        If iYA + iTYA > iYPosLLim - 1 Or iYA + iTYA > iYPosLLimDashed - 1 Then DSDigSearchUpStep() '...Increment Search Point. (Skan).

        ' Checked after the step call, since that call moves x.
        If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
            iLocalExit = 1
            Exit Sub
        End If
        DSDigPixelTest()

        If IMGetPixel3() = True And (iYA + iTYA <= iYPosLLim - 1 Or iYA + iTYA <= iYPosLLimDashed - 1) Then Exit Sub '...Don't Lower Search Point Into X-Axis.
        GoTo 0

        'Error Handler
ErrorHandler:
        cLocation = "formXY: DSDigSearchDown"
        GeneralErrorHandler()

    End Sub


    'This Subroutine Performs The Search Up.
    Private Sub DSDigSearchUp()
        ' Mirror of DSDigSearchDown: moves up one pixel per pass and will not stop above the upper
        ' limit.
        On Error GoTo ErrorHandler
        If iXYSpeed <> 0 Then
            If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Lower Limit Found... Moving Up >>>" Then LabelXYCurrentStatus.Text = ">>> Lower Limit Found... Moving Up >>>"
            If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Lower Limit Found... Moving Up <<<" Then LabelXYCurrentStatus.Text = "<<< Lower Limit Found... Moving Up <<<"
        End If
        iTYA = iTYA + iCountXY1
        If iXYSpeed <> 0 Then IMRange()
        iTYA = iTYA - 1
        If iXYSpeed <> 0 Then IMRange()
        iCountXY1 = 0
0:      Application.DoEvents()
        If iLocalExit = 1 Then Exit Sub
        iTYA = iTYA - 1
        If iXYSpeed <> 0 Then IMRange()

        If iYA + iTYA < iYPosULim + 1 Or iYA + iTYA < iYPosULimDashed + 1 Then DSDigSearchDownStep() '...Increment Search Point. (Skan).

        If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
            iLocalExit = 1
            Exit Sub
        End If
        DSDigPixelTest()

        If IMGetPixel3() = True And (iYA + iTYA >= iYPosULim + 1 Or iYA + iTYA >= iYPosULimDashed + 1) Then Exit Sub '...Don't Raise Search Point Into X-Axis.
        GoTo 0

        'Error Handler
ErrorHandler:
        cLocation = "formXY: DSDigSearchUp"
        GeneralErrorHandler()

    End Sub


    'This Subroutine Searches Step By Step Down.
    Private Sub DSDigSearchDownStep()
        ' Steps x once, then moves down pixel by pixel until a hit at or above the lower limit.
        On Error GoTo ErrorHandler
        If iXYSpeed <> 0 Then
            If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Upper Limit/No Data/Bypass/X Step >>>" Then LabelXYCurrentStatus.Text = ">>> Upper Limit/No Data/Bypass/X Step >>>"
            If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Upper Limit/No Data/Bypass/X Step <<<" Then LabelXYCurrentStatus.Text = "<<< Upper Limit/No Data/Bypass/X Step <<<"
        End If
        ' In contour mode 6, reaching the upper limit reverses both direction and side. With
        ' dashed method 1 this happens once until a recorded point resets iVSDum2; with method 2
        ' it happens every time.
        If iXYScanModeValue = 6 And (iVSDum2 = 0 Or iXYDashedMethod = 2) Then '...Added iVSDum2 Variable For .gif Closed Contour (Seq. V-Step-Up, Dash).
            If iXYLineDirection = 1 Then
                iXYLineDirection = 2
            Else
                iXYLineDirection = 1
            End If
            If iXYLineSide = 1 Then
                iXYLineSide = 2
            Else
                iXYLineSide = 1
            End If
            iVSDum2 = 1 '...Added iVSDum2 Variable For .gif Closed Contour (Seq. V-Step-Up, Dash).
            If iXYSpeed <> 0 Then
                Beep()
                If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Contour Upper Limit... Dir/Side Changed >>>" Then LabelXYCurrentStatus.Text = ">>> Contour Upper Limit... Dir/Side Changed >>>"
                If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Contour Upper Limit... Dir/Side Changed <<<" Then LabelXYCurrentStatus.Text = "<<< Contour Upper Limit... Dir/Side Changed <<<"
                XYMenuCheck()
            End If
            ' Dashed method 2 restarts at the last recorded point with zero offsets, toggles the
            ' pause flag and pauses.
            If iXYDashedMethod = 2 Then
                iSearchVar5 = 3
                iXA = iXAOld
                iYA = iYAOld
                iTXA = 0
                iTYA = 0
                imVX = iXA + iTXA
                imVY = iYA + iTYA
                IMView2()
                ' iCountXY8 is set only when the pause flag was 1 before the toggle.
                If iPauseFlag = 1 Then iCountXY8 = 1
                If iPauseFlag = 0 Then
                    iPauseFlag = 1
                Else
                    iPauseFlag = 0
                End If
                DSDigPause()
                iVSDum = 0
                iMouseButton = 0
                iSearchVar5 = 0
                LabelXYMessageOther.Visible = False
            End If
        End If


        ' x advances one resolution step before the end test, so the test sees the new x.
        If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
        If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution
        If iXYSpeed <> 0 Then IMRange()

        If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
            iLocalExit = 1
            Exit Sub
        End If

        If iXYScanModeType = 1 Then PBShowCrosshair3()
0:      Application.DoEvents()
        If iLocalExit = 1 Then Exit Sub
        iTYA = iTYA + 1
        If iXYSpeed <> 0 Then IMRange()

        If iYA + iTYA > iYPosLLim - 1 Or iYA + iTYA > iYPosLLimDashed - 1 Then DSDigSearchUpStep() '...Increment Search Point. (Skan).

        ' Repeated because DSDigSearchUpStep may have moved x.
        If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
            iLocalExit = 1
            Exit Sub
        End If
        DSDigPixelTest()

        If IMGetPixel3() = True And (iYA + iTYA <= iYPosLLim - 1 Or iYA + iTYA <= iYPosLLimDashed - 1) Then Exit Sub '...Don't Lower Search Point Into X-Axis.
        GoTo 0

        'Error Handler
ErrorHandler:
        cLocation = "formXY: DSDigSearchDownStep"
        GeneralErrorHandler()

    End Sub


End Class
