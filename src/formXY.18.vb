' Automatic digitizing routines that move a probe position across the image, test pixels with
' IMGetPixel3 and turn hits into stored data points. Each probe position is a base (iXA, iYA) plus
' a travel offset (iTXA, iTYA). The routines change the offset, call IMRange when iXYSpeed is
' nonzero, and read the sum as the pixel being tested. DSDigSearchUpStep takes one x step and
' climbs in y to the next hit. DSDigSearchMid and DSDigAutoOverlap then measure the run of hit
' pixels from that spot. DSDigRaster picks a starting corner and repeatedly calls the raster
' searchers, and the shared iLocalExit flag is how a search stops an outer loop.
Imports System.Math

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

#Region "hee"

   'local variables


    'flags

#End Region

    ''' <summary>
    ''' Steps the probe one iXYResolution in x (direction 1 adds, direction 2 subtracts), then
    ''' climbs one pixel at a time until IMGetPixel3 reports a hit within an upper limit. If the
    ''' step passes iXPosEnd2 or iXPosEnd1 it sets iLocalExit = 1 and returns, but scan mode 6 skips
    ''' that x end check.
    ''' </summary>
    Private Sub DSDigSearchUpStep()
        On Error GoTo ErrorHandler

        'upstep search (Up direction, or Left direction)
        If iXYSpeed <> 0 Then
            If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Lower Limit/No Data/Bypass/X Step >>>" Then
                LabelXYCurrentStatus.Text = ">>> Lower Limit/No Data/Bypass/X Step >>>"
            End If
            If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Lower Limit/No Data/Bypass/X Step <<<" Then
                LabelXYCurrentStatus.Text = "<<< Lower Limit/No Data/Bypass/X Step <<<"
            End If
        End If

        ' In scan mode 6, the first arrival here (iVSDum2 = 0) reverses both line direction and
        ' line side. Setting iVSDum2 = 1 stops the flip from repeating on later calls, unless
        ' dashed method 2 is active.
        If iXYScanModeValue = 6 And (iVSDum2 = 0 Or iXYDashedMethod = 2) Then
            If iXYLineDirection = 1 Then iXYLineDirection = 2 Else iXYLineDirection = 1
            If iXYLineSide = 1 Then iXYLineSide = 2 Else iXYLineSide = 1
            iVSDum2 = 1
            If iXYSpeed <> 0 Then
                Beep()
                If iXYLineDirection = 1 And LabelXYCurrentStatus.Text <> ">>> Contour Lower Limit... Dir/Side Changed >>>" Then
                    LabelXYCurrentStatus.Text = ">>> Contour Lower Limit... Dir/Side Changed >>>"
                End If
                If iXYLineDirection = 2 And LabelXYCurrentStatus.Text <> "<<< Contour Lower Limit... Dir/Side Changed <<<" Then
                    LabelXYCurrentStatus.Text = "<<< Contour Lower Limit... Dir/Side Changed <<<"
                End If
                XYMenuCheck()
            End If
            ' With dashed method 2, the probe returns to the saved x in iXAOld with zero offsets
            ' and the view is redrawn. iPauseFlag is toggled before DSDigPause is called.
            ' iSearchVar5 is 3 only around that pause and is cleared after it.
            If iXYDashedMethod = 2 Then
                iSearchVar5 = 3
                iXA = iXAOld
                iYA = iYA
                iTXA = 0
                iTYA = 0
                imVX = iXA + iTXA
                imVY = iYA + iTYA
                IMView2()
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

        ' The x step comes before the end check, so the check sees the new position. Example: iXA
        ' = 100, iTXA = 0, resolution 5 and iXPosEnd2 = 104 give 105 > 104 in direction 1, so the
        ' search exits.
        If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
        If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution
        If iXYSpeed <> 0 Then IMRange()
        If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
            iLocalExit = 1
            Exit Sub
        End If
        If iXYScanModeType = 1 Then PBShowCrosshair3()

        ' Each pass lowers iTYA by one pixel. DoEvents keeps the form responsive and lets
        ' iLocalExit be set while the loop runs.
        Do
            Application.DoEvents()
            If iLocalExit = 1 Then Exit Sub

            iTYA = iTYA - 1
            If iXYSpeed <> 0 Then IMRange()

            'upstep search
            If iYA + iTYA < iYPosULim + 1 Or iYA + iTYA < iYPosULimDashed + 1 Then
                DSDigSearchDownStep()
            End If
            If (iXYScanModeValue <> 6 And iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYScanModeValue <> 6 And iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
                iLocalExit = 1
                Exit Sub
            End If
            DSDigPixelTest()
            ' The climb ends only on a hit at or below at least one of the two upper limits; a hit
            ' above both keeps it going.
            If IMGetPixel3() And (iYA + iTYA >= iYPosULim + 1 Or iYA + iTYA >= iYPosULimDashed + 1) Then Exit Sub
        Loop

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigSearchUpStep"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Measures the run of hit pixels from the current probe, walking +1 in y for side 1 or -1 for
    ''' side 2 until IMGetPixel3 fails, and sets iYATemp from the run's two ends. The probe is then
    ''' put back at its start. Depending on bSearchFlag, it keeps the saved base and offset, or
    ''' folds them into iYA with zero offset and refreshes the view.
    ''' </summary>
    Private Sub DSDigSearchMid()
        On Error GoTo ErrorHandler
        Dim iYAPosTop As Integer
        Dim iTYAPosTop As Integer

        'store positions
        'save original position
        iYAPosTop = iYA
        iTYAPosTop = iTYA

        bSearchFlag = False

       ' The test comes after the step, so at least one step is taken even when the start pixel is
       ' not a hit.
       Do
            If iXYLineSide = 1 Then iTYA = iTYA + 1
            If iXYLineSide = 2 Then iTYA = iTYA - 1
            If iXYSpeed <> 0 Then IMRange()
        Loop While IMGetPixel3()

        If iXYPointMethod = 2 Then
            ' Point method 2 keeps whichever end is nearer iYPosDivider (the start end on a tie),
            ' moves it iLineThickness away from the divider and sets the side to match. Example:
            ' divider 200, ends 190 and 196, thickness 2: 196 is nearer and at or below 200, so
            ' iYATemp = 198 and the side becomes 1.
            If Math.Abs(iYAPosTop + iTYAPosTop - iYPosDivider) >= Math.Abs(iYA + iTYA - iYPosDivider) Then
                iYATemp = iYAPosTop + iTYAPosTop
            End If
            If Math.Abs(iYAPosTop + iTYAPosTop - iYPosDivider) < Math.Abs(iYA + iTYA - iYPosDivider) Then
                iYATemp = iYA + iTYA
            End If
            'check to see if it is on correct side of divider
            If iYATemp <= iYPosDivider Then
                iYATemp = iYATemp + iLineThickness
                ' XYMenuCheck runs only when the side actually changes.
                If iXYLineSide <> 1 Then
                    iXYLineSide = 1
                    XYMenuCheck()
                End If
            ElseIf iYATemp > iYPosDivider Then
                iYATemp = iYATemp - iLineThickness
                If iXYLineSide <> 2 Then
                    iXYLineSide = 2
                    XYMenuCheck()
                End If
            End If
        End If
        If iXYPointMethod = 3 Then
            'find exact mid point
            iYATemp = (iYA + iTYA + (iYAPosTop + iTYAPosTop)) / 2
        End If

        'reset to original view
        If Not bSearchFlag Then
            iYA = iYAPosTop
            iTYA = iTYAPosTop
        End If
        If bSearchFlag Then
            iYA = iYAPosTop + iTYAPosTop
            iTYA = 0
            IMView()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigSearchMid"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Measures the hit run the same way as DSDigSearchMid and stores its length in iSearchVar2.
    ''' The previous length moves to iSearchVar1 unless iSearchVar3 is 1. In the auto-resolution
    ''' line modes, a ratio between the two lengths outside 1/1.5 to 1.5 is flagged through
    ''' iSearchVar3.
    ''' </summary>
    Private Sub DSDigAutoOverlap()
        On Error GoTo ErrorHandler
        Dim iYAPosTop As Integer
        Dim iTYAPosTop As Integer

        'store positions
        'save original position
        iYAPosTop = iYA
        iTYAPosTop = iTYA
        Do
            If iXYLineSide = 1 Then iTYA = iTYA + 1
            If iXYLineSide = 2 Then iTYA = iTYA - 1
            If iXYSpeed <> 0 Then IMRange()
        Loop While IMGetPixel3()

        ' While iSearchVar3 = 1 the previous length stays frozen, so new runs are compared with
        ' the last length measured before the jump.
        If iSearchVar3 <> 1 Then iSearchVar1 = iSearchVar2
        iSearchVar2 = Abs(iYA + iTYA - (iYAPosTop + iTYAPosTop))

        'reset to original view
        If bSearchFlag = False Then
            iYA = iYAPosTop
            iTYA = iTYAPosTop
        End If
        If bSearchFlag Then
            iYA = iYAPosTop + iTYAPosTop
            iTYA = 0
            IMView()
        End If

        If iXYMultiLine = 2 Then 'auto resolution (line mode)
            If iSearchNum > 0 And iSearchVar1 > 0 Then
                ' Example: a previous run of 10 and a current run of 16 give 1.6 > 1.5, so
                ' iSearchVar3 = 1. A current run of 7 gives 0.7, which is above 1/1.5 (about
                ' 0.667) and passes.
                If iSearchVar2 / iSearchVar1 > 1.5 Or iSearchVar2 / iSearchVar1 < 1 / 1.5 Then
                    iSearchVar3 = 1
                End If
            End If
        End If
        ' Mode 3 also takes an extra x step on each out-of-ratio run and exits with iLocalExit = 1
        ' if that step leaves the x range; this check has no scan-mode-6 exemption. Once the ratio
        ' is back in range while iSearchVar3 = 1, iSearchVar3 becomes 2.
        If iXYMultiLine = 3 Then  'auto resolution (line mode with warning)
            If iSearchNum > 0 And iSearchVar1 > 0 Then
                If iSearchVar2 / iSearchVar1 > 1.5 Or iSearchVar2 / iSearchVar1 < 1 / 1.5 Then
                    iSearchVar3 = 1
                    If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
                    If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution
                    If iXYSpeed <> 0 Then IMRange()
                    If (iXYLineDirection = 1 And iXA + iTXA > iXPosEnd2) Or (iXYLineDirection = 2 And iXA + iTXA < iXPosEnd1) Then
                        iLocalExit = 1
                        Exit Sub
                    End If
                End If
                If iSearchVar3 = 1 And (iSearchVar2 / iSearchVar1 <= 1.5 And iSearchVar2 / iSearchVar1 >= 1 / 1.5) Then
                    iSearchVar3 = 2
                End If
            End If
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigAutoOverlap"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Converts the stored points at iXYNum - 4 and iXYNum - 1 into panel pixel coordinates. It
    ''' keeps the first point's pixels in sTemp4 and sTemp5 and stores the pixel slope dy/dx between
    ''' the two points in sTemp6. Nothing is computed while iSearchNum is below 5.
    ''' </summary>
    Private Sub DSDigAutoOverlapSlope()
        On Error GoTo ErrorHandler
        Dim sXTT1 As Single
        Dim sYTT1 As Single
        Dim sXVall As Single
        Dim sYVall As Single
        Dim sXPosTick As Single
        Dim sYPosTick As Single

        DSSetDrawVariables()
        If iSearchNum < 5 Then Exit Sub

        'calculate the vertical slope of close points on graph (for deletion method)
        sTemp4 = 0
        sTemp5 = 0
        sTemp6 = 0

        'first point
        sXVall = sXValXminTemp
        sYVall = sYValYminTemp
        sXTT1 = sXTT(iXYNum - 4)
        sYTT1 = sYTT(iXYNum - 4)
        ' On log scales, both the data value and the axis minimum are converted to natural logs
        ' before the linear mapping. Scale type 2 logs y, 3 logs x, and 4 logs both.
        If iXYScaleType = 2 Or iXYScaleType = 4 Then
            sYTT1 = CSng(Math.Log(sYTT1))
            sYVall = CSng(Math.Log(sYVall))
        End If
        If iXYScaleType = 3 Or iXYScaleType = 4 Then
            sXTT1 = CSng(Math.Log(sXTT1))
            sXVall = CSng(Math.Log(sXVall))
        End If
        ' A zero axis angle uses the direct mapping. Otherwise the rotated-axis formula solves for
        ' pixel x first and then derives pixel y from it.
        If sThetaRadians = 0 Then
            sXPosTick = ((sXTT1 - sXVall) / sFactorX * sCosTheta) + iXPosXmin
            sYPosTick = ((sYTT1 - sYVall) / sFactorY) + iYPosXmin + sQCal
        Else  'regular coordinates
            sXPosTick = (((sXTT1 - sXVall) / (sFactorX * sSinTheta)) - ((sYTT1 - sYVall) / (sCosTheta * sFactorY)) + (iXPosXmin / (sCosTheta * sSinTheta)) - sQCal) * sCosTheta * sSinTheta
            sYPosTick = (sXTT1 - sXVall) / (sFactorX * sSinTheta) + iYPosXmin + (sXPosTick * sTanTheta) - (iXPosXmin * sTanTheta) - (sXPosTick / (sCosTheta * sSinTheta)) + (iXPosXmin / (sCosTheta * sSinTheta))
        End If
        ' When the panel and image sizes differ, the pixel is scaled by panel/image and truncated
        ' before iShiftPixelX is added. Example: x 300 in a 600-wide image on a 400-wide panel
        ' gives 200.
        If iPanelWidth = iImageWidth Then
            iDrawPointX1 = CInt(sXPosTick) + iShiftPixelX
        Else
            iDrawPointX1 = CInt(Int(sXPosTick / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If
        If iPanelHeight = iImageHeight Then
            iDrawPointY1 = CInt(sYPosTick) + iShiftPixelY
        Else
            iDrawPointY1 = CInt(Int(sYPosTick / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If
        sTemp4 = iDrawPointX1
        sTemp5 = iDrawPointY1

        'second point
        sXVall = sXValXminTemp
        sYVall = sYValYminTemp
        sXTT1 = sXTT(iXYNum - 1)
        sYTT1 = sYTT(iXYNum - 1)
        If iXYScaleType = 2 Or iXYScaleType = 4 Then
            sYTT1 = CSng(Math.Log(sYTT1))
            sYVall = CSng(Math.Log(sYVall))
        End If
        If iXYScaleType = 3 Or iXYScaleType = 4 Then
            sXTT1 = CSng(Math.Log(sXTT1))
            sXVall = CSng(Math.Log(sXVall))
        End If
        If sThetaRadians = 0 Then
            sXPosTick = ((sXTT1 - sXVall) / sFactorX * sCosTheta) + iXPosXmin
            sYPosTick = ((sYTT1 - sYVall) / sFactorY) + iYPosXmin + sQCal
        Else  'regular coordinates
            sXPosTick = (((sXTT1 - sXVall) / (sFactorX * sSinTheta)) - ((sYTT1 - sYVall) / (sCosTheta * sFactorY)) + (iXPosXmin / (sCosTheta * sSinTheta)) - sQCal) * sCosTheta * sSinTheta
            sYPosTick = (sXTT1 - sXVall) / (sFactorX * sSinTheta) + iYPosXmin + (sXPosTick * sTanTheta) - (iXPosXmin * sTanTheta) - (sXPosTick / (sCosTheta * sSinTheta)) + (iXPosXmin / (sCosTheta * sSinTheta))
        End If
        If iPanelWidth = iImageWidth Then
            iDrawPointX1 = CInt(sXPosTick) + iShiftPixelX
        Else
            iDrawPointX1 = CInt(Int(sXPosTick / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If
        If iPanelHeight = iImageHeight Then
            iDrawPointY1 = CInt(sYPosTick) + iShiftPixelY
        Else
            iDrawPointY1 = CInt(Int(sYPosTick / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        sTemp6 = (iDrawPointY1 - sTemp5) / (iDrawPointX1 - sTemp4)

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigAutoOverlapSlope"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Scans the box between the lower-left and upper-right corner positions column by column,
    ''' starting at the corner chosen by line direction and side. Each pass calls the standard or
    ''' symbol raster search. The loop stops on full data memory, on iLocalExit, or once the x
    ''' offset passes the far edge of the box.
    ''' </summary>
    Private Sub DSDigRaster()
        On Error GoTo ErrorHandler

        iCountXY5 = 1
        iCountXY4 = 1
        iSearchVar6 = 0
        ' A symbol's pixels fit the raster box; one bounding box is kept per digitized point.
        ReDim iRasterX((Math.Abs(iXPosURight - iXPosLLeft) + 1) * (Math.Abs(iYPosLLeft - iYPosURight) + 1))
        ReDim iRasterY(UBound(iRasterX))
        ReDim iRasterL1(iXYMaxNum + 1), iRasterL2(iXYMaxNum + 1), iRasterL3(iXYMaxNum + 1), iRasterL4(iXYMaxNum + 1)

        'disable edit menu
        mnuXYDelete.Enabled = False
        tbrXYDeletePoint.Enabled = False

       'set up panel values
        PanelXYCurrentValues.Visible = True
        PanelXYCurrentValues.BringToFront()
        PBLocateEraser()

        'set up initial conditions
        iXYNumOld = iXYNum

        'set initial corner
        If iXYLineDirection = 1 And iXYLineSide = 1 Then
            iXA = iXPosLLeft
            iYA = iYPosLLeft
        End If
        If iXYLineDirection = 1 And iXYLineSide = 2 Then
            iXA = iXPosLLeft
            iYA = iYPosURight
        End If
        If iXYLineDirection = 2 And iXYLineSide = 1 Then
            iXA = iXPosURight
            iYA = iYPosLLeft
        End If
        If iXYLineDirection = 2 And iXYLineSide = 2 Then
            iXA = iXPosURight
            iYA = iYPosURight
        End If

        iPup = 0

        If cDigMode = "D" Then iSearchVar7 = 0

        'start a raster scan
        iTXA = 0
        iTYA = 0
        IMView()
        Do
            ' DSDigDelay is used only for speeds above 1; speeds 0 and 1 run without it.
            If iXYSpeed > 1 Then DSDigDelay()

            Application.DoEvents()
            ' Checked before each search, so DSDigSearchRaster, which adds one point per hit, is
            ' not called once iXYNum reaches iXYMaxNum.
            If iXYNum >= iXYMaxNum Then
                MessageBox.Show("Data Memory Full: " & vbCr & vbLf & vbCr & vbLf & "Maximum Number of Data Points = " & iXYMaxNum & vbCr & vbLf & vbCr & vbLf & "Save and Clear data from the Options Menu...", "Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Do
            End If
            If iLocalExit = 1 Then Exit Do
            If iXYLineDirection = 1 And iXA + iTXA > iXPosURight Then Exit Do
            If iXYLineDirection = 2 And iXA + iTXA < iXPosLLeft Then Exit Do

            If iXYScanModeValue = 7 Then 'standard raster scan
                DSDigSearchRaster()
            End If
            If iXYScanModeValue = 8 Then 'symbol raster scan
                DSDigSearchRasterSymbol() 'iRasterT1 returned value
            End If
            ' When the symbol search returns iRasterT1 = 2, iPauseFlag is toggled and DSDigPause
            ' is called, the same toggle used in DSDigSearchUpStep.
            If iXYScanModeValue = 8 And iRasterT1 = 2 Then  'pause
                If iPauseFlag = 1 Then iCountXY8 = 1
                If iPauseFlag = 0 Then
                    iPauseFlag = 1
                Else
                    iPauseFlag = 0
                End If
                DSDigPause()
                iVSDum = 0
            End If
        Loop

        ' After the scan, the counters are cleared and the crosshair lines are shown at the final
        ' probe position.
        iCountXY5 = 0
        iCountXY4 = 0
        LinepbXYPBVert.Visible = True
        LinepbXYPBHoriz.Visible = True
        imVX = iXA + iTXA
        imVY = iYA + iTYA
        PBShowCrosshair()

        'reset panel values
        PanelXYCurrentValues.Visible = False


        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigRaster"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Moves the probe in y by iXYResolution until IMGetPixel3 reports a hit. Whenever y passes the
    ''' far edge of the box, it wraps to the start edge and steps one resolution in x. It then
    ''' converts the hit pixel to data values and appends it as a new point.
    ''' </summary>
    Private Sub DSDigSearchRaster()
        On Error GoTo ErrorHandler

        If iXYSpeed <> 0 And LabelXYCurrentStatus.Text <> "Standard Raster Scan" Then
            LabelXYCurrentStatus.Text = "Standard Raster Scan"
        End If
        ' In turbo mode, the current-value labels are set to Turbo once and are not refreshed per
        ' point.
        If iXYSpeed = 0 And LabelXYCurrentStatus.Text <> "Standard Raster Scan (Turbo)" Then
            LabelXYCurrentStatus.Text = "Standard Raster Scan (Turbo)"
            LabelXYCurrentN.Text = "Turbo"
            LabelXYCurrentX.Text = "Turbo"
            LabelXYCurrentY.Text = "Turbo"
        End If

        'search left
        iCountXY6 = 0

        Application.DoEvents()

        'search left (up)
       Do
            If iLocalExit = 1 Then Exit Sub

            If iXYLineSide = 1 Then iTYA = iTYA - iXYResolution
            If iXYLineSide = 2 Then iTYA = iTYA + iXYResolution
            If iXYSpeed <> 0 Then IMRange()

            ' Example: side 1, iYPosURight = 50, iYPosLLeft = 300 and resolution 5. At y 52 the
            ' next step gives 47 < 50, so y resets to 300 and x moves one resolution.
            If (iXYLineSide = 1 And iYA + iTYA < iYPosURight) Or (iXYLineSide = 2 And iYA + iTYA > iYPosLLeft) Then
                If iXYLineSide = 1 Then iTYA = iYPosLLeft - iYA
                If iXYLineSide = 2 Then iTYA = iYPosURight - iYA
                If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
                If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution
                If iXYSpeed <> 0 Then IMRange()
            End If
            ' Leaving the box in x returns without storing a point, and DSDigRaster's own x check
            ' then ends the scan.
            If iXYLineDirection = 1 And iXA + iTXA > iXPosURight Then Exit Sub
            If iXYLineDirection = 2 And iXA + iTXA < iXPosLLeft Then Exit Sub
            DSDigPixelTest()
        Loop While Not IMGetPixel3()

        Application.DoEvents()

        'data point collection (raster scan)
        iYATemp = iYA + iTYA
        iXATemp = iXA + iTXA
        'delta values from center of xaxis
        iDeltaX = iXATemp - iXPosXmin
        iDeltaY = iYATemp - iYPosXmin

        'calculated intermediate values
        sACal = iDeltaX * sTanTheta
        sRCal = iDeltaY - sQCal - sACal

        'ttt values in ttt (data values)
        sXTTTemp = (sSinTheta * (sRCal + sQCal) + (iDeltaX / sCosTheta)) * sFactorX + sXValXmin
        sYTTTemp = (sRCal * sCosTheta * sFactorY) + sYValYmin

        ' On log scales the mapped values are natural-log units, so Exp returns them to data
        ' values, the inverse of the Log used in DSDigAutoOverlapSlope.
        If iXYScaleType = 2 Then sYTTTemp = CSng(Exp(sYTTTemp))
        If iXYScaleType = 3 Then sXTTTemp = CSng(Exp(sXTTTemp))
        If iXYScaleType = 4 Then
            sXTTTemp = CSng(Exp(sXTTTemp))
            sYTTTemp = CSng(Exp(sYTTTemp))
        End If

       ' The count is raised before storing, so points fill the arrays from index 1 upward.
       iXYNum = iXYNum + 1

        sXTT(iXYNum) = sXTTTemp
        sYTT(iXYNum) = sYTTTemp
        If iXYSpeed <> 0 Then
            PBShowCrosshair2()
            PBDrawPoint()
            DrawDataGridAdd()
        End If
        ' The save, clipboard, clear, adjust and exit commands are enabled only when the first
        ' point is stored, while bSavePrompt is set on every stored point.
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
        If iXYSpeed <> 0 Then
            LabelXYCurrentN.Text = iXYNum
            LabelXYCurrentX.Text = sXTT(iXYNum)
            LabelXYCurrentY.Text = sYTT(iXYNum)
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigSearchRaster"
        GeneralErrorHandler()
    End Sub

End Class
