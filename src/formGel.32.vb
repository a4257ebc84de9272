' Measures the boxes drawn on a gel image and handles the density profile of one lane at a time.
' DSSearchSegments reads one box per call: it moves the shared offsets iTXA/iTYA away from
' iXA/iYA, calls IMGetPixel and sums sGPA into per-box totals. DSResultsSegments turns those
' totals into percentages and swaps the drawing tools for the results panel and grid. For the lane
' in iSegBoxIndex, DSDensityMinMax sets the plot area and data ranges that DSDensityPixelX/Y map
' through; PBDrawDensityCurve draws the curve, and DSDensityFindPeaks or DSDensityRestorePeaks
' lays out baselines held in slots 1 to iPeakCount of the density shape arrays. The toolbar
' handlers add, delete, refind and reshape these peaks, and several of them block in
' DSDensityWaitClick or DSDigKey, pumping messages until a shared flag changes.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    '###############################################################
    ' *** DSSearchSegments ***
    '###############################################################
    ''' <summary>
    ''' Reads box iGelIndex row by row, from the row DSDigitizeSegments set up to iYPosURight, and
    ''' stores its pixel total, size, maximum, average, Y position and background. Segments read
    ''' each row from iXPosLLeft to iXPosURight; dot blots read only the part of the row inside the
    ''' ellipse drawn in the box (centre iDotBlotVar1, iDotBlotVar2, half axes iDotBlotVar3,
    ''' iDotBlotVar4).
    ''' </summary>
    Private Sub DSSearchSegments()
        On Error GoTo ErrorHandler

        Dim iRow As Integer
        Dim iRowLeft As Integer
        Dim iRowRight As Integer
        Dim iRowYPosition As Integer
        Dim iDMY As Integer
        Dim iDPY As Integer
        Dim dHalfWidth As Double
        Dim sRowTotal As Single
        Dim sRowMax As Single
        Dim sPixelTotal As Single
        Dim sPixelCount As Single
        Dim sPixelMax As Single

        ' iDPY of -1 forces the first percentage to be shown. sRowMax of -1 lets a first row whose
        ' total is 0 still become the Y position.
        iDPY = -1
        sRowMax = -1
        iRowYPosition = iYA + iTYA

        ' With iGelSpeed 0 there is no grid selection, progress text, DoEvents or IMRange call, so
        ' the box is read without screen updates.
        If iGelSpeed <> 0 Then
            ' Grid rows are 0-based, while box indices start at 1.
            If GridGelSetup.RowCount >= iGelIndex Then GridGelSetup.Rows(iGelIndex - 1).Selected = True
            LabelGelToolsDrawMessage.Text = "Analyzing " & cGelModeText3 & " " & CStr(iGelIndex) & " of " & CStr(iGelNum)
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True
        End If

        ' Each pass reads row iYA + iTYA, and iTYA steps by iGelResolution. With resolution 2,
        ' only every other row and every other column is read, so sSegSize counts sampled pixels,
        ' not all pixels in the box.
        Do
            If iLocalExit = 1 Then Exit Sub
            iRow = iYA + iTYA
            ' The end row iYPosURight is itself read when the steps land on it exactly; the loop
            ' stops only once the row has passed it.
            If iGelScanDirection = 1 And iRow > iYPosURight Then Exit Do
            If iGelScanDirection = 2 And iRow < iYPosURight Then Exit Do

            If iGelScanMode = 3 Then
                ' An empty span for rows outside the ellipse.
                iRowLeft = 1
                iRowRight = 0
                ' Worked example: centre (100, 50) with half axes 20 and 10. Row 56 gives a half
                ' width of 20 * Sqrt(1 - 0.36) = 16, so pixels 84 to 116 are read. The
                ' iDotBlotVar4 > 0 test keeps the division defined.
                If iDotBlotVar4 > 0 AndAlso Abs(iRow - iDotBlotVar2) <= iDotBlotVar4 Then
                    dHalfWidth = iDotBlotVar3 * Sqrt(1 - ((iRow - iDotBlotVar2) / iDotBlotVar4) ^ 2)
                    ' Ceiling on the left and Floor on the right keep only pixels whose centres
                    ' lie inside the ellipse.
                    iRowLeft = CInt(Ceiling(iDotBlotVar1 - dHalfWidth))
                    iRowRight = CInt(Floor(iDotBlotVar1 + dHalfWidth))
                End If
            Else
                iRowLeft = iXPosLLeft
                iRowRight = iXPosURight
            End If

            sRowTotal = 0
            ' Position is tracked as iXA + iTXA, so this offset starts the row at iRowLeft; the
            ' value summed after each IMGetPixel call is sGPA.
            iTXA = iRowLeft - iXA
            Do While iXA + iTXA <= iRowRight
                IMGetPixel()
                sRowTotal = sRowTotal + sGPA
                ' The count and maximum run across every row of the box. sPixelMax starts at 0, so
                ' a box with only negative values reports a maximum of 0.
                sPixelCount = sPixelCount + 1
                If sGPA > sPixelMax Then sPixelMax = sGPA
                iTXA = iTXA + iGelResolution
                If iGelSpeed <> 0 Then IMRange()
            Loop
            sPixelTotal = sPixelTotal + sRowTotal
            ' The Y position is the row with the largest total, the most intense part of the band.
            If sRowTotal > sRowMax Then
                sRowMax = sRowTotal
                iRowYPosition = iRow
            End If

            ' Percent done is the distance covered over the full height; for rows 100 to 300, row
            ' 150 shows 25%. The inequality test avoids dividing by zero on a one-row box.
            If iGelSpeed <> 0 And iYPosURight <> iYPosLLeft Then
                iDMY = CInt(100 * Abs(iRow - iYPosLLeft) / Abs(iYPosURight - iYPosLLeft))
                ' The label is updated, and DoEvents run, only when the whole percentage changes,
                ' not on every row.
                If iDMY <> iDPY Then
                    ButtonGelAnalyze.Text = cGelModeText3 & ": " & cSegName(iGelIndex) & vbCrLf & CStr(iDMY) & "% Complete"
                    Application.DoEvents()
                End If
                iDPY = iDMY
            End If

            'back to the row start and one row on
            iTXA = iRowLeft - iXA
            ' Rows step by iGelResolution toward iYPosURight, matching the two exit tests at the
            ' top of the loop.
            If iGelScanDirection = 1 Then iTYA = iTYA + iGelResolution
            If iGelScanDirection = 2 Then iTYA = iTYA - iGelResolution
            If iGelSpeed <> 0 Then IMRange()
        Loop

        sSegPixelTotalAdj(iGelIndex) = sPixelTotal
        sSegSize(iGelIndex) = sPixelCount
        sSegMaximumPixel(iGelIndex) = sPixelMax
        sSegAveragePixel(iGelIndex) = 0
        ' An empty span leaves the average at 0 instead of dividing by zero; 500 pixels totalling
        ' 60000 average 120.
        If sPixelCount > 0 Then sSegAveragePixel(iGelIndex) = sPixelTotal / sPixelCount
        ' Y positions count from the edge the scan starts at, as the lane profiles do.
        If iGelScanDirection = 1 Then sSegYPosition(iGelIndex) = iRowYPosition
        ' In direction 2 the position is measured from the bottom, so row 700 of a 1000-row image
        ' is stored as 300.
        If iGelScanDirection = 2 Then sSegYPosition(iGelIndex) = iImageHeight - iRowYPosition

        ' The background taken off by IMGetPixel: the mean level of the subtraction mode times the
        ' pixels read. Calibration modes replace values instead and take nothing off.
        sSegBackground(iGelIndex) = 0
        ' Example: with subtraction mode 2 at a level of 12 over 500 pixels read, the background
        ' is 6000.
        If iGelBackCorrection = 2 Then sSegBackground(iGelIndex) = iGelBackVar1 * sPixelCount
        If iGelBackCorrection = 3 And iGelBackVar4 = 1 Then sSegBackground(iGelIndex) = (iGelBackVar2 + iGelBackVar3) / 2 * sPixelCount
        If iGelBackCorrection = 4 And iGelBackVar4 = 1 Then sSegBackground(iGelIndex) = (sBackSubVar1 + sBackSubVar2 + sBackSubVar3 + sBackSubVar4) / 4 * sPixelCount
        ' The raw total adds that background back onto the corrected total.
        sSegPixelTotalRaw(iGelIndex) = sPixelTotal + sSegBackground(iGelIndex)

        Exit Sub
        '###############################################################
ErrorHandler:
        cLocation = "formGel: DSSearchSegments"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** DSResultsSegments ***
    '###############################################################
    Private Sub DSResultsSegments()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim sAreaTotal As Single
        Dim sSizeTotal As Single

        ' Nothing is shown if iLocalExit is set or no analysis is under way (iGelProgressFlag 0).
        TestFormSize()
        If iLocalExit = 1 Or iGelProgressFlag = 0 Then Exit Sub

        ' In segment and dot blot modes the percentages are of all boxes of the gel.
        sAreaTotal = 0
        sSizeTotal = 0
        For i = 1 To iGelNum
            sAreaTotal = sAreaTotal + sSegPixelTotalAdj(i)
            sSizeTotal = sSizeTotal + sSegSize(i)
        Next i
        For i = 1 To iGelNum
            sSegPixelTotalPct(i) = 0
            sSegSizePct(i) = 0
            ' Percentages are shares of all boxes: corrected totals of 200, 300 and 500 give 20%,
            ' 30% and 50%. A zero sum leaves every percentage at 0.
            If sAreaTotal <> 0 Then sSegPixelTotalPct(i) = (sSegPixelTotalAdj(i) / sAreaTotal) * 100
            If sSizeTotal <> 0 Then sSegSizePct(i) = (sSegSize(i) / sSizeTotal) * 100
        Next i

        CreateYPositionLinesAll()
        ' Progress 30 marks the results stage; mnuGelCopySegment_Click, for one, does nothing
        ' unless the flag is 0.
        iGelProgressFlag = 30

        If bTutorialFlag = True Then
            formFloating.ShowTutorialMessageGel("GelSave")
            formTutorial.Visible = True
        End If

        '###############################################################
        'bring up results menu and grid in place of the drawing tools
        ShowResultsMessage()
        PanelGelMessageResults.Visible = True
        PanelGelMessageResults.BringToFront()
        PanelGelMessageMain.Visible = False
        PanelGelToolsDraw.Visible = False
        LabelGelToolsDrawMessage.Visible = False

        ' The wait cursor covers the filling of the results grid, which visits every box.
        Me.Cursor = Cursors.WaitCursor
        DrawResultsGridAll()
        GridGelResults.Visible = True
        GridGelResults.BringToFront()
        bSavePrompt = True
        Me.Cursor = Cursors.Default

        IMMoveWithCrosshair()

        PanelGelToolsResults.Visible = True
        PanelGelToolsResults.BringToFront()

        ' Clearing iGelBackVar4 matters to DSSearchSegments, which counts calibration-mode
        ' background only when it is 1.
        iGelCalibrationCurveFlag = 0
        iGelBackVar4 = 0

        SetGelFormTitle()
        PBDrawMain()

        ButtonGelAnalyze.Text = "Exit Analysis"
        ButtonGelAnalyze.Enabled = True
        If GridGelResults.RowCount > 0 Then GridGelResults.FirstDisplayedScrollingRowIndex = 0

        SetToolbarControlValues()
        GelMenuCheck()
        ButtonGelMessageMainHelp.Visible = True
        ' With no default button, Enter does not press any button on the results view.
        AcceptButton = Nothing

        Exit Sub
        '###############################################################
ErrorHandler:
        cLocation = "formGel: DSResultsSegments"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** Density profile of lane iSegBoxIndex ***
    '###############################################################
    ''' <summary>
    ''' Sets the plot area inside the margins and the data ranges of the current lane's profile:
    ''' X from its first to last row, Y from 0 to its largest value.
    ''' </summary>
    Private Sub DSDensityMinMax()
        On Error GoTo ErrorHandler

        Dim i As Integer

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Then Exit Sub

        ' The plot area is the client size less a margin on each side, kept at least 1 pixel so
        ' that the later scaling stays positive.
        iDensityGraphWidth = PictureBoxDensityMain.ClientSize.Width - 2 * iDensityGraphMarginX
        iDensityGraphHeight = PictureBoxDensityMain.ClientSize.Height - 2 * iDensityGraphMarginY
        If iDensityGraphWidth < 1 Then iDensityGraphWidth = 1
        If iDensityGraphHeight < 1 Then iDensityGraphHeight = 1

        ' The X range starts from the first point and widens. The Y range starts at 0, so the axis
        ' always includes 0, even when every value is positive.
        sGelXmin = sDensityLaneX(iSegBoxIndex, 1)
        sGelXmax = sGelXmin
        sGelYmin = 0
        sGelYmax = 0
        For i = 1 To iDensityLaneN(iSegBoxIndex)
            If sDensityLaneX(iSegBoxIndex, i) < sGelXmin Then sGelXmin = sDensityLaneX(iSegBoxIndex, i)
            If sDensityLaneX(iSegBoxIndex, i) > sGelXmax Then sGelXmax = sDensityLaneX(iSegBoxIndex, i)
            If sDensityLaneY(iSegBoxIndex, i) < sGelYmin Then sGelYmin = sDensityLaneY(iSegBoxIndex, i)
            If sDensityLaneY(iSegBoxIndex, i) > sGelYmax Then sGelYmax = sDensityLaneY(iSegBoxIndex, i)
        Next i
        ' A flat or one-row profile still gets a range, so the pixel scaling never divides by 0.
        If sGelXmax <= sGelXmin Then sGelXmax = sGelXmin + 1
        If sGelYmax <= sGelYmin Then sGelYmax = sGelYmin + 1
        ' These differences are the divisors used by DSDensityPixelX and DSDensityPixelY.
        sGelXdif = sGelXmax - sGelXmin
        sGelYdif = sGelYmax - sGelYmin

        ' CInt rounds to the nearest integer, with halves going to the even number, so a bound of
        ' 2.5 is labelled 2.
        LabelDensityXmin.Text = CStr(CInt(sGelXmin))
        LabelDensityXmax.Text = CStr(CInt(sGelXmax))
        LabelDensityYmin.Text = CStr(CInt(sGelYmin))
        LabelDensityYmax.Text = CStr(CInt(sGelYmax))
        LabelDensityLaneNumber.Text = cSegName(iSegBoxIndex)
        ButtonGelAnalyze.Text = "Lane:" & cSegName(iSegBoxIndex)

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDensityMinMax"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Draws the current lane's profile into the density plot (on a cleared plot), the lane's
    ''' own image beside it and the whole gel below it with the lane marked.
    ''' </summary>
    Private Sub PBDrawDensityCurve()
        On Error GoTo ErrorHandler

        Dim i As Integer

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Then Exit Sub
        ' A curve turned off leaves the plot without its bitmap (ButtonResultsConcent_Click).
        If gphDensityMainPersist Is Nothing Or PictureBoxDensityMain.Image Is Nothing Then PBCreateDensityMainBitmap()

        ' Every step is drawn on both gphDensityMainDirect and gphDensityMainPersist, so the two
        ' always hold the same picture.
        gphDensityMainDirect.Clear(PictureBoxDensityMain.BackColor)
        gphDensityMainPersist.Clear(PictureBoxDensityMain.BackColor)

        gelPen.Color = Color.LightGray
        gphDensityMainDirect.DrawRectangle(gelPen, iDensityGraphMarginX, iDensityGraphMarginY, iDensityGraphWidth, iDensityGraphHeight)
        gphDensityMainPersist.DrawRectangle(gelPen, iDensityGraphMarginX, iDensityGraphMarginY, iDensityGraphWidth, iDensityGraphHeight)

        gelPen.Color = Color.Black
        ' Consecutive points are joined by lines; iXP2/iYP2 hold the previous point, so the first
        ' point draws nothing.
        For i = 1 To iDensityLaneN(iSegBoxIndex)
            iXP = DSDensityPixelX(sDensityLaneX(iSegBoxIndex, i))
            iYP = DSDensityPixelY(sDensityLaneY(iSegBoxIndex, i))
            If i > 1 Then
                gphDensityMainDirect.DrawLine(gelPen, iXP2, iYP2, iXP, iYP)
                gphDensityMainPersist.DrawLine(gelPen, iXP2, iYP2, iXP, iYP)
            End If
            iXP2 = iXP
            iYP2 = iYP
        Next i

        ' The density titles replace the calibration curve's, which share this panel.
        PictureBoxDensityLabel.Visible = True
        PictureBoxConcentrationLabel.Visible = False
        PictureBoxMolWeightLabel.Visible = False
        PictureBoxCalibrationCurveLegend.Visible = False
        LabelCalibrationCurveFX.Visible = False
        LabelCalibrationCurveX.Visible = False
        LabelCalibrationCurveY.Visible = False
        LabelDensityTitlePeak.Visible = True
        LabelDensityTitleArea.Visible = True
        PictureBoxDensityPeakLabels.Visible = True
        PictureBoxDensityAreaLabels.Visible = True
        LabelDensityXmin.Visible = True
        LabelDensityXmax.Visible = True
        LabelDensityYmin.Visible = True
        LabelDensityYmax.Visible = True

        IMScaleDensity()
        For i = 1 To iGelNum
            ' Only the current lane's marker is left visible on the whole-gel picture.
            If Not RectangleShapeDensityBottom(i) Is Nothing Then RectangleShapeDensityBottom(i).Visible = False
        Next i
        If Not RectangleShapeDensityBottom(iSegBoxIndex) Is Nothing Then
            ' The box is scaled from image pixels to the bottom picture; left 400 on a 2000-pixel
            ' image in a 500-pixel picture gives 100.
            RectangleShapeDensityBottom(iSegBoxIndex).Left = CInt(iGelBoxLeft(iSegBoxIndex) / iImageWidth * PictureBoxDensityBottom.ClientSize.Width)
            RectangleShapeDensityBottom(iSegBoxIndex).Top = CInt(iGelBoxTop(iSegBoxIndex) / iImageHeight * PictureBoxDensityBottom.ClientSize.Height)
            RectangleShapeDensityBottom(iSegBoxIndex).Width = CInt((iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex)) / iImageWidth * PictureBoxDensityBottom.ClientSize.Width)
            RectangleShapeDensityBottom(iSegBoxIndex).Height = CInt((iGelBoxBottom(iSegBoxIndex) - iGelBoxTop(iSegBoxIndex)) / iImageHeight * PictureBoxDensityBottom.ClientSize.Height)
            RectangleShapeDensityBottom(iSegBoxIndex).Visible = True
        End If

        ' Invalidate requests a repaint, so the drawing appears once pending messages run.
        PictureBoxDensityMain.Invalidate()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBDrawDensityCurve"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Finds the current lane's peaks and gives each a baseline from valley to valley. A peak
    ''' is a maximum standing sGelAutoFindThresh of the profile's range above the lowest points
    ''' on both sides, at least iGelAutoFindPeakWidth rows wide. Method A (modes 1 to 10) searches
    ''' the profile as read, Method B (modes 11 to 20) a moving average of it.
    ''' </summary>
    Private Sub DSDensityFindPeaks()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim n As Integer
        Dim iCount As Integer
        Dim iPeaks As Integer
        Dim iMaxPos As Integer
        Dim iLow As Integer
        Dim iHigh As Integer
        Dim iPeakPos(501) As Integer
        Dim sY() As Single
        Dim sSum As Single
        Dim sMax As Single
        Dim sMin As Single
        Dim sDelta As Single
        Dim sMaxVal As Single
        Dim sMinVal As Single
        Dim bLookForMax As Boolean

        ' iPeakCount is zeroed first, so every early exit leaves no peaks counted.
        iPeakCount = 0
        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Then Exit Sub
        n = iDensityLaneN(iSegBoxIndex)
        ' Fewer than 3 points cannot hold a maximum with lower points on both sides.
        If n < 3 Then Exit Sub

        iDensitySmoothVar = 0
        ' Method B averages each point with iDensitySmoothVar neighbours on each side. A peak
        ' width of 12 gives 12 \ 5 = 2, a 5-point window, which is cut short at the ends. Method A
        ' uses 0, so it copies the profile unchanged.
        If iGelAutoFindMode > 10 Then iDensitySmoothVar = Max(1, iGelAutoFindPeakWidth \ 5)
        ' sY is indexed 1 to n like the lane arrays; element 0 is unused.
        ReDim sY(n)
        For i = 1 To n
            sSum = 0
            iCount = 0
            For j = Max(1, i - iDensitySmoothVar) To Min(n, i + iDensitySmoothVar)
                sSum = sSum + sDensityLaneY(iSegBoxIndex, j)
                iCount = iCount + 1
            Next j
            sY(i) = sSum / iCount
        Next i

        sMax = sY(1)
        sMin = sY(1)
        For i = 1 To n
            If sY(i) > sMax Then sMax = sY(i)
            If sY(i) < sMin Then sMin = sY(i)
        Next i
        ' Example: threshold 0.1 on a profile ranging from 20 to 220 gives sDelta 20. A flat
        ' profile, or a threshold of 0 or less, finds no peaks.
        sDelta = sGelAutoFindThresh * (sMax - sMin)
        If sDelta <= 0 Then Exit Sub

        ' A maximum counts once the profile has risen sDelta from the last low and then fallen
        ' sDelta from the maximum.
        iPeaks = 0
        bLookForMax = False
        sMaxVal = sY(1)
        iMaxPos = 1
        sMinVal = sY(1)
        For i = 2 To n
            If sY(i) > sMaxVal Then
                sMaxVal = sY(i)
                iMaxPos = i
            End If
            ' sMinVal tracks the lowest point since the last accepted peak; after each peak it
            ' restarts from the point where the fall was confirmed.
            If sY(i) < sMinVal Then sMinVal = sY(i)
            If bLookForMax Then
                If sY(i) < sMaxVal - sDelta Then
                    ' Peaks beyond 500 are dropped, which keeps iPeakPos, sized 0 to 501, within
                    ' bounds.
                    If iPeaks < 500 Then
                        iPeaks = iPeaks + 1
                        iPeakPos(iPeaks) = iMaxPos
                    End If
                    sMinVal = sY(i)
                    bLookForMax = False
                End If
            Else
                If sY(i) > sMinVal + sDelta Then
                    sMaxVal = sY(i)
                    iMaxPos = i
                    bLookForMax = True
                End If
            End If
        Next i

        ' Each peak ends at the valley nearest it on either side, before the neighbouring peak.
        For k = 1 To iPeaks
            iLow = 1
            iHigh = n
            ' The search stops at the neighbouring peaks, so two adjacent peaks can end at the
            ' same valley point.
            If k > 1 Then iLow = iPeakPos(k - 1)
            If k < iPeaks Then iHigh = iPeakPos(k + 1)
            iPPX1(k) = DSDensityValley(sY, iPeakPos(k), iLow)
            iPPX2(k) = DSDensityValley(sY, iPeakPos(k), iHigh)
        Next k

        For k = 1 To iPeaks
            ' Peaks narrower than iGelAutoFindPeakWidth in lane X units are dropped, as are those
            ' under one plot pixel wide. The peaks kept are numbered from 1 without gaps.
            If sDensityLaneX(iSegBoxIndex, iPPX2(k)) - sDensityLaneX(iSegBoxIndex, iPPX1(k)) >= iGelAutoFindPeakWidth Then
                iXP = DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iPPX1(k)))
                iXP2 = DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iPPX2(k)))
                If iXP2 > iXP Then
                    iPeakCount = iPeakCount + 1
                    ' Baseline ends sit on the raw profile values at the valley points, even when
                    ' the search used smoothed values.
                    DSDensityNewPeak(iPeakCount, iXP, DSDensityPixelY(sDensityLaneY(iSegBoxIndex, iPPX1(k))), iXP2, DSDensityPixelY(sDensityLaneY(iSegBoxIndex, iPPX2(k))))
                End If
            End If
        Next k

        PictureBoxDensityMain.Refresh()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDensityFindPeaks"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Shows the peaks stored for the current lane (DSDensityStorePeaks), which start after slot
    ''' iPeakIndex, at the plot's present size.
    ''' </summary>
    Private Sub DSDensityRestorePeaks()
        On Error GoTo ErrorHandler

        Dim k As Integer

        iPeakCount = 0
        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Then Exit Sub

        ' Stored ends are fractions of the plot size measured from the margins; X1 of 0.25 on a
        ' 400-pixel plot with margin 30 gives 130.
        For k = 1 To iDensityNumPeak(iSegBoxIndex)
            ' iPeakCount rises with each peak, so it always matches the number of shapes made so
            ' far.
            iPeakCount = k
            DSDensityNewPeak(k, CInt(sDensityNumPeakX1(iPeakIndex + k) * iDensityGraphWidth) + iDensityGraphMarginX, _
                             CInt(sDensityNumPeakY1(iPeakIndex + k) * iDensityGraphHeight) + iDensityGraphMarginY, _
                             CInt(sDensityNumPeakX2(iPeakIndex + k) * iDensityGraphWidth) + iDensityGraphMarginX, _
                             CInt(sDensityNumPeakY2(iPeakIndex + k) * iDensityGraphHeight) + iDensityGraphMarginY)
        Next k

        PictureBoxDensityMain.Refresh()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDensityRestorePeaks"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Moves the baselines with the plot when its size changed since the last drawing
    ''' (iDensityGraphWidthOld, iDensityGraphHeightOld).
    ''' </summary>
    Private Sub DSDensitySetBaselineNewPositions()
        On Error GoTo ErrorHandler

        Dim k As Integer

        ' No earlier size has been recorded, so there is nothing to scale from.
        If iDensityGraphWidthOld <= 0 Or iDensityGraphHeightOld <= 0 Then Exit Sub
        If iDensityGraphWidthOld = iDensityGraphWidth And iDensityGraphHeightOld = iDensityGraphHeight Then Exit Sub

        For k = 1 To iPeakCount
            ' Each end keeps its position relative to the plot: X1 of 130 with margin 30, when the
            ' width goes from 400 to 600, becomes 30 + 100 * 1.5 = 180.
            LineShapeDensityBaseline(k).X1 = CInt((LineShapeDensityBaseline(k).X1 - iDensityGraphMarginX) * (iDensityGraphWidth / iDensityGraphWidthOld)) + iDensityGraphMarginX
            LineShapeDensityBaseline(k).X2 = CInt((LineShapeDensityBaseline(k).X2 - iDensityGraphMarginX) * (iDensityGraphWidth / iDensityGraphWidthOld)) + iDensityGraphMarginX
            LineShapeDensityBaseline(k).Y1 = CInt((LineShapeDensityBaseline(k).Y1 - iDensityGraphMarginY) * (iDensityGraphHeight / iDensityGraphHeightOld)) + iDensityGraphMarginY
            LineShapeDensityBaseline(k).Y2 = CInt((LineShapeDensityBaseline(k).Y2 - iDensityGraphMarginY) * (iDensityGraphHeight / iDensityGraphHeightOld)) + iDensityGraphMarginY
            ' After a peak's ends change, the peak's other shapes are realigned through
            ' DSDensityLineAdjust, as DSDensityShowPeak also does.
            DSDensityLineAdjust(k)
        Next k

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDensitySetBaselineNewPositions"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** Density helpers ***
    '###############################################################
    Private Function DSDensityPixelX(ByVal sX As Single) As Integer
        ' Linear map in which sGelXmin falls on the left margin and sGelXmax on margin + width; X
        ' 150 in a 100 to 300 range, on a 400-pixel plot with margin 30, gives 130.
        Return CInt(((sX - sGelXmin) / sGelXdif) * iDensityGraphWidth) + iDensityGraphMarginX
    End Function

    Private Function DSDensityPixelY(ByVal sY As Single) As Integer
        ' Y is flipped so larger values sit higher: sGelYmin lands on the bottom edge (margin +
        ' height) and sGelYmax on the top margin.
        Return CInt(iDensityGraphHeight - (sY - sGelYmin) / sGelYdif * iDensityGraphHeight) + iDensityGraphMarginY
    End Function

    ''' <summary>The profile point of the current lane nearest plot pixel iX.</summary>
    Private Function DSDensityPointAtPixel(ByVal iX As Integer) As Integer
        Dim i As Integer
        Dim iPoint As Integer = 1
        For i = 1 To iDensityLaneN(iSegBoxIndex)
            ' The strict comparison keeps the earlier point on ties; an empty lane returns 1.
            If Abs(DSDensityPixelX(sDensityLaneX(iSegBoxIndex, i)) - iX) < Abs(DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iPoint)) - iX) Then iPoint = i
        Next i
        Return iPoint
    End Function

    ''' <summary>
    ''' The low point between iFrom and iTo nearest iFrom: the first point, going from iFrom,
    ''' within 1% of iFrom's height above the lowest value of the stretch.
    ''' </summary>
    Private Function DSDensityValley(ByVal sY() As Single, ByVal iFrom As Integer, ByVal iTo As Integer) As Integer
        Dim i As Integer
        Dim iStep As Integer
        Dim sMin As Single
        Dim sTolerance As Single

        iStep = 1
        ' The search can walk either way, so iTo may lie left of iFrom.
        If iTo < iFrom Then iStep = -1
        sMin = sY(iFrom)
        For i = iFrom To iTo Step iStep
            If sY(i) < sMin Then sMin = sY(i)
        Next i
        ' Example: a height of 100 at iFrom and a stretch low of 20 give a tolerance of 0.8. The
        ' first point at or below 20.8, counting from iFrom, is returned, so a long flat valley
        ' ends at its edge nearest the peak.
        sTolerance = 0.01 * (sY(iFrom) - sMin)
        For i = iFrom To iTo Step iStep
            If sY(i) <= sMin + sTolerance Then Return i
        Next i
        Return iTo
    End Function

    ''' <summary>Builds peak k's shapes with the given baseline ends and shows them.</summary>
    Private Sub DSDensityNewPeak(ByVal k As Integer, ByVal iX1 As Integer, ByVal iY1 As Integer, ByVal iX2 As Integer, ByVal iY2 As Integer)
        ' Slot k's shapes are created before its baseline ends are written.
        CreateDensityShapes(k)
        LineShapeDensityBaseline(k).X1 = iX1
        LineShapeDensityBaseline(k).Y1 = iY1
        LineShapeDensityBaseline(k).X2 = iX2
        LineShapeDensityBaseline(k).Y2 = iY2
        DSDensityShowPeak(k)
    End Sub

    ''' <summary>Colours (odd and even peaks alternate), names and shows peak k at its baseline.</summary>
    Private Sub DSDensityShowPeak(ByVal k As Integer)
        Dim colorPeak As Color

        ' Odd peaks take iGelProfileColor and even peaks iGelProfileColor2, so neighbouring peaks
        ' differ in colour.
        If k Mod 2 = 1 Then colorPeak = formMain.myQBColor(iGelProfileColor)
        If k Mod 2 = 0 Then colorPeak = formMain.myQBColor(iGelProfileColor2)
        LineShapeDensityBaseline(k).BorderColor = colorPeak
        RectangleShapeDensityDragBox1(k).BorderColor = colorPeak
        RectangleShapeDensityDragBox2(k).BorderColor = colorPeak
        RectangleShapeDensityDragBox1(k).FillColor = colorPeak
        RectangleShapeDensityDragBox2(k).FillColor = colorPeak
        LineShapeDensityDragVertical1(k).BorderColor = Color.LightGray
        LineShapeDensityDragVertical2(k).BorderColor = Color.LightGray
        RectangleShapeDensitySide(k).BorderColor = colorPeak
        LabelDensityPeakName(k).ForeColor = colorPeak
        LabelDensityPeakArea(k).ForeColor = colorPeak
        LabelDensitySide(k).ForeColor = colorPeak
        ' Peak names are the lane name, a dash and the slot, such as 3-2 for lane 3's second peak,
        ' so renumbering renames the peaks.
        LabelDensityPeakName(k).Text = cSegName(iSegBoxIndex) & "-" & CStr(k)
        LabelDensitySide(k).Text = cSegName(iSegBoxIndex) & "-" & CStr(k)

        DSDensityLineAdjust(k)

        LineShapeDensityBaseline(k).Visible = True
        LineShapeDensityDragVertical1(k).Visible = True
        LineShapeDensityDragVertical2(k).Visible = True
        RectangleShapeDensityDragBox1(k).Visible = True
        RectangleShapeDensityDragBox2(k).Visible = True
        LabelDensityPeakName(k).Visible = True
        RectangleShapeDensitySide(k).Visible = True
        LabelDensitySide(k).Visible = True
    End Sub

    ''' <summary>
    ''' Waits for a click on the density profile (Esc cancels). Returns 1 for the left button, 2
    ''' for the right, 0 when cancelled; the click point is left in iTXA, iTYA.
    ''' </summary>
    Private Function DSDensityWaitClick(ByVal cPrompt As String) As Integer
        Dim cText As String
        Dim iClick As Integer

        cText = ButtonGelAnalyze.Text
        ButtonGelAnalyze.Text = cPrompt
        ' The tool panel is disabled during the wait; each handler also refuses to start while
        ' iDensityClickFlag is not 0, so only one wait runs at a time.
        PanelGelToolsDensity.Enabled = False
        ' iKKFlag is cleared so that an earlier Esc does not cancel at once. The loop ends when
        ' iDensityClickFlag leaves 1 (2 for a left click, 3 for a right), when Esc is stored in
        ' iKKFlag, or when iLocalExit is set.
        iKKFlag = 0
        iDensityClickFlag = 1
        Do While iDensityClickFlag = 1 And iKKFlag <> Keys.Escape And iLocalExit = 0
            Application.DoEvents()
            ' The 10 ms sleep keeps the polling loop from running flat out between messages.
            System.Threading.Thread.Sleep(10)
        Loop
        iClick = 0
        If iDensityClickFlag = 2 Then iClick = 1
        If iDensityClickFlag = 3 Then iClick = 2
        ' Setting the flag back to 0 lets the density handlers start again.
        iDensityClickFlag = 0
        PanelGelToolsDensity.Enabled = True
        ButtonGelAnalyze.Text = cText
        Return iClick
    End Function

    '###############################################################
    ' *** Density toolbar ***
    '###############################################################
    Private Sub ButtonDensityAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityAdd.Click
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim k As Integer
        Dim iPos As Integer
        Dim iX As Integer
        Dim iLowPixel As Integer
        Dim iHighPixel As Integer
        Dim iPoint As Integer
        Dim iLow As Integer
        Dim iHigh As Integer
        Dim iLeft As Integer
        Dim iRight As Integer
        Dim sY() As Single

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or iDensityClickFlag <> 0 Then Exit Sub
        If DSDensityWaitClick("Click on the Density Profile where the Peak is to be Added...") <> 1 Then Exit Sub
        ' The click point is copied out, and the shared iTXA/iTYA are cleared because other
        ' routines use them as offsets.
        iX = iTXA
        iTXA = 0
        iTYA = 0

        ' Peaks cannot overlap, so the click must fall between two baselines.
        iPos = 0
        For k = 1 To iPeakCount
            If iX >= LineShapeDensityBaseline(k).X1 And iX <= LineShapeDensityBaseline(k).X2 Then
                MessageBox.Show("A Peak already exists at this location. Density Profile peaks cannot overlap.", "Add Peak", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' iPos ends as the last peak lying wholly left of the click, given peaks in
            ' left-to-right slot order; the new peak takes slot iPos + 1.
            If LineShapeDensityBaseline(k).X2 < iX Then iPos = k
        Next k
        iLowPixel = iDensityGraphMarginX
        iHighPixel = iDensityGraphMarginX + iDensityGraphWidth
        ' The free stretch runs from the left neighbour's right end to the right neighbour's left
        ' end, or to the plot edges where there is no neighbour.
        If iPos > 0 Then iLowPixel = LineShapeDensityBaseline(iPos).X2
        If iPos < iPeakCount Then iHighPixel = LineShapeDensityBaseline(iPos + 1).X1

        ' The new peak runs to the valleys nearest the click on either side, inside its
        ' neighbours; where the profile is flat it gets 10 pixels on each side.
        ReDim sY(iDensityLaneN(iSegBoxIndex))
        For i = 1 To iDensityLaneN(iSegBoxIndex)
            sY(i) = sDensityLaneY(iSegBoxIndex, i)
        Next i
        iPoint = DSDensityPointAtPixel(iX)
        iLow = DSDensityPointAtPixel(iLowPixel)
        iHigh = DSDensityPointAtPixel(iHighPixel)
        ' The nearest point may lie just outside the free stretch; stepping one point inward keeps
        ' the new baseline from reaching into a neighbour.
        If DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iLow)) < iLowPixel And iLow < iPoint Then iLow = iLow + 1
        If DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iHigh)) > iHighPixel And iHigh > iPoint Then iHigh = iHigh - 1
        iLeft = DSDensityValley(sY, iPoint, iLow)
        iRight = DSDensityValley(sY, iPoint, iHigh)
        If iLeft = iPoint Then iLeft = DSDensityPointAtPixel(Max(iLowPixel, iX - 10))
        If iRight = iPoint Then iRight = DSDensityPointAtPixel(Min(iHighPixel, iX + 10))
        iXP = DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iLeft))
        iXP2 = DSDensityPixelX(sDensityLaneX(iSegBoxIndex, iRight))
        ' Rejects ends that fall outside the free stretch, or a baseline narrower than 2 pixels.
        If iXP < iLowPixel Or iXP2 > iHighPixel Or iXP2 - iXP < 2 Then
            MessageBox.Show("There is no room for a Peak at this location. Density Profile peaks cannot overlap.", "Add Peak", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The peaks right of the new one move up one slot.
        iPeakCount = iPeakCount + 1
        ' The store update is called after the count rises, as ButtonDensityFind_Click also does.
        DSDensityStorePeaksAdd()
        CreateDensityShapes(iPeakCount)
        ' Copying runs from the top slot down, so no slot is overwritten before it is copied. With
        ' 3 peaks and the new one in slot 2, slot 4 takes slot 3, and slot 3 takes slot 2.
        For k = iPeakCount To iPos + 2 Step -1
            LineShapeDensityBaseline(k).X1 = LineShapeDensityBaseline(k - 1).X1
            LineShapeDensityBaseline(k).X2 = LineShapeDensityBaseline(k - 1).X2
            LineShapeDensityBaseline(k).Y1 = LineShapeDensityBaseline(k - 1).Y1
            LineShapeDensityBaseline(k).Y2 = LineShapeDensityBaseline(k - 1).Y2
        Next k
        LineShapeDensityBaseline(iPos + 1).X1 = iXP
        LineShapeDensityBaseline(iPos + 1).Y1 = DSDensityPixelY(sDensityLaneY(iSegBoxIndex, iLeft))
        LineShapeDensityBaseline(iPos + 1).X2 = iXP2
        LineShapeDensityBaseline(iPos + 1).Y2 = DSDensityPixelY(sDensityLaneY(iSegBoxIndex, iRight))
        ' Every peak is shown again, so names and alternating colours follow the new slot numbers.
        For k = 1 To iPeakCount
            DSDensityShowPeak(k)
        Next k
        PictureBoxDensityMain.Refresh()
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityAdd_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>A left click deletes the peak clicked on, a right click deletes all peaks.</summary>
    Private Sub ButtonDensityDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityDelete.Click
        On Error GoTo ErrorHandler

        Dim k As Integer
        Dim iPeak As Integer
        Dim iClick As Integer
        Dim iX As Integer

        ' There must be at least one peak to delete.
        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or iDensityClickFlag <> 0 Or iPeakCount = 0 Then Exit Sub
        iClick = DSDensityWaitClick("Click on the Peak to be Deleted (Right Click: Delete All Peaks)...")
        iX = iTXA
        iTXA = 0
        iTYA = 0

        If iClick = 1 Then
            iPeak = 0
            For k = 1 To iPeakCount
                ' Where two baselines share an end point, a click there selects the later peak.
                If iX >= LineShapeDensityBaseline(k).X1 And iX <= LineShapeDensityBaseline(k).X2 Then iPeak = k
            Next k
            If iPeak = 0 Then Exit Sub
            ' The peaks right of it move down one slot, and the last slot's shapes go.
            For k = iPeak To iPeakCount - 1
                LineShapeDensityBaseline(k).X1 = LineShapeDensityBaseline(k + 1).X1
                LineShapeDensityBaseline(k).X2 = LineShapeDensityBaseline(k + 1).X2
                LineShapeDensityBaseline(k).Y1 = LineShapeDensityBaseline(k + 1).Y1
                LineShapeDensityBaseline(k).Y2 = LineShapeDensityBaseline(k + 1).Y2
            Next k
            DeleteDensityShapes(iPeakCount)
            iPeakCount = iPeakCount - 1
            ' The count is lowered before DSDensityStorePeaksDelete, the reverse of the order used
            ' when adding.
            DSDensityStorePeaksDelete()
            For k = 1 To iPeakCount
                DSDensityShowPeak(k)
            Next k
        End If

        If iClick = 2 Then
            ' Peaks are removed from the last slot down, with one store update per peak, each made
            ' with the count already lowered.
            For k = iPeakCount To 1 Step -1
                DeleteDensityShapes(k)
                iPeakCount = k - 1
                DSDensityStorePeaksDelete()
            Next k
        End If

        PictureBoxDensityMain.Refresh()
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityDelete_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>Asks for the peak find settings and finds the lane's peaks again.</summary>
    Private Sub ButtonDensityFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityFind.Click
        On Error GoTo ErrorHandler

        Dim k As Integer
        Dim n As Integer

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or iDensityClickFlag <> 0 Then Exit Sub

        ' The dialog is sized to the panel plus the fixed border allowance and a 4-pixel margin.
        formGelMessages.PanelGelDensityAutoFind.Size = New Size(470, 262)
        formGelMessages.Width = formGelMessages.PanelGelDensityAutoFind.Width + iClientFixedSingleWidth + 4
        formGelMessages.Height = formGelMessages.PanelGelDensityAutoFind.Height + iClientFixedSingleHeight + 4
        formGelMessages.PanelGelDensityAutoFind.Left = 3
        formGelMessages.PanelGelDensityAutoFind.Top = 3
        cMessagePage = "GelDensityAutoFind"
        ' Disposing the default form instance after the modal dialog means the next use creates a
        ' fresh form.
        formGelMessages.ShowDialog()
        formGelMessages.Dispose()
        Application.DoEvents()

        ' 1 is OK; Cancel leaves the peaks as they are.
        If iMessageReturnFlag1 <> 1 Then Exit Sub

        ' Old peaks are removed before the search, with one store update per peak, as in the
        ' right-click delete.
        For k = iPeakCount To 1 Step -1
            DeleteDensityShapes(k)
            iPeakCount = k - 1
            DSDensityStorePeaksDelete()
        Next k
        DSDensityFindPeaks()
        ' Stored peaks of the later lanes make room for the new ones, one at a time.
        n = iPeakCount
        For k = 1 To n
            iPeakCount = k
            DSDensityStorePeaksAdd()
        Next k
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityFind_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>Sets every baseline of the lane to the level clicked on the profile.</summary>
    Private Sub ButtonDensityBaseline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityBaseline.Click
        On Error GoTo ErrorHandler

        Dim k As Integer
        Dim iY As Integer

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or iDensityClickFlag <> 0 Then Exit Sub
        If iPeakCount = 0 Then
            MessageBox.Show("There are no Peaks in this Density Profile to set the Baseline for.", "Set Baseline", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If DSDensityWaitClick("Click on the Density Profile at the Baseline level for all Peaks...") <> 1 Then Exit Sub
        iY = iTYA
        iTXA = 0
        iTYA = 0
        ' The click is clamped to the plot, so a click above the top margin sets every baseline on
        ' the top edge.
        If iY < iDensityGraphMarginY Then iY = iDensityGraphMarginY
        If iY > iDensityGraphMarginY + iDensityGraphHeight Then iY = iDensityGraphMarginY + iDensityGraphHeight

        For k = 1 To iPeakCount
            LineShapeDensityBaseline(k).Y1 = iY
            LineShapeDensityBaseline(k).Y2 = iY
            DSDensityLineAdjust(k)
        Next k
        PictureBoxDensityMain.Refresh()
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityBaseline_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Lays three Gaussian peaks over the upper left of the profile to be dragged and sized over
    ''' overlapping peaks; Enter resolves them into baselines (DSDensityResolveBaselines), Esc
    ''' leaves the peaks as they were.
    ''' </summary>
    Private Sub ButtonDensityResolve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityResolve.Click
        On Error GoTo ErrorHandler

        Dim j As Integer
        Dim iWidth As Integer
        Dim cText As String

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or bDensityResolveFlag Or iDensityClickFlag <> 0 Then Exit Sub

        ' Each Gaussian box is an eighth of the plot's width (at least 20) and half its height; on
        ' a 400 by 300 plot that is 50 by 150, with boxes placed 54 pixels apart.
        iWidth = Max(20, iDensityGraphWidth \ 8)
        For j = 1 To 3
            PictureBoxDensityResolve(j) = New PictureBox
            If j = 1 Then PictureBoxDensityResolve(j).BackgroundImage = My.Resources.gelDensityResolveRed
            If j = 2 Then PictureBoxDensityResolve(j).BackgroundImage = My.Resources.gelDensityResolveBlue
            If j = 3 Then PictureBoxDensityResolve(j).BackgroundImage = My.Resources.gelDensityResolveGreen
            PictureBoxDensityResolve(j).BackgroundImageLayout = ImageLayout.Stretch
            PictureBoxDensityResolve(j).BackColor = Color.Transparent
            PictureBoxDensityResolve(j).Size = New Size(iWidth, Max(20, iDensityGraphHeight \ 2))
            PictureBoxDensityResolve(j).Location = New Point(iDensityGraphMarginX + 2 + (j - 1) * (iWidth + 4), iDensityGraphMarginY + 2)
            ' Disabled, so the mouse reaches the profile below, which moves and sizes the boxes.
            PictureBoxDensityResolve(j).Enabled = False
            PictureBoxDensityResolve(j).Parent = PictureBoxDensityMain
            PictureBoxDensityResolve(j).BringToFront()
            bDensityBoxMovedFlag(j) = False
        Next j
        iDensityBoxIndex = 0
        bDensityResolveFlag = True
        cText = ButtonGelAnalyze.Text
        ButtonGelAnalyze.Text = "Drag the Gaussian Peaks over the Profile, then press Enter (Esc: Cancel)"

        ' Resolution runs only if iKKFlag is 1 when DSDigKey returns and iLocalExit is 0; any
        ' other outcome leaves the peaks unchanged.
        DSDigKey()

        bDensityResolveFlag = False
        ButtonGelAnalyze.Text = cText
        If iKKFlag = 1 And iLocalExit = 0 Then DSDensityResolveBaselines()

        ' The boxes are removed and disposed whether the step was resolved or cancelled.
        For j = 1 To 3
            PictureBoxDensityMain.Controls.Remove(PictureBoxDensityResolve(j))
            PictureBoxDensityResolve(j).Dispose()
            PictureBoxDensityResolve(j) = Nothing
            bDensityBoxMovedFlag(j) = False
        Next j
        iDensityBoxIndex = 0
        iSegBoxDragType = 0
        PictureBoxDensityMain.Cursor = Cursors.Default
        If iLocalExit = 0 Then PBDrawMain()
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityResolve_Click"
        GeneralErrorHandler()
    End Sub

    ''' <summary>Saves the current lane's profile as (x,y) data through formSave.</summary>
    Private Sub ButtonDensitySaveXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensitySaveXY.Click
        On Error GoTo ErrorHandler

        Dim i As Integer

        If iSegBoxIndex < 1 Or iSegBoxIndex > iGelNum Or iDensityClickFlag <> 0 Then Exit Sub

        ' The profile is copied into the shared 1-based sXTT/sYTT arrays, with iXYNum points,
        ' before formSave is opened for the SaveGelDensity page.
        iXYNum = iDensityLaneN(iSegBoxIndex)
        For i = 1 To iXYNum
            sXTT(i) = sDensityLaneX(iSegBoxIndex, i)
            sYTT(i) = sDensityLaneY(iSegBoxIndex, i)
        Next i

        cSavePage = "SaveGelDensity"
        formSave.ShowDialog()
        formSave.Dispose()
        Application.DoEvents()
        ButtonDensityQuantify.Focus()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensitySaveXY_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub ButtonDensityHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDensityHelp.Click

        ' While the Gaussian peaks are out the help is about resolving them.
        If bDensityResolveFlag Then
            cHelpPage = "HelpToolsDensityResolve"
        Else
            cHelpPage = "HelpToolsDensityGeneral"
        End If

        ' The form is sized to the 600 by 465 panel plus its own border, found as the outer size
        ' minus the client size.
        formGelHelp.PanelHelpOptions.Width = 600
        formGelHelp.PanelHelpOptions.Height = 465
        formGelHelp.Width = formGelHelp.PanelHelpOptions.Width + (formGelHelp.Width - formGelHelp.ClientSize.Width)
        formGelHelp.Height = formGelHelp.PanelHelpOptions.Height + (formGelHelp.Height - formGelHelp.ClientSize.Height)
        formGelHelp.PanelHelpOptions.Left = 0
        formGelHelp.PanelHelpOptions.Top = 0
        formGelHelp.ShowDialog()
        formGelHelp.Dispose()
        Application.DoEvents()

    End Sub

End Class
