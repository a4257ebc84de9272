Option Strict Off
Option Explicit On

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    Dim bDigPaused As Boolean                   'True while automatic digitizing is paused in manual mode (DSDigPause)
    Dim iCountXY4Pause As Integer               'Value of iCountXY4 kept while automatic digitizing is paused

#Region "Automatic Digitizing: Pause, Delete, Erase, Shift"

    ''' <summary>
    ''' Called before each IMGetPixel3 of the automatic searches: the probe pixel (view centre plus
    ''' iTXA, iTYA) must lie on bmpGetPixel. Off the image the magnification box warning is shown and
    ''' digitizing pauses (manual mode) until the user continues.
    ''' </summary>
    Private Sub DSDigPixelTest()
        On Error GoTo ErrorHandler

        If (imScaleLeft + iIMWidthHalf) + iTXA >= 0 And (imScaleLeft + iIMWidthHalf) + iTXA < bmpGetPixel.Width And _
            (imScaleTop + iIMHeightHalf) + iTYA >= 0 And (imScaleTop + iIMHeightHalf) + iTYA < bmpGetPixel.Height Then Exit Sub

        iZoomBoxFlag = 2
        IMZoomBoxWarning()
        If iPauseFlag = 0 And iLocalExit <> 1 Then
            iPauseFlag = 1
            DSDigPause()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigPixelTest"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Follows iPauseFlag, which the caller has just toggled. At 1 the Digitize button and the
    ''' pause menu item and toolbar button turn to Continue, and manual digitizing (DSDigManual)
    ''' runs from where the trace stopped until Continue (iCountXY8) or exit. At 0, or when the
    ''' manual loop ends, the Pause state comes back and the trace resumes from the crosshair.
    ''' </summary>
    Private Sub DSDigPause()
        On Error GoTo ErrorHandler

        If iPauseFlag = 1 Then
            If bDigPaused = True Then Exit Sub
            bDigPaused = True
            ButtonXYDigitize.Text = "Continue" & vbCrLf & "(Resume Automatic Digitizing)"
            tbrXYPauseAutomaticDigitizing.Image = My.Resources.mnuIconContinue
            tbrXYPauseAutomaticDigitizing.Text = "Continue Automatic Digitizing"
            mnuXYPauseAutomaticDigitizing.Image = My.Resources.mnuIconContinue
            mnuXYPauseAutomaticDigitizing.Text = "&Continue Automatic Digitizing"
            If bTutorialFlag = True Then formFloating.ShowTutorialMessageXY("XYContinue")

            ' Manual mode (type 4) starts with the crosshair where the trace stopped; mouse clicks
            ' and arrow keys move it while iCountXY4 is not 1.
            iXA = iXA + iTXA
            iYA = iYA + iTYA
            iTXA = 0
            iTYA = 0
            imVX = iXA
            imVY = iYA
            iTempScanModeType = iXYScanModeType
            iXYScanModeType = 4
            iCountXY4Pause = iCountXY4
            iCountXY4 = 0
            ' Semi-automatic tracing continues with the right mouse button while the limit icons
            ' are hidden (PictureBoxXYMain_MouseDown).
            If iTempScanModeType = 2 And iXYDashedMethod = 1 Then
                IconULim.Visible = False
                IconLLim.Visible = False
                ImageSemiAuto.Visible = False
            End If
            LinepbXYPBVert.Visible = True
            LinepbXYPBHoriz.Visible = True
            IMMoveWithCrosshair()

            ' Returns on Continue (iCountXY8, after the Continue click has resumed below) or on exit.
            DSDigManual()
        End If

        If bDigPaused = False Then Exit Sub
        bDigPaused = False
        iPauseFlag = 0
        iXYScanModeType = iTempScanModeType
        iTempScanModeType = 0
        iCountXY4 = iCountXY4Pause
        ButtonXYDigitize.Text = "Pause" & vbCrLf & "(Switch to Manual Mode)"
        tbrXYPauseAutomaticDigitizing.Image = My.Resources.mnuIconPause
        tbrXYPauseAutomaticDigitizing.Text = "Pause Automatic Digitizing | Switch to Manual Mode"
        mnuXYPauseAutomaticDigitizing.Image = My.Resources.mnuIconPause
        mnuXYPauseAutomaticDigitizing.Text = "&Pause Automatic Digitizing | Switch to Manual Mode"
        If bTutorialFlag = True Then formFloating.ShowTutorialMessageXY("XYPause")
        ButtonXYErase.Visible = False
        tbrXYShift.Enabled = False
        If iXYManualMethod = 3 Then ShapeSymbolSearch.Visible = False

        ' The trace goes on from the crosshair.
        iXA = imVX
        iYA = imVY
        iTXA = 0
        iTYA = 0
        IMView()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigPause"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Deletes the last digitized point and its data grid row, redraws, and moves the crosshair
    ''' back onto the deleted point when the crosshair is free (manual mode or paused).
    ''' </summary>
    Private Sub DSDigDelete()
        On Error GoTo ErrorHandler

        Dim sImageX, sImageY As Single

        If iXYNum <= 0 Then Exit Sub

        DSSetDrawVariables()
        DSDigImagePoint(iXYNum, sImageX, sImageY)

        sXTT(iXYNum) = 0
        sYTT(iXYNum) = 0
        iXYNum = iXYNum - 1
        If GridXYData.Rows.Count > iXYNum Then GridXYData.Rows.RemoveAt(iXYNum)
        If iXYNum = 0 Then GridXYData.Visible = False
        bSavePrompt = True

        PBDrawMain()

        If iCountXY4 <> 1 Then
            imVX = CInt(sImageX)
            imVY = CInt(sImageY)
            IMMoveWithCrosshair()
        End If
        If iXYSpeed <> 0 Then LabelXYCurrentN.Text = CStr(iXYNum)

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigDelete"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Removes every point drawn inside ShapeEraserBox, keeps the others in order and redraws.
    ''' With no point left, erase mode ends.
    ''' </summary>
    Private Sub DSDigErase()
        On Error GoTo ErrorHandler

        Dim i, iKept, iErasedOld As Integer
        Dim sImageX, sImageY As Single

        If iXYNum = 0 Then Exit Sub

        DSSetDrawVariables()
        iKept = 0
        iErasedOld = 0
        For i = 1 To iXYNum
            DSDigImagePoint(i, sImageX, sImageY)
            If iDrawPointX1 >= ShapeEraserBox.Left And iDrawPointX1 < ShapeEraserBox.Right And _
                iDrawPointY1 >= ShapeEraserBox.Top And iDrawPointY1 < ShapeEraserBox.Bottom Then
                If i <= iXYNumOld Then iErasedOld = iErasedOld + 1
            Else
                iKept = iKept + 1
                sXTT(iKept) = sXTT(i)
                sYTT(iKept) = sYTT(i)
            End If
        Next i
        If iKept = iXYNum Then Exit Sub

        For i = iKept + 1 To iXYNum
            sXTT(i) = 0
            sYTT(i) = 0
        Next i
        ' Points erased from before this session no longer count in iXYNumOld either.
        iXYNumOld = iXYNumOld - iErasedOld
        iXYNum = iKept
        bSavePrompt = True

        DrawDataGrid()
        PBDrawMain()

        If iXYNum = 0 Then
            If ButtonXYErase.Image Is ImageEraseStop.Image Then ButtonXYErase_Click(Nothing, System.EventArgs.Empty)
            GridXYData.Visible = False
            ButtonXYErase.Visible = False
            tbrXYShift.Enabled = False
            mnuXYDelete.Enabled = False
            tbrXYDeletePoint.Enabled = False
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigErase"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Moves every point drawn inside ShapeShiftBox iShiftVertical image rows (1 down, -1 up) and
    ''' recalculates its (x,y), then redraws.
    ''' </summary>
    Private Sub DSDigShift()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim sImageX, sImageY As Single
        Dim bShifted As Boolean = False

        If iXYNum = 0 Then Exit Sub

        DSSetDrawVariables()
        For i = 1 To iXYNum
            DSDigImagePoint(i, sImageX, sImageY)
            If iDrawPointX1 >= ShapeShiftBox.Left And iDrawPointX1 < ShapeShiftBox.Right And _
                iDrawPointY1 >= ShapeShiftBox.Top And iDrawPointY1 < ShapeShiftBox.Bottom Then
                DSDigDataPoint(sImageX, sImageY + iShiftVertical)
                sXTT(i) = sXTTTemp
                sYTT(i) = sYTTTemp
                bShifted = True
            End If
        Next i
        If bShifted = False Then Exit Sub

        bSavePrompt = True
        DrawDataGrid()
        PBDrawMain()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigShift"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Symbol (center of gravity) point assignment: within iXYManualSearchSize image pixels of the
    ''' crosshair, the pixels of the data color are found. Their mean position becomes the point
    ''' (sXTTTemp, sYTTTemp) and the crosshair moves onto it; with none, iSelectPoint is set to 0.
    ''' </summary>
    Private Sub DSDigSearchManualSymbol()
        On Error GoTo ErrorHandler

        Dim iTXAOld, iTYAOld, iCentreX, iCentreY, iFound As Integer
        Dim iSearchX, iSearchY As Integer
        Dim dSumX, dSumY As Double

        iTXAOld = iTXA
        iTYAOld = iTYA
        ' IMGetPixel3 reads the image pixel at the magnifier centre plus iTXA, iTYA.
        iCentreX = imScaleLeft + iIMWidthHalf
        iCentreY = imScaleTop + iIMHeightHalf
        iFound = 0
        dSumX = 0
        dSumY = 0
        For iSearchY = iYA - iXYManualSearchSize To iYA + iXYManualSearchSize
            For iSearchX = iXA - iXYManualSearchSize To iXA + iXYManualSearchSize
                iTXA = iSearchX - iCentreX
                iTYA = iSearchY - iCentreY
                If IMGetPixel3() = True Then
                    iFound = iFound + 1
                    dSumX = dSumX + iSearchX
                    dSumY = dSumY + iSearchY
                End If
            Next iSearchX
        Next iSearchY
        iTXA = iTXAOld
        iTYA = iTYAOld

        If iFound = 0 Then
            iSelectPoint = 0
            Exit Sub
        End If

        iXATemp = CInt(dSumX / iFound)
        iYATemp = CInt(dSumY / iFound)
        iDeltaX = iXATemp - iXPosXmin
        iDeltaY = iYATemp - iYPosXmin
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

        ' The point is drawn, and the crosshair shown, on the symbol's centre.
        imVX = iXATemp
        imVY = iYATemp
        iXA = imVX
        iYA = imVY
        IMMoveWithCrosshair()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSDigSearchManualSymbol"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Image pixel position of point i (sImageX, sImageY) and its panel position (iDrawPointX1,
    ''' iDrawPointY1), by the conversion PBDrawAllPoints draws with. DSSetDrawVariables must have
    ''' run.
    ''' </summary>
    Private Sub DSDigImagePoint(ByVal i As Integer, ByRef sImageX As Single, ByRef sImageY As Single)
        Dim sXT, sYT, sX1T, sY1T As Single

        sXT = sXValXminTemp
        sYT = sYValYminTemp
        sX1T = sXTT(i)
        sY1T = sYTT(i)
        If iXYScaleType = 2 Or iXYScaleType = 4 Then
            sY1T = Math.Log(sY1T) : sYT = Math.Log(sYT)
        End If
        If iXYScaleType = 3 Or iXYScaleType = 4 Then
            sX1T = Math.Log(sX1T) : sXT = Math.Log(sXT)
        End If
        If sThetaRadians = 0.0# Then
            sImageX = (sX1T - sXT) / sFactorX * sCosTheta + iXPosXmin
            sImageY = (sY1T - sYT) / sFactorY + iYPosXmin + sQCal
        Else
            sImageX = ((sX1T - sXT) / (sFactorX * sSinTheta) - (sY1T - sYT) / (sCosTheta * sFactorY) + iXPosXmin / (sCosTheta * sSinTheta) - sQCal) * sCosTheta * sSinTheta
            sImageY = (sX1T - sXT) / (sFactorX * sSinTheta) + iYPosXmin + sImageX * sTanTheta - iXPosXmin * sTanTheta - sImageX / (sCosTheta * sSinTheta) + iXPosXmin / (sCosTheta * sSinTheta)
        End If

        If iPanelWidth = iImageWidth Then iDrawPointX1 = CInt(sImageX) + iShiftPixelX Else iDrawPointX1 = CInt(Int(sImageX / iImageWidth * iPanelWidth)) + iShiftPixelX
        If iPanelHeight = iImageHeight Then iDrawPointY1 = CInt(sImageY) + iShiftPixelY Else iDrawPointY1 = CInt(Int(sImageY / iImageHeight * iPanelHeight)) + iShiftPixelY
    End Sub

    ''' <summary>
    ''' (x,y) of an image pixel position into sXTTTemp, sYTTTemp: the conversion of the digitizing
    ''' searches, taken from the same axis values as DSDigImagePoint, so the two are inverse.
    ''' </summary>
    Private Sub DSDigDataPoint(ByVal sImageX As Single, ByVal sImageY As Single)
        Dim sXT, sYT, sDeltaX, sDeltaY As Single

        sXT = sXValXminTemp
        sYT = sYValYminTemp
        If iXYScaleType = 2 Or iXYScaleType = 4 Then sYT = Math.Log(sYT)
        If iXYScaleType = 3 Or iXYScaleType = 4 Then sXT = Math.Log(sXT)

        sDeltaX = sImageX - iXPosXmin
        sDeltaY = sImageY - iYPosXmin
        sACal = sDeltaX * sTanTheta
        sRCal = sDeltaY - sQCal - sACal
        sXTTTemp = (sSinTheta * (sRCal + sQCal) + sDeltaX / sCosTheta) * sFactorX + sXT
        sYTTTemp = sRCal * sCosTheta * sFactorY + sYT
        If iXYScaleType = 2 Or iXYScaleType = 4 Then sYTTTemp = Math.Exp(CDbl(sYTTTemp))
        If iXYScaleType = 3 Or iXYScaleType = 4 Then sXTTTemp = Math.Exp(CDbl(sXTTTemp))
    End Sub

#End Region

End Class
