' Runs the automatic and semi-automatic digitizing loop on the form's image. It resets the search
' counters and flags, and can wait for the user to pick a start point with the mouse. It then
' steps the current position, iXA+iTXA and iYA+iTYA, across the image through DSDigSearchAuto and
' its follow-up step searches until a stop condition is met. All state is shared through
' form-level fields that this routine and the routines it calls both read and write, so the resets
' before the loop must happen first. Each pass checks pauses, overlap jumps, the memory limit,
' crop ends and reversal before it searches.
Imports System.Math

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'VARIABLES-----------------------------------------------------

    'ROUTINES------------------------------------------------------
#Region "Automatic Digitizing........................................."
    Private Sub DSDigAuto()
        On Error GoTo PROC_ERR

        ' The hint appears only in demo mode, with scan mode type 1, demo image 0 and the warning
        ' not yet shown. Setting iWarningPerm4 to 1 keeps it from showing again while that flag
        ' stays set.
        If bDemo = True And iXYScanModeType = 1 And iXYDemoImage = 0 And iWarningPerm4 = 0 Then
            MessageBox.Show("Helpful Hint:" & vbNewLine & vbNewLine & _
            "The automatic digitizing process can be paused at any time by selecting the Pause Button, which will switch the software to Manual Mode." & vbNewLine & vbNewLine & _
            "In Manual Mode you can erase previously digitized points, digitize points manually, change crosshair position, change digitizing speed, etc." & vbNewLine & vbNewLine & _
            "Automatic digitizing can be resumed by selecting the Continue Button.", "Helpful Hint", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iWarningPerm4 = 1
        End If

        ' The wait loop further down ends when iKKFlag becomes 99. Nothing in this routine sets
        ' that value, so code that runs during Application.DoEvents must set it.
        iKKFlag = 0

        ' iCountXY3 = 0 means the mode 3 sweep has not yet reversed. iCountXY4 and iCountXY5 stay
        ' at 1 while the run lasts and are set to 0 after the loop.
        iCountXY3 = 0
        iCountXY4 = 1
        iCountXY5 = 1

        iSearchNum = 0
        iSearchVar1 = 0
        iSearchVar2 = 0
        iSearchVar3 = 0
        iSearchVar4 = 0
        iSearchVar5 = 0

        mnuXYDelete.Enabled = False
        tbrXYDeletePoint.Enabled = False
        PanelXYCurrentValues.Visible = True
        PanelXYCurrentValues.BringToFront()

        PBLocateEraser()

        ' Records the point count before this run starts.
        iXYNumOld = iXYNum

        iXA = iXPosBegin
        iYA = iYPosBegin

        ' In semi-auto mode the menus and the digitize and erase buttons are switched off while
        ' the start point is chosen. They are switched back on once setup finishes.
        If iXYScanModeType = 2 Then
            XYMenuOff()
            ButtonXYDigitize.Enabled = False
            ButtonXYErase.Enabled = False
            mnuXYExit.Enabled = True
        End If

        ' In mouse-driven modes iCountXY4 is 99 during the wait. The loop yields to the UI with
        ' DoEvents and a 1 ms sleep until iKKFlag is 99 or iLocalExit is 1. The start point is
        ' then taken from imVX and imVY. If the wait ended through iLocalExit, the main loop still
        ' exits at its iLocalExit check on the first pass.
        If (iXYScanModeValue = 5 And iXYDashedMethod = 1) Or iXYScanModeValue = 6 Then
            iCountXY4 = 99
            LabelXYMessageOther.Text = "Move the Mouse to Where You Want to Begin Digitizing" & vbNewLine & _
                 "Hold Right Mouse Button and Move Along Curve to Digitize" & vbNewLine & _
                 "Release Right Mouse Button to Pause"
            If iXYScanModeValue = 6 And iXYDashedMethod = 2 Then
                LabelXYMessageOther.Text = "Move the Mouse to Where You Want to Begin Digitizing" & vbNewLine & _
                     "and Press Right Mouse Button to Start"
            End If
            LabelXYMessageOther.Visible = True
            While iKKFlag <> 99 And iLocalExit <> 1
                Application.DoEvents()
                Threading.Thread.Sleep(1)
            End While
            iXA = imVX
            iYA = imVY
            iCountXY4 = 1
            iKKFlag = 0
        End If

        ' iTemp1 and iTemp2 carry the crosshair position into PBShowCrosshair5. Mode 5 uses the
        ' crop start, and mode 6 uses the point just chosen.
        If iXYScanModeValue = 5 And iXYDashedMethod = 2 Then
            iTemp1 = iXPosBegin
            iTemp2 = iYPosBegin
            LabelXYMessageOther.Visible = False
            PBShowCrosshair5()
        End If

        If iXYScanModeValue = 6 And iXYDashedMethod = 2 Then
            iTemp1 = iXA
            iTemp2 = iYA
            LabelXYMessageOther.Visible = False
            PBShowCrosshair5()
        End If

        If iXYScanModeType = 2 Then 'Semi-Auto Digitizing
            If iXYDashedMethod = 1 Then 'Hold Right Mouse/Move Mouse
                LabelXYMessageOther.Text = "Hold Right Mouse Button and Move Along Curve to Digitize" & vbNewLine & _
                     "Release Right Mouse Button to Pause"
            End If
            XYMenuOn()
            ButtonXYDigitize.Enabled = True
            ButtonXYErase.Enabled = True
            ButtonXYAdd.Enabled = True
        End If

        ' The current position is always the base iXA/iYA plus the offsets iTXA/iTYA, so the
        ' offsets start at zero.
        iPup = 0
        iTXA = 0
        iTYA = 0

        IMView()

        Do 'Digitizing Loop

            If iXYSpeed > 1 Then
                DSDigDelay()
            End If

            ' Pause bars are matched on an exact X equality, so a step larger than 1 could skip
            ' over a bar. That is why resolution is forced to 1.
            If iXYScanModeValue = 2 And iXYMultiLine = 1 And iPauseBarNum > 0 Then
                If iXYResolution <> 1 Then
                    MessageBox.Show("Digitizing Resolution must be set to 1 Scanner Unit to recognize Pause Bars." & vbNewLine & vbNewLine & _
                                    "Digitizing Resolution has been changed to 1 Scanner Unit.", "Digitizing Resolution", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iXYResolution = 1
                    XYMenuCheck()
                End If
                ' The vertical window is 3 times the line thickness, with a minimum of 5. For
                ' example, thickness 1 gives 3, which is raised to 5, and thickness 4 gives ±12
                ' around the bar's Y. All ten bar slots are checked, whatever iPauseBarNum holds.
                iPauseBarHeight = 3 * iLineThickness
                If iPauseBarHeight <= 5 Then iPauseBarHeight = 5
                For r As Integer = 0 To 9
                    'see if we are even one line thickness into it
                    If iXA + iTXA = iXPosPauseBar(r) And iYA + iTYA <= iYPosPauseBar(r) + iPauseBarHeight And iYA + iTYA >= iYPosPauseBar(r) - iPauseBarHeight Then
                        ' iSearchVar5 stays at 1 during the pause. If iPauseFlag was 1, iCountXY8
                        ' is set to 1 before the flag toggles.
                        iSearchVar5 = 1
                        If iPauseFlag = 1 Then iCountXY8 = 1
                        If iPauseFlag = 0 Then iPauseFlag = 1 Else iPauseFlag = 0
                        Beep()
                        DSDigPause()
                        iSearchVar5 = 0
                        LabelXYMessageOther.Visible = False
                    End If
                Next r
            End If

            'Pause for "Gap or Broken Line" Scan Option
            If iXYScanModeValue = 2 And iXYMultiLine = 2 And iSearchVar3 = 1 Then
                ' iSearchVar3 = 1 marks a gap found during the search. After the pause the search
                ' state is cleared so the next pass starts a fresh search.
                iSearchVar5 = 1
                If iPauseFlag = 1 Then iCountXY8 = 1
                If iPauseFlag = 0 Then iPauseFlag = 1 Else iPauseFlag = 0
                Beep()
                DSDigPause()
                iSearchNum = 0
                iSearchVar1 = 0
                iSearchVar2 = 0
                iSearchVar3 = 0
                iSearchVar5 = 0
                LabelXYMessageOther.Visible = False
            End If

            '*********************************
            'CHECK FOR OVERLAPPING LINES OPTION
            '"Check for Overlapping Lines" scan option
            If iXYScanModeValue = 2 And iXYMultiLine = 3 And iSearchVar3 = 2 Then

                ' sTemp6 is read as the slope after DSDigAutoOverlapSlope. The jump equals the X
                ' distance from iSearchX2 times 2, 4 or 6, and the flatter the slope, the larger
                ' the factor. For example, X 120, iSearchX2 115 and slope 0.5 give 4*5 = 20.
                DSDigAutoOverlapSlope()

                If Abs(sTemp6) >= 0.95 Then
                    iSearchVar3 = 2 * (iXA + iTXA - iSearchX2)
                End If

                If Abs(sTemp6) < 0.95 And Abs(sTemp6) >= 0.3 Then
                    iSearchVar3 = 4 * (iXA + iTXA - iSearchX2)
                End If

                If Abs(sTemp6) < 0.3 Then
                    iSearchVar3 = 6 * (iXA + iTXA - iSearchX2)
                End If

                ' The jump is capped at 3 line thicknesses and at 3 data-line thicknesses. A
                ' thickness of 3 would cut 20 down to 9.
                If iLineThickness > 0 And iSearchVar3 > 3 * iLineThickness Then iSearchVar3 = 3 * iLineThickness

                If iDataLineThickness > 0 And iSearchVar3 > 3 * iDataLineThickness Then iSearchVar3 = 3 * iDataLineThickness

                'X
                If iXYLineDirection = 1 Then
                    ' Direction 1 adds the jump plus one line thickness. Direction 2 adds the jump
                    ' minus one thickness.
                    iTXA = iTXA + iSearchVar3 + iLineThickness
                    If iXYSpeed <> 0 Then IMRange()
                End If
                If iXYLineDirection = 2 Then
                    iTXA = iTXA + iSearchVar3 - iLineThickness
                    If iXYSpeed <> 0 Then IMRange()
                End If
                'Check for end of crop 
                If iXYLineDirection = 1 Then
                    ' Passing the crop end sets iLocalExit, so the loop exits at the iLocalExit
                    ' check in this same pass.
                    If iXA + iTXA > iXPosEnd2 Then iLocalExit = 1
                End If
                If iXYLineDirection = 2 Then
                    If iXA + iTXA < iXPosEnd1 Then iLocalExit = 1
                End If
                'Y
                iTYA = iSearchY2 - iYA
                ' Y is projected from iSearchY2 along the slope, with a multiplier of 1, 1.5 or 3.
                ' For example, iSearchY2 200 and iYA 190 give 10. An X offset of 20 at slope 0.5
                ' then adds CInt(20*0.5*1.5) = 15, for a total of 25.
                If Abs(sTemp6) >= 0.95 Then
                    iTYA = iTYA + CInt((iXA + iTXA - iSearchX2) * sTemp6 * 1.0!)
                End If
                If Abs(sTemp6) < 0.95 And Abs(sTemp6) >= 0.3 Then
                    iTYA = iTYA + CInt((iXA + iTXA - iSearchX2) * sTemp6 * 1.5)
                End If
                If Abs(sTemp6) < 0.3 Then
                    iTYA = iTYA + CInt((iXA + iTXA - iSearchX2) * sTemp6 * 3.0!)
                End If
                ' The offsets are folded into the base position and cleared, and the view is moved
                ' to the new point.
                iXA = iXA + iTXA
                iYA = iYA + iTYA
                iTXA = 0
                iTYA = 0
                'imagemanipulation
                imVX = iXA + iTXA
                imVY = iYA + iTYA
                If iXYSpeed <> 0 Then IMRange()
                IMView()
                ' The search state is cleared so the search after the jump starts over.
                iSearchNum = 0
                iSearchVar1 = 0
                iSearchVar2 = 0
                iSearchVar3 = 0
            End If 'Check for Overlapping Lines
            '*********************************

            If iXYNum >= iXYMaxNum Then
                ' This check runs before each search, so no point is added past iXYMaxNum.
                MessageBox.Show("Data Memory Full: Maximum number of digitized data points is " & iXYMaxNum & "." & vbNewLine & vbNewLine & "Save and Clear Current data from the Options Menu to continue digitizing.", "Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Do
            End If

            If iLocalExit = 1 Then Exit Do

            ' Modes 3 and 6 skip this crop-end stop. Mode 3 handles its crop ends with the
            ' reversal logic below.
            If iXYScanModeValue <> 3 And iXYScanModeValue <> 6 Then
                If iXYLineDirection = 1 Then
                    If iXA + iTXA > iXPosEnd2 Then Exit Do
                End If
                If iXYLineDirection = 2 Then
                    If iXA + iTXA < iXPosEnd1 Then Exit Do
                End If
            End If

            ' Mode 3 sweeps to the crop end, then reverses direction, swaps line side and sets
            ' iCountXY3 to 1. When it travels back past iXPosBegin, it reverses again and exits.
            ' For example, direction 1 and side 1 past iXPosEnd2 become direction 2 and side 2,
            ' and later going below iXPosBegin gives direction 1, side 1 and exit. The iCountXY3 =
            ' 1 checks come first, so a reversal cannot exit in the same pass.
            If iXYScanModeValue = 3 Then
                If iCountXY3 = 1 And iXYLineDirection = 1 And iXYLineSide = 1 Then
                    If iXA + iTXA > iXPosBegin Then
                        iXYLineDirection = 2
                        iXYLineSide = 2
                        XYMenuCheck()
                        Exit Do
                    End If
                End If
                If iCountXY3 = 1 And iXYLineDirection = 1 And iXYLineSide = 2 Then
                    If iXA + iTXA > iXPosBegin Then
                        iXYLineDirection = 2
                        iXYLineSide = 1
                        XYMenuCheck()
                        Exit Do
                    End If
                End If
                If iCountXY3 = 1 And iXYLineDirection = 2 And iXYLineSide = 1 Then
                    If iXA + iTXA < iXPosBegin Then
                        iXYLineDirection = 1
                        iXYLineSide = 2
                        XYMenuCheck()
                        Exit Do
                    End If
                End If
                If iCountXY3 = 1 And iXYLineDirection = 2 And iXYLineSide = 2 Then
                    If iXA + iTXA < iXPosBegin Then
                        iXYLineDirection = 1
                        iXYLineSide = 1
                        XYMenuCheck()
                        Exit Do
                    End If
                End If
                If iCountXY3 = 0 And iXYLineDirection = 1 And iXYLineSide = 1 Then
                    If iXA + iTXA > iXPosEnd2 Then
                        iXYLineDirection = 2
                        iXYLineSide = 2
                        XYMenuCheck()
                        iCountXY3 = 1
                    End If
                End If
                If iCountXY3 = 0 And iXYLineDirection = 1 And iXYLineSide = 2 Then
                    If iXA + iTXA > iXPosEnd2 Then
                        iXYLineDirection = 2
                        iXYLineSide = 1
                        XYMenuCheck()
                        iCountXY3 = 1
                    End If
                End If
                If iCountXY3 = 0 And iXYLineDirection = 2 And iXYLineSide = 1 Then
                    If iXA + iTXA < iXPosEnd1 Then
                        iXYLineDirection = 1
                        iXYLineSide = 2
                        XYMenuCheck()
                        iCountXY3 = 1
                    End If
                End If
                If iCountXY3 = 0 And iXYLineDirection = 2 And iXYLineSide = 2 Then
                    If iXA + iTXA < iXPosEnd1 Then
                        iXYLineDirection = 1
                        iXYLineSide = 1
                        XYMenuCheck()
                        iCountXY3 = 1
                    End If
                End If
            End If

            'Pause for "Cyclic Reversing" Scan Option
            If iXYCyclicReverse = 2 And iCountXY3 = 1 And iSearchVar5 = 0 Then
                ' Setting iSearchVar5 to 99 keeps the iSearchVar5 = 0 test false on later passes
                ' unless another pause branch sets it back to 0.
                iSearchVar5 = 2
                If iPauseFlag = 1 Then iCountXY8 = 1
                If iPauseFlag = 0 Then iPauseFlag = 1 Else iPauseFlag = 0
                Beep()
                DSDigPause()
                iSearchVar5 = 99 'need to set a new value else it doesn't work.
                LabelXYMessageOther.Visible = False
            End If

            If iXYScanModeType = 1 Then 'Auto Digitizing
                ' This check runs after any mode 3 reversal, so it uses the direction that was
                ' just updated. Mode 6 has no crop-end stop here.
                If iXYScanModeValue <> 6 Then
                    If iXYLineDirection = 1 Then
                        If iXA + iTXA > iXPosEnd2 Then Exit Do
                    End If
                    If iXYLineDirection = 2 Then
                        If iXA + iTXA < iXPosEnd1 Then Exit Do
                    End If
                End If
            End If

            ' The search scratch values are reset before each DSDigSearchAuto call. iDFL then
            ' selects a step-down search (1) or a step-up search (2). It is cleared before that
            ' search runs so the follow-up is not repeated.
            iDumCTT = 0
            iDumCTN = 5
            iDumY = 0
            iCountXY1 = 0
            DSDigSearchAuto()
            If iDFL = 1 Then
                iDFL = 0
                DSDigSearchDownStep()
            End If 'find first black pixel in stepdown mode
            If iDFL = 2 Then
                iDFL = 0
                DSDigSearchUpStep()
            End If 'find first black pixel in stepup mode

        Loop 'Digitizing Loop

        ' Once the loop ends, the run counters are cleared and the crosshair lines are shown at
        ' the final position.
        iCountXY5 = 0
        iCountXY4 = 0

        LinepbXYPBVert.Visible = True
        LinepbXYPBHoriz.Visible = True

        imVX = iXA + iTXA
        imVY = iYA + iTYA

        PBShowCrosshair()

        PanelXYCurrentValues.Visible = False

        XYMenuCheck()

        Exit Sub
PROC_ERR:
        ' cLocation names this routine for GeneralErrorHandler. Execution does not resume inside
        ' the loop.
        cLocation = "formXY: DSDigAuto"
        GeneralErrorHandler()
    End Sub
#End Region
End Class
