' Captures data points for the XY digitizing form in two ways: a raster scan that finds solid
' symbols in the image and records each one's centroid, and a manual mode that polls for user
' input and records the crosshair position. Both turn pixel positions into data values with the
' same rotation-corrected calibration, then apply Math.Exp to one or both axes for log scales
' according to iXYScaleType. They share form-level state: the point arrays sXTT/sYTT indexed by
' iXYNum, the view origin iXA/iYA with offsets iTXA/iTYA, and iLocalExit, which every polling loop
' checks after DoEvents. DSDigManual keeps calling DSDigSearchManual until memory is full, an exit
' is requested, or iCountXY8 is set.
Option Strict Off
Option Explicit On

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds one symbol per call. It scans columns from the current offset, follows the symbol
    ''' column by column to find its vertical extent, and adds the centroid of every set pixel it
    ''' collected as a new point. iRasterT1 reads 0 outside a symbol and 1 while tracing one. It is
    ''' left at 2 when the symbol runs past the vertical scan limit and the call aborts.
    ''' </summary>
    Private Sub DSDigSearchRasterSymbol()
        On Error GoTo PROC_ERR

        Dim i3, i1, i2 As Integer
        Dim z1, z2, z3, z4 As Integer
        ' Resume position: the pixel just past the end of the first run found. If both values are
        ' nonzero, the view is moved there at the end so the next call continues from that point.
        Dim TDXAVB, TDYAVB As Integer
        Dim z9 As Integer
        Dim z10, z11, z12, z13, z14 As Integer
        Dim bFlagZ As Boolean

        TDXAVB = 0
        TDYAVB = 0
        If iXYSpeed <> 0 And LabelXYCurrentStatus.Text <> "Symbol Raster Scan" Then
            LabelXYCurrentStatus.Text = "Symbol Raster Scan"
        End If
        ' Turbo (iXYSpeed = 0) skips IMRange, drawing and per-point label updates, so the value
        ' labels just read "Turbo".
        If iXYSpeed = 0 And LabelXYCurrentStatus.Text <> "Symbol Raster Scan (Turbo)" Then
            LabelXYCurrentStatus.Text = "Symbol Raster Scan (Turbo)"
            LabelXYCurrentN.Text = "Turbo"
            LabelXYCurrentX.Text = "Turbo"
            LabelXYCurrentY.Text = "Turbo"
        End If

        iCountXY6 = 0
        iRasterT1 = 0
        iRasterT2 = 0

        Do
            System.Windows.Forms.Application.DoEvents()

            If iLocalExit = 1 Then Exit Sub

            ' Side 1 scans toward smaller Y and side 2 toward larger Y. The step comes before the
            ' pixel test, so the first pixel tested is one resolution step past the starting
            ' offset.
            If iXYLineSide = 1 Then iTYA = iTYA - iXYResolution
            If iXYLineSide = 2 Then iTYA = iTYA + iXYResolution

            If iXYSpeed <> 0 Then IMRange()

            If (iXYLineSide = 1 And iYA + iTYA < iYPosURight) Or _
                (iXYLineSide = 2 And iYA + iTYA > iYPosLLeft) Then

                ' A column ending while a symbol is open means the symbol touches the limit, so it
                ' is abandoned rather than split across a wrap.
                If iRasterT1 = 1 Then
                    System.Windows.Forms.MessageBox.Show("The current Symbol extends beyond the Upper/Lower Raster Scan limit." + vbCrLf + vbCrLf + "Current Symbol Aborted.", "Raster Symbol Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iRasterT1 = 2
                    Exit Sub
                Else
                    ' With no open symbol, the scan wraps to the opposite Y limit and moves one
                    ' column along iXYLineDirection.
                    If iXYLineSide = 1 Then iTYA = iYPosLLeft - iYA
                    If iXYLineSide = 2 Then iTYA = iYPosURight - iYA

                    If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
                    If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution

                    If iXYSpeed <> 0 Then IMRange()

                End If

            End If

            ' Running past the horizontal limit ends the scan without adding a point.
            If (iXYLineDirection = 1 And iXA + iTXA > iXPosURight) Or _
                (iXYLineDirection = 2 And iXA + iTXA < iXPosLLeft) Then
                Exit Sub

            End If
            DSDigPixelTest()

            ' Pixels inside the bounding box of any symbol already recorded (boxes 1 to
            ' iSearchVar6) are ignored, so the same symbol is not counted twice.
            bFlagZ = True
            If iSearchVar6 > 0 Then
                For i1 = 1 To iSearchVar6
                    If iXA + iTXA >= iRasterL1(i1) And iXA + iTXA <= iRasterL2(i1) And iYA + iTYA >= iRasterL3(i1) And iYA + iTYA <= iRasterL4(i1) Then bFlagZ = False
                Next
            End If
            If IMGetPixel3() = True And bFlagZ = True Then
                ' The first hit of a symbol is remembered in z1/z2; z2 later anchors the upward
                ' extension in the next column.
                If iRasterT1 = 0 Then
                    z1 = iXA + iTXA
                    z2 = iYA + iTYA
                    iRasterT1 = 1
                End If
                iRasterT2 = iRasterT2 + 1
                iRasterX(iRasterT2) = iXA + iTXA
                iRasterY(iRasterT2) = iYA + iTYA
            End If
            ' The run has ended. z3/z4 are set one step back, to the last set pixel of the run.
            ' For example, on side 1 at Y=50 with resolution 2, z4 becomes 52.
            If iRasterT1 = 1 And IMGetPixel3() = False Then
                If iXYLineSide = 1 Then
                    z3 = iXA + iTXA
                    z4 = iYA + iTYA + iXYResolution
                End If
                If iXYLineSide = 2 Then
                    z3 = iXA + iTXA
                    z4 = iYA + iTYA - iXYResolution
                End If

                TDXAVB = z3
                TDYAVB = z4

                iRasterT1 = 0

                Exit Do
            End If

        Loop
' Moves to the next column and restarts at the upper end (z2) of the previous column's run.
LOOP2:
        iRasterT1 = 0
        iTYA = z2 - iYA
        If iXYLineDirection = 1 Then iTXA = iTXA + iXYResolution
        If iXYLineDirection = 2 Then iTXA = iTXA - iXYResolution
' Extends past z2, away from the scan direction, while pixels stay set. When a clear pixel is hit,
' z2 becomes the last set one, so z2 stays unchanged if the first step is already clear.
LOOP3:
        System.Windows.Forms.Application.DoEvents()

        If iLocalExit = 1 Then Exit Sub

        If iXYLineSide = 1 Then iTYA = iTYA + iXYResolution
        If iXYLineSide = 2 Then iTYA = iTYA - iXYResolution

        If iXYSpeed <> 0 Then IMRange()

        If (iXYLineSide = 1 And iYA + iTYA < iYPosURight) Or _
            (iXYLineSide = 2 And iYA + iTYA > iYPosLLeft) Then

            System.Windows.Forms.MessageBox.Show("The current Symbol extends beyond the Upper/Lower Raster Scan limit." + vbCrLf + vbCrLf + "Current Symbol Aborted.", "Raster Symbol Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iRasterT1 = 2
            Exit Sub
        End If

        DSDigPixelTest()
        If IMGetPixel3() = True Then
            GoTo LOOP3
        Else
            If IMGetPixel3() = False And iXYLineSide = 1 Then
                z1 = iXA + iTXA
                z2 = iYA + iTYA - iXYResolution
            End If
            If IMGetPixel3() = False And iXYLineSide = 2 Then
                z1 = iXA + iTXA
                z2 = iYA + iTYA + iXYResolution
            End If
            iTYA = z4 - iYA
        End If
' Likewise extends past z4 in the scan direction and ends with z4 at the last set pixel.
LOOP4:
        System.Windows.Forms.Application.DoEvents()

        If iLocalExit = 1 Then Exit Sub

        If iXYLineSide = 1 Then iTYA = iTYA - iXYResolution
        If iXYLineSide = 2 Then iTYA = iTYA + iXYResolution

        If iXYSpeed <> 0 Then IMRange()

        If (iXYLineSide = 1 And iYA + iTYA < iYPosURight) Or _
            (iXYLineSide = 2 And iYA + iTYA > iYPosLLeft) Then

            System.Windows.Forms.MessageBox.Show("The current Symbol extends beyond the Upper/Lower Raster Scan limit." + vbCrLf + vbCrLf + "Current Symbol Aborted.", "Raster Symbol Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iRasterT1 = 2
            Exit Sub
        End If

        DSDigPixelTest()
        If IMGetPixel3() = True Then
            GoTo LOOP4
        Else
            If IMGetPixel3() = False And iXYLineSide = 1 Then
                z3 = iXA + iTXA
                z4 = iYA + iTYA + iXYResolution
            End If
            If IMGetPixel3() = False And iXYLineSide = 2 Then
                z3 = iXA + iTXA
                z4 = iYA + iTYA - iXYResolution
            End If
        End If

        ' Starts one step before z4 because the loop below steps before it tests.
        If iXYLineSide = 1 Then iTYA = z4 - iYA - iXYResolution
        If iXYLineSide = 2 Then iTYA = z4 - iYA + iXYResolution

        ' Sweeps from z4 toward z2 one resolution step at a time, Abs(z4 - z2) \ iXYResolution + 1
        ' times, collecting every set pixel. If none is found, iRasterT1 stays 0 and the symbol is
        ' complete.
        For i3 = 1 To Math.Abs(z4 - z2) \ iXYResolution + 1
            If iLocalExit = 1 Then Exit Sub

            If iXYLineSide = 1 Then iTYA = iTYA + iXYResolution
            If iXYLineSide = 2 Then iTYA = iTYA - iXYResolution

            If iXYSpeed <> 0 Then IMRange()

            DSDigPixelTest()
            If IMGetPixel3() = True Then
                iRasterT1 = 1
                iRasterT2 = iRasterT2 + 1
                iRasterX(iRasterT2) = iXA + iTXA
                iRasterY(iRasterT2) = iYA + iTYA
            End If
        Next i3

        ' Any hit in this column keeps the symbol open, so tracing goes on in the next column.
        If iRasterT1 = 1 Then
            GoTo LOOP2
        End If
        ' iRasterT2 is at least 1 here, because the first loop only leaves through Exit Do after
        ' adding a point, so the average below never divides by zero. z11/z12 hold the minimum and
        ' maximum X, and z13/z14 the minimum and maximum Y.
        z9 = 0
        z10 = 0
        z11 = iRasterX(1)
        z12 = iRasterX(1)
        z13 = iRasterY(1)
        z14 = iRasterY(1)
        For i2 = 1 To iRasterT2
            z9 = z9 + iRasterX(i2)
            z10 = z10 + iRasterY(i2)
            If Not iRasterX(i2) > z11 Then z11 = iRasterX(i2)
            If Not iRasterX(i2) < z12 Then z12 = iRasterX(i2)
            If Not iRasterY(i2) > z13 Then z13 = iRasterY(i2)
            If Not iRasterY(i2) < z14 Then z14 = iRasterY(i2)
        Next i2
        ' CInt rounds half to even. For example, X values 10 and 11 give a sum of 21, 21/2 = 10.5,
        ' which rounds to 10.
        iTXA = CInt(z9 / iRasterT2) - iXA
        iTYA = CInt(z10 / iRasterT2) - iYA
        iYATemp = iYA + iTYA
        iXATemp = iXA + iTXA
        iDeltaX = iXATemp - iXPosXmin
        iDeltaY = iYATemp - iYPosXmin
        ' Pixel offsets from the calibration origin (iXPosXmin, iYPosXmin) are corrected for axis
        ' tilt with the stored sin/cos/tan of theta and the offset sQCal, then scaled by
        ' sFactorX/Y and shifted by the axis minimums.
        sACal = iDeltaX * sTanTheta         'Relative Y Correction
        sRCal = iDeltaY - sQCal - sACal         'Total Y Correction
        sXTTTemp = (sSinTheta * (sRCal + sQCal) + iDeltaX / sCosTheta) * sFactorX + sXValXmin
        sYTTTemp = sRCal * sCosTheta * sFactorY + sYValYmin
        ' Type 2 makes Y logarithmic, type 3 makes X logarithmic, and type 4 makes both, so the
        ' calibrated value is treated as a natural log and exponentiated.
        If iXYScaleType = 2 Then sYTTTemp = Math.Exp(CDbl(sYTTTemp))
        If iXYScaleType = 3 Then sXTTTemp = Math.Exp(CDbl(sXTTTemp))
        If iXYScaleType = 4 Then
            sXTTTemp = Math.Exp(CDbl(sXTTTemp))
            sYTTTemp = Math.Exp(CDbl(sYTTTemp))
        End If

        iXYNum = iXYNum + 1

        ' Stores the symbol's bounding box so later scans skip it through the check at the top of
        ' the loop.
        iSearchVar6 = iSearchVar6 + 1
        iRasterL1(iSearchVar6) = z11
        iRasterL2(iSearchVar6) = z12
        iRasterL3(iSearchVar6) = z13
        iRasterL4(iSearchVar6) = z14

        sXTT(iXYNum) = sXTTTemp
        sYTT(iXYNum) = sYTTTemp
        If iXYSpeed <> 0 Then
            PBShowCrosshair2()
            PBDrawPoint()

            DrawDataGridAdd()

        End If

        ' The first stored point enables the save, clear, adjust and exit-to-graphing commands.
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
            LabelXYCurrentN.Text = CStr(iXYNum)
            LabelXYCurrentX.Text = CStr(sXTT(iXYNum))
            LabelXYCurrentY.Text = CStr(sYTT(iXYNum))
        End If
        ' Zeroing the offsets after moving the origin makes the next scan start exactly at the
        ' resume pixel.
        If TDXAVB <> 0 And TDYAVB <> 0 Then
            iXA = TDXAVB
            iYA = TDYAVB
            iTXA = 0
            iTYA = 0
            IMView()
        End If

        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDigSearchRasterSymbol"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Puts the form into manual digitizing and polls until it ends. iCountXY5 stays 1 for the
    ''' whole loop and is cleared afterwards. The eraser is shown, and Shift is enabled except in
    ''' polar mode (scan type 5).
    ''' </summary>
    Private Sub DSDigManual()
        On Error GoTo PROC_ERR

        PBLocateEraser()

        ButtonXYErase.Visible = True
        If iXYScanModeType <> 5 Then tbrXYShift.Enabled = True

        iCountXY5 = 1

        iCountXY1 = 0
        iSelectPoint = 0
        iDeletePoint = 0
        iPup = 0
        ' Symbol-search method: the search box is 2*size+1 pixels. When the panel and image sizes
        ' differ, it is scaled to panel pixels. For example, size 5, image 1000 and panel 500 give
        ' 1 + CInt(10/1000*500) = 6.
        If iXYManualMethod = 3 Then
            If iPanelWidth = iImageWidth Then
                ShapeSymbolSearch.Width = 1 + (iXYManualSearchSize * 2)
            Else
                ShapeSymbolSearch.Width = 1 + CInt(CDbl(iXYManualSearchSize * 2) / CDbl(iImageWidth) * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                ShapeSymbolSearch.Height = 1 + (iXYManualSearchSize * 2)
            Else
                ShapeSymbolSearch.Height = 1 + CInt(CDbl(iXYManualSearchSize * 2) / CDbl(iImageHeight) * iPanelHeight)
            End If
            ShapeSymbolSearch.Visible = True
        End If
        PBShowCrosshair()
        ' When not resuming from a pause, the current point count is saved and the view starts at
        ' the calibration point (iXPosYmax, iYPosYmax).
        If iPauseFlag = 0 Then
            PanelXYMessageMain.Visible = False
            PanelXYCurrentValues.Visible = True
            PanelXYCurrentValues.BringToFront()
            PBLocateEraser()
            iXYNumOld = iXYNum
            iXA = iXPosYmax
            iYA = iYPosYmax
        End If
        If cDigMode = "D" Then iSearchVar7 = 0
        IMView()
        LinepbXYIMHoriz.Visible = True
        LinepbXYIMVert.Visible = True
        If Not LabelXYMessageOther.Visible Then
            LabelXYMessageOther.Text = "Manual Mode:" + vbCrLf + "Left Mouse or Keyboard Arrows to Move" + vbCrLf + "Right Mouse or Space Bar to Digitize Point"
            If ButtonXYAdd.Image Is ImageAddStop.Image Then _
                LabelXYMessageOther.Text = LabelXYMessageOther.Text + vbCrLf + "(Press Esc to Exit Manual Mode)"
            LabelXYMessageOther.Visible = True
        End If
        ' While the Add button shows the stop image, it takes the Erase button's place, Erase is
        ' hidden and Shift is disabled.
        If ButtonXYAdd.Image Is ImageAddStop.Image Then
            ButtonXYAdd.Parent = ButtonXYErase.Parent
            ButtonXYAdd.Location = ButtonXYErase.Location
            ButtonXYErase.Visible = False
            tbrXYShift.Enabled = False
        End If
        ' Focus goes to the main panel so arrow keys and the space bar reach it.
        PanelXYMain.Focus()

        Do
            ' Sleep plus DoEvents keeps the UI responsive while polling, without a tight busy
            ' loop.
            System.Threading.Thread.Sleep(1)
            System.Windows.Forms.Application.DoEvents()

            If Not iXYNum < iXYMaxNum Then
                System.Windows.Forms.MessageBox.Show("Data Memory Full: " + vbCrLf +
                    vbCrLf + "Maximum Number of Data Points = " +
                    CStr(iXYMaxNum) + vbCrLf +
                    vbCrLf + "Save and Clear data from the Options Menu...", "Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Do
            End If

            If iLocalExit = 1 Then Exit Do

            ' iCountXY8 is a one-shot stop request: it is cleared here as it is consumed.
            If iCountXY8 = 1 Then
                iCountXY8 = 0
                Exit Do
            End If
            DSDigSearchManual()

        Loop
        iCountXY5 = 0
        ' The message is hidden only if it is still the manual-mode text, so another message shown
        ' meanwhile stays visible.
        If Microsoft.VisualBasic.Left(LabelXYMessageOther.Text, 6) = "Manual" Then _
            LabelXYMessageOther.Visible = False

        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDigManual"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' One polling step of manual mode. It computes the data value under the crosshair (imVX, imVY)
    ''' and updates the value labels. Only when iSelectPoint is set does it store the value as a new
    ''' point and clear the request.
    ''' </summary>
    Private Sub DSDigSearchManual()
        On Error GoTo PROC_ERR

        System.Windows.Forms.Application.DoEvents()      'NECESSARY TO ALLOW USERS TO SELECT FROM MENU

        iDeleteFlag = 1         'FLAG FOR DELETING POINT ... SET IMMEDIATELY AFTER ENTERING DIGITIZE POINT MODE


        ' These labels show the values left by the previous pass; the current position is computed
        ' further down.
        If iXYScanModeType = 1 Or iXYScanModeType = 2 Or iXYScanModeType = 3 Or iXYScanModeType = 4 Then
            If LabelXYCurrentStatus.Text <> "Manual Mode" Then LabelXYCurrentStatus.Text = "Manual Mode"
            If LabelXYCurrentN.Text <> CStr(iXYNum) Then LabelXYCurrentN.Text = CStr(iXYNum)
            If LabelXYCurrentX.Text <> CStr(sXTTTemp) Then LabelXYCurrentX.Text = CStr(sXTTTemp)
            If LabelXYCurrentY.Text <> CStr(sYTTTemp) Then LabelXYCurrentY.Text = CStr(sYTTTemp)

        End If

        ' In polar mode, Cartesian values go into sPolarVar(9)/(10). After formSave.ConvertPolar,
        ' the labels read sPolarVar(11)/(12).
        If iXYScanModeType = 5 Then
            If LabelXYCurrentStatus.Text <> "Manual Mode - Polar Coordinates" Then LabelXYCurrentStatus.Text = "Manual Mode - Polar Coordinates"
            sPolarVar(9) = sXTTTemp
            sPolarVar(10) = sYTTTemp
            formSave.ConvertPolar()

            LabelXYCurrentN.Text = CStr(iXYNum)
            LabelXYCurrentX.Text = CStr(sPolarVar(11))
            LabelXYCurrentY.Text = CStr(sPolarVar(12))

        End If

        If iLocalExit = 1 Then
            iDeleteFlag = 0
            Exit Sub
        End If

        ' The crosshair position becomes the origin and is converted with the same calibration
        ' used by the raster scan.
        iXA = imVX
        iYA = imVY
        iDeltaX = iXA - iXPosXmin
        iDeltaY = iYA - iYPosXmin
        sACal = iDeltaX * sTanTheta         'Relative Y Correction
        sRCal = iDeltaY - sQCal - sACal         'Total Y Correction
        sXTTTemp = (sSinTheta * (sRCal + sQCal) + iDeltaX / sCosTheta) * sFactorX + sXValXmin
        sYTTTemp = sRCal * sCosTheta * sFactorY + sYValYmin

        If iXYScaleType = 2 Then sYTTTemp = Math.Exp(CDbl(sYTTTemp))
        If iXYScaleType = 3 Then sXTTTemp = Math.Exp(CDbl(sXTTTemp))
        If iXYScaleType = 4 Then
            sXTTTemp = Math.Exp(CDbl(sXTTTemp))
            sYTTTemp = Math.Exp(CDbl(sYTTTemp))
        End If

        If Not iXYNum < iXYMaxNum Then
            System.Windows.Forms.MessageBox.Show("Data Memory Full: Maximum number of digitized data points is " +
                CStr(iXYMaxNum) + "." + vbCrLf +
                vbCrLf + "Save and Clear Current data from the Options Menu to continue digitizing.", "Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iDeleteFlag = 0
            Exit Sub
        End If
        ' With no digitize request, the labels are refreshed only when the value or count changed
        ' since the last refresh, which avoids redrawing them on every poll.
        If iSelectPoint = 0 Then
            If sXTTTemp <> sXTTOld Or sYTTTemp <> sYTTOld Or iXYNum <> iXYNumTemp Then

                If iXYScanModeType = 1 Or iXYScanModeType = 2 Or iXYScanModeType = 3 Or iXYScanModeType = 4 Then
                    LabelXYCurrentN.Text = CStr(iXYNum)
                    LabelXYCurrentX.Text = CStr(sXTTTemp)
                    LabelXYCurrentY.Text = CStr(sYTTTemp)
                End If
                If iXYScanModeType = 5 Then
                    sPolarVar(9) = sXTTTemp
                    sPolarVar(10) = sYTTTemp
                    formSave.ConvertPolar()

                    LabelXYCurrentN.Text = CStr(iXYNum)
                    LabelXYCurrentX.Text = CStr(sPolarVar(11))
                    LabelXYCurrentY.Text = CStr(sPolarVar(12))

                End If
                sXTTOld = sXTTTemp
                sYTTOld = sYTTTemp
                iXYNumTemp = iXYNum
            End If
            iDeleteFlag = 0
            Exit Sub
        End If

        ' The symbol search may clear iSelectPoint when it finds nothing in its window; that case
        ' is reported below and no point is stored.
        If iXYManualMethod = 3 Then DSDigSearchManualSymbol()
        If iSelectPoint = 0 Then
            System.Windows.Forms.MessageBox.Show("No data points found in Symbol Search Window.", "Symbol Search", MessageBoxButtons.OK, MessageBoxIcon.Information)
            iDeleteFlag = 0
            Exit Sub
        End If


        ' The point is appended at the next index. The full-memory check above keeps iXYNum below
        ' iXYMaxNum before the increment.
        iXYNum = iXYNum + 1

        sXTT(iXYNum) = sXTTTemp
        sYTT(iXYNum) = sYTTTemp
        If mnuXYDelete.Enabled = False Then
            mnuXYDelete.Enabled = True
            tbrXYDeletePoint.Enabled = True
        End If

        PBShowCrosshair4()
        DrawDataGridAdd()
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
            ' Erase is shown again only when the Add button is not standing in its place.
            If Not ButtonXYAdd.Image Is ImageAddStop.Image Then ButtonXYErase.Visible = True
            If iXYScanModeType <> 5 Then tbrXYShift.Enabled = True

        End If
        bSavePrompt = True
        ' iDeletePoint = 1 marks that a point has just been added, which DSDigManual reset to 0 on
        ' entry.
        iDeletePoint = 1
        If iXYScanModeType = 1 Or iXYScanModeType = 2 Or iXYScanModeType = 3 Or iXYScanModeType = 4 Then

            LabelXYCurrentN.Text = CStr(iXYNum)
            LabelXYCurrentX.Text = CStr(sXTT(iXYNum))
            LabelXYCurrentY.Text = CStr(sYTT(iXYNum))

        End If

        If iXYScanModeType = 5 Then
            sPolarVar(9) = sXTT(iXYNum)
            sPolarVar(10) = sYTT(iXYNum)
            formSave.ConvertPolar()

            LabelXYCurrentN.Text = CStr(iXYNum)
            LabelXYCurrentX.Text = CStr(sPolarVar(11))
            LabelXYCurrentY.Text = CStr(sPolarVar(12))

        End If
        ' Auto-increment moves the crosshair one resolution step along the line direction, ready
        ' for the next point.
        If iXYAutoIncrements = 1 And iXYLineDirection = 1 Then
            imVX = imVX + iXYResolution
            IMMoveWithCrosshair()
        End If
        If iXYAutoIncrements = 1 And iXYLineDirection = 2 Then
            imVX = imVX - iXYResolution
            IMMoveWithCrosshair()
        End If
        ' Clearing iSelectPoint means the next poll only tracks the crosshair until a new digitize
        ' request arrives.
        iSelectPoint = 0
        iDeleteFlag = 0

        Exit Sub
PROC_ERR:
        cLocation = "formXY: DSDigSearchManual"
        GeneralErrorHandler()

    End Sub

End Class
