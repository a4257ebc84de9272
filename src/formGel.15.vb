' Lays out the density graph's peak markers, stores peak baselines as graph fractions, shifts the
' flat per-peak arrays when peaks are inserted or removed, and measures each peak's area above a
' sloped baseline. DSDensityFindArea works as a two-step toggle driven by the quantify button's
' image. The first call integrates every peak of gel box iSegBoxIndex, draws the fills and writes
' results at the running index iPeakIndex. The next call clears the graph and advances
' iSegBoxIndex, then either finds new peaks or restores peaks saved by DSDensityStorePeaks. All
' state is form-level: iPeakCount, iPeakIndex, iPeakIndex2, iSegBoxIndex and the peak arrays.
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Density Module"

    ''' <summary>
    ''' Positions every marker for peak myIndex from the endpoints of its baseline shape, so the
    ''' baseline must already be placed before this is called. Any runtime error goes to the
    ''' handler, which records the location for GeneralErrorHandler.
    ''' </summary>
    Private Sub DSDensityLineAdjust(ByVal myIndex As Integer)

        On Error GoTo DSDensityLineAdjustError

        ' Each drag line is vertical at one baseline end and spans the full graph height inside
        ' the top margin.
        LineShapeDensityDragVertical1(myIndex).X1 = LineShapeDensityBaseline(myIndex).X1
        LineShapeDensityDragVertical1(myIndex).X2 = LineShapeDensityBaseline(myIndex).X1
        LineShapeDensityDragVertical1(myIndex).Y1 = 0 + iDensityGraphMarginY
        LineShapeDensityDragVertical1(myIndex).Y2 = iDensityGraphHeight + iDensityGraphMarginY
        LineShapeDensityDragVertical2(myIndex).X1 = LineShapeDensityBaseline(myIndex).X2
        LineShapeDensityDragVertical2(myIndex).X2 = LineShapeDensityBaseline(myIndex).X2
        LineShapeDensityDragVertical2(myIndex).Y1 = 0 + iDensityGraphMarginY
        LineShapeDensityDragVertical2(myIndex).Y2 = iDensityGraphHeight + iDensityGraphMarginY
        ' Drag boxes are centred on the endpoints, hence the half width and half height offsets.
        RectangleShapeDensityDragBox1(myIndex).Left = LineShapeDensityBaseline(myIndex).X1 - (RectangleShapeDensityDragBox1(myIndex).Width / 2)
        RectangleShapeDensityDragBox1(myIndex).Top = LineShapeDensityBaseline(myIndex).Y1 - (RectangleShapeDensityDragBox1(myIndex).Height / 2)
        RectangleShapeDensityDragBox2(myIndex).Left = LineShapeDensityBaseline(myIndex).X2 - (RectangleShapeDensityDragBox2(myIndex).Width / 2)
        RectangleShapeDensityDragBox2(myIndex).Top = LineShapeDensityBaseline(myIndex).Y2 - (RectangleShapeDensityDragBox2(myIndex).Height / 2)

        RectangleShapeDensitySide(myIndex).Left = 1
        RectangleShapeDensitySide(myIndex).Width = PictureBoxDensitySide.Width - 2
        ' Maps the baseline's X span onto the side box's height. With margin 10, width 200, X1 110
        ' and height 400, Top is (100/200)*400 = 200. Direction 2 flips from the bottom using X2,
        ' so X2 150 gives 400 - 280 = 120.
        If iGelScanDirection = 1 Then RectangleShapeDensitySide(myIndex).Top = (LineShapeDensityBaseline(myIndex).X1 - iDensityGraphMarginX) / iDensityGraphWidth * PictureBoxDensitySide.ClientSize.Height
        If iGelScanDirection = 2 Then RectangleShapeDensitySide(myIndex).Top = PictureBoxDensitySide.ClientSize.Height - ((LineShapeDensityBaseline(myIndex).X2 - iDensityGraphMarginX) / iDensityGraphWidth * PictureBoxDensitySide.ClientSize.Height)
        ' The height is the span fraction of the box height less 2. With X1 110 and X2 150 that is
        ' 40/200*400 - 2 = 78.
        RectangleShapeDensitySide(myIndex).Height = (((LineShapeDensityBaseline(myIndex).X2 - LineShapeDensityBaseline(myIndex).X1) / iDensityGraphWidth) * PictureBoxDensitySide.ClientSize.Height) - 2
        LabelDensityPeakName(myIndex).Left = (LineShapeDensityBaseline(myIndex).X1 + LineShapeDensityBaseline(myIndex).X2 - LabelDensityPeakName(myIndex).Width) / 2
        ' Odd and even peaks put their name labels on two rows, at -1 and 7.
        If (myIndex Mod 2) = 1 Then LabelDensityPeakName(myIndex).Top = -1
        If (myIndex Mod 2) = 0 Then LabelDensityPeakName(myIndex).Top = 7
        LabelDensitySide(myIndex).Left = RectangleShapeDensitySide(myIndex).Left + 1
        LabelDensitySide(myIndex).Top = RectangleShapeDensitySide(myIndex).Top + 1

        ' Every shape is raised and then the two drag lines are sent back. The final order leaves
        ' the lines behind the boxes and labels, so the boxes stay on top.
        If bDensityResolveFlag = False Then
            LineShapeDensityDragVertical1(myIndex).BringToFront()
            LineShapeDensityDragVertical2(myIndex).BringToFront()
            RectangleShapeDensityDragBox1(myIndex).BringToFront()
            RectangleShapeDensityDragBox2(myIndex).BringToFront()
            RectangleShapeDensitySide(myIndex).BringToFront()
            LabelDensityPeakName(myIndex).BringToFront()
            LabelDensityPeakArea(myIndex).BringToFront()
            LabelDensitySide(myIndex).BringToFront()
            LineShapeDensityDragVertical1(myIndex).SendToBack()
            LineShapeDensityDragVertical2(myIndex).SendToBack()
        End If

        Exit Sub

DSDensityLineAdjustError:
        cLocation = "formGel: DSDensityLineAdjust"
        GeneralErrorHandler()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Saves slots iPeakIndex2+1 to iPeakIndex2+iPeakCount as fractions of the graph size, with the
    ''' margins removed. With margin 10 and width 200, X1 110 is stored as 0.5. Setting the flag
    ''' makes the continue step in DSDensityFindArea restore these peaks rather than search again.
    ''' </summary>
    Private Sub DSDensityStorePeaks()
        For idcounter = 1 To iPeakCount
            sDensityNumPeakX1(iPeakIndex2 + idcounter) = (LineShapeDensityBaseline(idcounter).X1 - iDensityGraphMarginX) / iDensityGraphWidth
            sDensityNumPeakX2(iPeakIndex2 + idcounter) = (LineShapeDensityBaseline(idcounter).X2 - iDensityGraphMarginX) / iDensityGraphWidth
            sDensityNumPeakY1(iPeakIndex2 + idcounter) = (LineShapeDensityBaseline(idcounter).Y1 - iDensityGraphMarginY) / iDensityGraphHeight
            sDensityNumPeakY2(iPeakIndex2 + idcounter) = (LineShapeDensityBaseline(idcounter).Y2 - iDensityGraphMarginY) / iDensityGraphHeight
        Next idcounter
        iDensityNumPeak(iSegBoxIndex) = iPeakCount
        bDensityStoredPeaks(iSegBoxIndex) = True
    End Sub

    ''' <summary>
    ''' iGreater is the total peak count over all gel boxes, using the live iPeakCount for the
    ''' current box. The loop then moves every entry from iGreater down to iPeakIndex+iPeakCount up
    ''' one slot.
    ''' </summary>
    Private Sub DSDensityStorePeaksAdd()
        Dim iGreater As Integer = 0
        For idcounter = 1 To iGelNum
            If idcounter <> iSegBoxIndex Then iGreater += iDensityNumPeak(idcounter)
            If idcounter = iSegBoxIndex Then iGreater += iPeakCount
        Next idcounter
        ' The loop walks backward so that each entry is copied before it is overwritten. With
        ' iGreater 10 and a start of 7, the moves are 10→11, 9→10, 8→9 and 7→8. Slot 7 keeps its
        ' old value until the caller replaces it. If iGreater is below the start, nothing moves.
        For idcounter = iGreater To iPeakIndex + iPeakCount Step -1
            sDensityNumPeakX1(idcounter + 1) = sDensityNumPeakX1(idcounter)
            sDensityNumPeakX2(idcounter + 1) = sDensityNumPeakX2(idcounter)
            sDensityNumPeakY1(idcounter + 1) = sDensityNumPeakY1(idcounter)
            sDensityNumPeakY2(idcounter + 1) = sDensityNumPeakY2(idcounter)
            sDensityNumPeakL1(idcounter + 1) = sDensityNumPeakL1(idcounter)
            sDensityNumPeakL2(idcounter + 1) = sDensityNumPeakL2(idcounter)
        Next idcounter
    End Sub

    ''' <summary>
    ''' Counts the peaks the same way as DSDensityStorePeaksAdd, then closes the gap at slot
    ''' iPeakIndex+iPeakCount+1 by pulling later entries down one.
    ''' </summary>
    Private Sub DSDensityStorePeaksDelete()
        Dim iGreater As Integer = 0
        For idcounter = 1 To iGelNum
            If idcounter <> iSegBoxIndex Then iGreater += iDensityNumPeak(idcounter)
            If idcounter = iSegBoxIndex Then iGreater += iPeakCount
        Next idcounter
        ' The copy runs forward because each target sits below its source. With a start of 7 and
        ' iGreater 10, the moves are 9→8, 10→9, 11→10 and 12→11, so the reads reach iGreater+2.
        For idcounter = iPeakIndex + iPeakCount To iGreater
            sDensityNumPeakX1(idcounter + 1) = sDensityNumPeakX1(idcounter + 2)
            sDensityNumPeakX2(idcounter + 1) = sDensityNumPeakX2(idcounter + 2)
            sDensityNumPeakY1(idcounter + 1) = sDensityNumPeakY1(idcounter + 2)
            sDensityNumPeakY2(idcounter + 1) = sDensityNumPeakY2(idcounter + 2)
            sDensityNumPeakL1(idcounter + 1) = sDensityNumPeakL1(idcounter + 2)
            sDensityNumPeakL2(idcounter + 1) = sDensityNumPeakL2(idcounter + 2)
        Next idcounter
    End Sub

    Private Sub DSDensityFindArea()

        On Error GoTo DSDensityFindAreaError

        ' Once every gel box has been handled, the call does nothing. This exit comes before the
        ' pen is created, so there is nothing to dispose.
        If iSegBoxIndex > iGelNum Then Exit Sub

        Dim idcounter, iTemp1, iTemp2, iCurrY, iCurrY2 As Integer
        Dim iltemp, irtemp As Integer
        Dim iHalfDist As Single
        Dim sDensityAreaI As Single
        Dim gelPenBack As Pen
        ' Tint pen for the area under the baseline. Each later exit path (finish, continue and
        ' error) disposes it.
        gelPenBack = New Pen(Color.Red, 1)
        Dim background1 As Single
        Dim background2 As Single
        Dim tempSide As Single
        Dim tempX As Single
        Dim tempXl As Single
        Dim tempXr As Single
        Dim tempY As Single
        Dim tempYAvg As Single
        Dim tempBaseY As Single
        Dim iPeaks As Integer = 0

        gelPen.Color = Color.Black

        ' The button image serves as the mode. Quantify with no peaks records zero peaks and goes
        ' straight to finish. Continue jumps to the advance step. Only Quantify with peaks falls
        ' through to integration.
        If iPeakCount = 0 And ButtonDensityQuantify.Image Is ImageDensityQuantify.Image Then
            iDensityNumPeak(iSegBoxIndex) = 0
            GoTo DSDensityFindAreaFinish
        ElseIf ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then
            GoTo DSDensityFindAreaContinue
        End If

        Me.Cursor = Cursors.Default

        ' The drag handles are hidden, and DoEvents lets the screen repaint before the fills are
        ' drawn.
        For idcounter = 1 To iPeakCount
            LineShapeDensityBaseline(idcounter).Visible = False
            LineShapeDensityDragVertical1(idcounter).Visible = False
            LineShapeDensityDragVertical2(idcounter).Visible = False
            RectangleShapeDensityDragBox1(idcounter).Visible = False
            RectangleShapeDensityDragBox2(idcounter).Visible = False
        Next idcounter

        Application.DoEvents()

        For idcounter = 1 To iPeakCount

            sDensityArea = 0
            background2 = 0
            iltemp = 0
            irtemp = 0
            tempY = 0

            iTemp1 = LineShapeDensityBaseline(idcounter).X1 - iDensityGraphMarginX
            iTemp2 = LineShapeDensityBaseline(idcounter).X2 - iDensityGraphMarginX
            iCurrY = LineShapeDensityBaseline(idcounter).Y1 - iDensityGraphMarginY
            iCurrY2 = LineShapeDensityBaseline(idcounter).Y2 - iDensityGraphMarginY

            ' Peak colours alternate between two profile colours. Each palette pair below picks a
            ' light tint for the background fill. A colour outside these pairs keeps the tint
            ' pen's current colour.
            If idcounter Mod 2 = 1 Then gelPen.Color = formMain.myQBColor(iGelProfileColor)
            If idcounter Mod 2 = 0 Then gelPen.Color = formMain.myQBColor(iGelProfileColor2)
            If gelPen.Color = formMain.myQBColor(0) Or gelPen.Color = formMain.myQBColor(7) Or gelPen.Color = formMain.myQBColor(8) Or gelPen.Color = formMain.myQBColor(15) Then
                gelPenBack.Color = Color.FromArgb(225, 225, 225)
            End If
            If gelPen.Color = formMain.myQBColor(1) Or gelPen.Color = formMain.myQBColor(9) Then
                gelPenBack.Color = Color.FromArgb(191, 191, 255)
            End If
            If gelPen.Color = formMain.myQBColor(2) Or gelPen.Color = formMain.myQBColor(10) Then
                gelPenBack.Color = Color.FromArgb(191, 255, 191)
            End If
            If gelPen.Color = formMain.myQBColor(3) Or gelPen.Color = formMain.myQBColor(11) Then
                gelPenBack.Color = Color.FromArgb(191, 255, 255)
            End If
            If gelPen.Color = formMain.myQBColor(4) Or gelPen.Color = formMain.myQBColor(12) Then
                gelPenBack.Color = Color.FromArgb(255, 191, 191)
            End If
            If gelPen.Color = formMain.myQBColor(5) Or gelPen.Color = formMain.myQBColor(13) Then
                gelPenBack.Color = Color.FromArgb(255, 191, 255)
            End If
            If gelPen.Color = formMain.myQBColor(6) Or gelPen.Color = formMain.myQBColor(14) Then
                gelPenBack.Color = Color.FromArgb(255, 255, 191)
            End If

            ' Converts the pixel baseline ends into data units. tempXl and tempXr start as
            ' distances to lane sample 1, and tempSide is the baseline's width in data units.
            tempXl = Abs(sGelXdif * (iTemp1 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, 1))
            tempXr = Abs(sGelXdif * (iTemp2 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, 1))
            tempSide = sGelXdif * (iTemp2 / iDensityGraphWidth) + sGelXmin - (sGelXdif * (iTemp1 / iDensityGraphWidth) + sGelXmin)
            ' Change in data Y from the left end to the right end; pixel Y is inverted. With Ydif
            ' 100, Ymin 0, height 200, iCurrY 150 and iCurrY2 50, the ends are 25 and 75, so tempX
            ' is 50.
            tempX = (1 - (iCurrY2 / iDensityGraphHeight)) * sGelYdif + sGelYmin - ((1 - (iCurrY / iDensityGraphHeight)) * sGelYdif + sGelYmin)

            ' Finds the lane sample nearest to each baseline end. Because the test is <=, ties go
            ' to the later sample. If the lane has no samples, both indexes stay 0.
            For iGreater = 1 To iDensityLaneN(iSegBoxIndex)
                If Abs(sGelXdif * (iTemp1 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, iGreater)) <= tempXl Then
                    tempXl = Abs(sGelXdif * (iTemp1 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, iGreater))
                    iltemp = iGreater
                End If
                If Abs(sGelXdif * (iTemp2 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, iGreater)) <= tempXr Then
                    tempXr = Abs(sGelXdif * (iTemp2 / iDensityGraphWidth) + sGelXmin - sDensityLaneX(iSegBoxIndex, iGreater))
                    irtemp = iGreater
                End If
            Next iGreater

            iDensityLCP = iltemp
            iDensityRCP = irtemp

            ' Integrates over each pair of adjacent samples using the midpoint X and the average
            ' Y. The baseline is linear from the left end. For samples at x 10 and 12 with y 40
            ' and 60, and a baseline of 30, the net area is (50-30)*2 = 40 and the background area
            ' is 60.
            For iGreater = iDensityLCP To iDensityRCP - 1
                iHalfDist = (sDensityLaneX(iSegBoxIndex, iGreater) + sDensityLaneX(iSegBoxIndex, iGreater + 1)) / 2
                tempYAvg = (sDensityLaneY(iSegBoxIndex, iGreater) + sDensityLaneY(iSegBoxIndex, iGreater + 1)) / 2
                background1 = ((iHalfDist - sDensityLaneX(iSegBoxIndex, iDensityLCP)) / tempSide) * tempX + ((1 - (iCurrY / iDensityGraphHeight)) * sGelYdif + sGelYmin)
                tempXl = (sDensityLaneX(iSegBoxIndex, iGreater + 1) - sDensityLaneX(iSegBoxIndex, iGreater))
                ' A negative baseline counts as zero background.
                If background1 < 0 Then background1 = 0
                sDensityAreaI = (tempYAvg - background1) * tempXl
                background2 += background1 * tempXl
                sDensityArea = sDensityArea + sDensityAreaI
            Next iGreater

            ' For each sample, draws the peak colour from the curve down to the baseline, and the
            ' tint from the baseline to the bottom edge. Both are drawn on the direct and the
            ' persisted graphics.
            For iGreater = iDensityLCP To iDensityRCP
                tempBaseY = (1 - (iCurrY / iDensityGraphHeight)) * sGelYdif + sGelYmin + ((sDensityLaneX(iSegBoxIndex, iGreater) - sDensityLaneX(iSegBoxIndex, iDensityLCP)) / tempSide * tempX)
                iXP = CInt(((sDensityLaneX(iSegBoxIndex, iGreater) - sGelXmin) / sGelXdif) * iDensityGraphWidth) + iDensityGraphMarginX
                iYP = CInt(iDensityGraphHeight - (sDensityLaneY(iSegBoxIndex, iGreater) - sGelYmin) / sGelYdif * iDensityGraphHeight) + iDensityGraphMarginY
                iYP2 = CInt(0 + (iDensityGraphHeight - ((tempBaseY - sGelYmin) / sGelYdif * iDensityGraphHeight))) + iDensityGraphMarginY
                gphDensityMainDirect.DrawLine(gelPen, iXP, iYP, iXP, iYP2)
                gphDensityMainPersist.DrawLine(gelPen, iXP, iYP, iXP, iYP2)
                ' The tint is skipped when the baseline point lies at or below the bottom of the
                ' drawing area.
                If iYP2 < iDensityGraphHeight + (2 * iDensityGraphMarginY) Then
                    gphDensityMainDirect.DrawLine(gelPenBack, iXP, iDensityGraphHeight + (2 * iDensityGraphMarginY), iXP, iYP2)
                    gphDensityMainPersist.DrawLine(gelPenBack, iXP, iDensityGraphHeight + (2 * iDensityGraphMarginY), iXP, iYP2)
                End If
            Next iGreater

            ' Redraws the curve over the fills. iXP2 and iYP2 carry the previous point, so the
            ' first sample only seeds them.
            For iGreater = iDensityLCP To iDensityRCP
                iXP = CInt(((sDensityLaneX(iSegBoxIndex, iGreater) - sGelXmin) / sGelXdif) * iDensityGraphWidth) + iDensityGraphMarginX
                iYP = CInt(iDensityGraphHeight - (sDensityLaneY(iSegBoxIndex, iGreater) - sGelYmin) / sGelYdif * iDensityGraphHeight) + iDensityGraphMarginY
                If iGreater > iDensityLCP Then
                    gphDensityMainDirect.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
                    gphDensityMainPersist.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
                End If
                iXP2 = iXP
                iYP2 = iYP
            Next iGreater

            LineShapeDensityBaseline(idcounter).Visible = True
            ' iPeakIndex is the running slot shared across gel boxes. iPeaks counts from 1 within
            ' this call and picks the area label.
            iPeakIndex += 1
            iPeaks += 1

            ' Converts the sample indexes into image rows. In direction 1 the two ends are swapped
            ' and offset by the box top. In direction 2 the formula reduces to box bottom minus
            ' index, so bottom 300 and index 20 give 280.
            If iGelScanDirection = 1 Then
                iDensityLCPArray(iPeakIndex) = iDensityRCP + iGelBoxTop(iSegBoxIndex)
                iDensityRCPArray(iPeakIndex) = iDensityLCP + iGelBoxTop(iSegBoxIndex)
            End If
            If iGelScanDirection = 2 Then
                iDensityLCPArray(iPeakIndex) = iImageHeight - (iDensityLCP + (iImageHeight - iGelBoxBottom(iSegBoxIndex)))
                iDensityRCPArray(iPeakIndex) = iImageHeight - (iDensityRCP + (iImageHeight - iGelBoxBottom(iSegBoxIndex)))
            End If

            ' Tracks the tallest sample from a start of 0, so only positive values are recorded.
            ' The peak position is that sample's X, and its height is divided by the box width.
            For idcounter2 = iDensityLCP To iDensityRCP
                If sDensityLaneY(iSegBoxIndex, idcounter2) > tempY Then
                    tempY = sDensityLaneY(iSegBoxIndex, idcounter2)
                    sSegYPosition(iPeakIndex) = sDensityLaneX(iSegBoxIndex, idcounter2)
                    sSegMaximumPixel(iPeakIndex) = sDensityLaneY(iSegBoxIndex, idcounter2) / (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex))
                End If
            Next idcounter2

            ' When no position was recorded, the peak falls back to the middle sample index plus
            ' the box top.
            If sSegYPosition(iPeakIndex) = 0 Then sSegYPosition(iPeakIndex) = CInt((iDensityLCP + iDensityRCP) / 2) + iGelBoxTop(iSegBoxIndex)

            ' Raw total is net area plus background area. Size is the box width times the sample
            ' span, so width 20 with indexes 10 to 30 gives 400. A background of 800 then averages
            ' 2 per pixel, and the zero-size case stores 0.
            sSegPixelTotalRaw(iPeakIndex) = background2 + sDensityArea
            sSegBackground(iPeakIndex) = background2
            sSegPixelTotalAdj(iPeakIndex) = sDensityArea
            sSegMolWeight(iPeakIndex) = 0
            sSegSize(iPeakIndex) = (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex)) * (iDensityRCP - iDensityLCP)
            If sSegSize(iPeakIndex) <> 0 Then sDensitySegAvgBkg(iPeakIndex) = background2 / sSegSize(iPeakIndex) Else sDensitySegAvgBkg(iPeakIndex) = 0
            sSegMaximumPixel(iPeakIndex) = sSegMaximumPixel(iPeakIndex) - sDensitySegAvgBkg(iPeakIndex)
            If sSegSize(iPeakIndex) <> 0 Then sSegAveragePixel(iPeakIndex) = (sSegPixelTotalRaw(iPeakIndex) - sSegBackground(iPeakIndex)) / sSegSize(iPeakIndex) Else sSegAveragePixel(iPeakIndex) = 0
            ' Lane width mode 2 scales the per-pixel maximum and average back up by the box width.
            If iGelLaneWidthMode = 2 Then sSegMaximumPixel(iPeakIndex) = sSegMaximumPixel(iPeakIndex) * (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex))
            If iGelLaneWidthMode = 2 Then sSegAveragePixel(iPeakIndex) = sSegAveragePixel(iPeakIndex) * (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex))

            ' The label shows the net area rounded to an integer, centred over the baseline and
            ' staggered like the names.
            LabelDensityPeakArea(iPeaks).Text = CStr(CInt(sSegPixelTotalAdj(iPeakIndex)))
            LabelDensityPeakArea(iPeaks).Left = (LineShapeDensityBaseline(iPeaks).X1 + LineShapeDensityBaseline(iPeaks).X2 - LabelDensityPeakArea(iPeaks).Width) / 2
            If (iPeaks Mod 2) = 1 Then LabelDensityPeakArea(iPeaks).Top = -1
            If (iPeaks Mod 2) = 0 Then LabelDensityPeakArea(iPeaks).Top = 7
            LabelDensityPeakArea(iPeaks).Visible = True

        Next idcounter

        gelPen.Color = Color.Black

        iDensityNumPeak(iSegBoxIndex) = iPeakCount

        Dim iAreaTotal As Single = 0
        Dim iSizeTotal As Single = 0
        ' The slots from iPeakIndex-iPeakCount+1 to iPeakIndex are exactly those written for this
        ' box. Areas of 30 and 70 become 30% and 70%. A zero total leaves the percentages
        ' unchanged.
        For idcounter = (iPeakIndex - iPeakCount) + 1 To iPeakIndex
            iAreaTotal += sSegPixelTotalAdj(idcounter)
            iSizeTotal += sSegSize(idcounter)
        Next idcounter
        For idcounter = (iPeakIndex - iPeakCount) + 1 To iPeakIndex
            If iAreaTotal <> 0 Then sSegPixelTotalPct(idcounter) = (sSegPixelTotalAdj(idcounter) / iAreaTotal) * 100
            If iSizeTotal <> 0 Then sSegSizePct(idcounter) = (sSegSize(idcounter) / iSizeTotal) * 100
        Next idcounter

' Switches the buttons to continue and undo and hides the editing buttons, so the next call takes
' the continue branch.
DSDensityFindAreaFinish:

        Me.Cursor = Cursors.Default
        ButtonDensityQuantify.Image = ImageDensityContinue.Image
        ButtonDensityStep.Image = ImageDensityUndo.Image
        ButtonDensityAdd.Visible = False
        ButtonDensityDelete.Visible = False
        ButtonDensityFind.Visible = False
        ButtonDensityBaseline.Visible = False
        ButtonDensityResolve.Visible = False
        ButtonDensitySaveXY.Visible = False
        gelPenBack.Dispose()
        Exit Sub

' Restores the editing buttons, deletes this box's shapes, resets the count and clears both
' graphics, then moves on to the next gel box.
DSDensityFindAreaContinue:

        ButtonDensityQuantify.Image = ImageDensityQuantify.Image
        ButtonDensityStep.Image = ImageDensityStep.Image
        ButtonDensityAdd.Visible = True
        ButtonDensityDelete.Visible = True
        ButtonDensityFind.Visible = True
        ButtonDensityBaseline.Visible = True
        ButtonDensityResolve.Visible = True
        ButtonDensitySaveXY.Visible = True

        For idcounter = 1 To iPeakCount
            DeleteDensityShapes(idcounter)
        Next idcounter

        iPeakCount = 0

        gphDensityMainDirect.Clear(PictureBoxDensityMain.BackColor)
        gphDensityMainPersist.Clear(PictureBoxDensityMain.BackColor)

        iSegBoxIndex = iSegBoxIndex + 1

        ' If another box remains, its range is recomputed and its curve drawn. Peaks are then
        ' found or restored, depending on the stored flag. After the last box, the bottom
        ' rectangles are deleted for iTempGelNum boxes.
        If iSegBoxIndex <= iGelNum Then
            Call DSDensityMinMax()
            Call PBDrawDensityCurve()
            If bDensityStoredPeaks(iSegBoxIndex) = False Then Call DSDensityFindPeaks()
            If bDensityStoredPeaks(iSegBoxIndex) = True Then Call DSDensityRestorePeaks()
        Else
            For idcounter = 1 To iTempGelNum
                Call DeleteDensityBottomRectangles(idcounter)
            Next idcounter
        End If

        gelPenBack.Dispose()
        Exit Sub

' The error path also disposes the tint pen before reporting its location.
DSDensityFindAreaError:
        If gelPenBack IsNot Nothing Then gelPenBack.Dispose()
        cLocation = "formGel: DSDensityFindArea"
        GeneralErrorHandler()
        Exit Sub

    End Sub


#End Region

End Class
