' Resolves overlapping peak boxes on a gel lane's density profile into peak baselines, steps back
' or undoes work on lane segments, and starts quantification. DSDensityResolveBaselines gathers
' the resolve boxes the user has moved, trims or splits them until their areas meet target areas,
' deletes the baselines they touch and inserts new ones in left-to-right order. The area helper
' returns its result through the shared field sDensityArea. The step button either undoes the
' current segment by restoring its stored peaks, or goes back one segment and resets to
' gel-drawing mode on reaching segment 0. Quantify stores the peaks before measuring areas.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DTI.ImageMan
Imports System.Threading

Partial Public Class formGel
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns up to three moved resolve boxes into baselines, each sized so that its measured area
    ''' under the profile comes close to a Gaussian-based target area.
    ''' </summary>
    Private Sub DSDensityResolveBaselines()
        ' Any runtime error is passed to GeneralErrorHandler, tagged with this method's location.
        On Error GoTo ErrorHandler
        Dim iCountValidBoxes As Integer
        ' Per-box arrays use slots 1 to 3 and are filled in left-to-right order: target area,
        ' areas measured during a pair split, and overlap count, which includes the box itself.
        Dim sCalculatedSingle1(4) As Single
        Dim sCalculatedSingle2(4) As Single
        Dim iCalculatedInt7(4) As Integer
        Dim BoxLeft(4) As Integer
        Dim BoxRight(4) As Integer
        Dim BoxTop(4) As Integer
        Dim BoxBottom(4) As Integer
        Dim bInnerMovedLeftFlag As Boolean
        Dim bInnerMovedRightFlag As Boolean
        Dim iColIndex As Integer
        Dim iIndex1 As Integer
        Dim iIndex3 As Integer
        Dim iIndex4 As Integer
        Dim iIndex5 As Integer
        Dim iIndex6 As Integer
        Dim iIndex7 As Integer
        Dim iIndex8 As Integer
        Dim iIndex9 As Integer
        Dim iIndex10 As Integer
        Dim iIndex11 As Integer
        Dim iIndex12 As Integer


        iCountValidBoxes = 0
        bInnerMovedLeftFlag = False
        bInnerMovedRightFlag = False
        ' Scanning every column across the graph plus both margins collects boxes in order of
        ' their Left edge, so slot 1 is the leftmost box. A box whose Left falls outside that
        ' range, or whose moved flag is not set, is never collected.
        For iColIndex = 0 To iDensityGraphWidth + (2 * iDensityGraphMarginX)
            For iIndex1 = 1 To 3
                If (PictureBoxDensityResolve(iIndex1).Left = iColIndex) And bDensityBoxMovedFlag(iIndex1) = True Then
                    iCountValidBoxes = iCountValidBoxes + 1
                    BoxLeft(iCountValidBoxes) = PictureBoxDensityResolve(iIndex1).Left
                    BoxRight(iCountValidBoxes) = PictureBoxDensityResolve(iIndex1).Left + PictureBoxDensityResolve(iIndex1).Width
                    ' Top and bottom are the same value, so each baseline is horizontal at the
                    ' box's bottom edge, raised by 0.5% of its height. For Top 20 and Height 200
                    ' that is 20+200-CInt(1.0)=219.
                    BoxTop(iCountValidBoxes) = PictureBoxDensityResolve(iIndex1).Top + PictureBoxDensityResolve(iIndex1).Height - CInt(0.005 * PictureBoxDensityResolve(iIndex1).Height)
                    BoxBottom(iCountValidBoxes) = PictureBoxDensityResolve(iIndex1).Top + PictureBoxDensityResolve(iIndex1).Height - CInt(0.005 * PictureBoxDensityResolve(iIndex1).Height)
                    ' The target area is sGaussianPercentage times the box's width and height in
                    ' gel units. Example: width 50 on a 500-pixel graph with sGelXdif 10 gives
                    ' 1.0, and height 100 of 200 with sGelYdif 4 gives 2.0. A percentage of 0.5
                    ' then gives a target of 1.0.
                    sCalculatedSingle1(iCountValidBoxes) = sGaussianPercentage * ((PictureBoxDensityResolve(iIndex1).Width / iDensityGraphWidth) * sGelXdif) * ((PictureBoxDensityResolve(iIndex1).Height / iDensityGraphHeight) * sGelYdif)
                End If
            Next iIndex1
        Next iColIndex

        ' The overlap count starts at 1 and rises by one for each other box the box overlaps: 1
        ' means alone, 2 means one neighbour, 3 means both neighbours.
        For iIndex3 = 1 To iCountValidBoxes
            iCalculatedInt7(iIndex3) = 1
            For iIndex4 = 1 To 3
                If iIndex4 <> iIndex3 Then
                    ' This is true when the left edge lies inside the other box, or when the right
                    ' edge reaches the other box's left while the left edge is not past its right.
                    If (BoxLeft(iIndex3) >= BoxLeft(iIndex4) And BoxLeft(iIndex3) <= BoxRight(iIndex4)) Or _
                    (BoxRight(iIndex3) >= BoxLeft(iIndex4) And BoxLeft(iIndex3) <= BoxRight(iIndex4)) Then _
                        iCalculatedInt7(iIndex3) = iCalculatedInt7(iIndex3) + 1
                End If
            Next iIndex4
        Next iIndex3

        For iIndex5 = 1 To iCountValidBoxes
            ' For an isolated box, the left and right edges are trimmed one pixel at a time,
            ' alternating and starting on the left. Trimming stops once the measured area no
            ' longer exceeds the target or the width falls to 3.
            If iCalculatedInt7(iIndex5) = 1 Then
                iIndex6 = 0
                iIndex7 = 0
                Do While True
                    Call DSDensityResolveFindArea(iIndex5, BoxLeft(iIndex5) + iIndex6, BoxRight(iIndex5) - iIndex7, BoxTop(iIndex5), BoxBottom(iIndex5))
                    ' DSDensityResolveFindArea returns its result in sDensityArea, so that field
                    ' must be read right after each call.
                    If Not (sDensityArea > sCalculatedSingle1(iIndex5) And (BoxRight(iIndex5) - iIndex7 - (BoxLeft(iIndex5) + iIndex6)) > 3) Then Exit Do
                    ' With equal counters the left side is trimmed next; otherwise the right side
                    ' catches up, giving the order 1/0, 1/1, 2/1 and so on.
                    If (iIndex6 = iIndex7) Then
                        iIndex6 = iIndex6 + 1
                    Else
                        iIndex7 = iIndex7 + 1
                    End If
                Loop
                ' The trims take effect only if the box stays wider than 3 pixels; otherwise the
                ' box keeps its drawn edges.
                If (BoxRight(iIndex5) - iIndex7 - (BoxLeft(iIndex5) + iIndex6)) > 3 Then
                    BoxLeft(iIndex5) = BoxLeft(iIndex5) + iIndex6
                    BoxRight(iIndex5) = BoxRight(iIndex5) - iIndex7
                End If
            End If

            ' For two neighbours that overlap only each other, the shared span is first split at
            ' its midpoint. The boundary then moves one pixel at a time until the ratio of
            ' measured areas matches the ratio of target areas. Example: right edge 120 and next
            ' left edge 100 give a right edge of 120-CInt(10)=110 and a next left edge of 111.
            If iCalculatedInt7(iIndex5) = 2 And iCalculatedInt7(iIndex5 + 1) = 2 And BoxRight(iIndex5) >= BoxLeft(iIndex5 + 1) Then
                bInnerMovedLeftFlag = False
                BoxRight(iIndex5) = BoxRight(iIndex5) - CInt((BoxRight(iIndex5) - BoxLeft(iIndex5 + 1)) / 2)
                BoxLeft(iIndex5 + 1) = BoxRight(iIndex5) + 1
                Do While True
                    Call DSDensityResolveFindArea(iIndex5, BoxLeft(iIndex5), BoxRight(iIndex5), BoxTop(iIndex5), BoxBottom(iIndex5))
                    sCalculatedSingle2(iIndex5) = sDensityArea
                    Call DSDensityResolveFindArea(iIndex5 + 1, BoxLeft(iIndex5 + 1), BoxRight(iIndex5 + 1), BoxTop(iIndex5 + 1), BoxBottom(iIndex5 + 1))
                    sCalculatedSingle2(iIndex5 + 1) = sDensityArea
                    ' When the left box holds too large a share, the boundary moves left. Once it
                    ' has moved left, bInnerMovedLeftFlag blocks any move right, so the loop
                    ' cannot swing back and forth. The loop exits when neither move applies,
                    ' including when the shrinking box would drop to 3 pixels.
                    If (((sCalculatedSingle2(iIndex5) / sCalculatedSingle2(iIndex5 + 1)) > (sCalculatedSingle1(iIndex5) / sCalculatedSingle1(iIndex5 + 1)) _
                    And (BoxRight(iIndex5) - BoxLeft(iIndex5) > 3))) Then
                        bInnerMovedLeftFlag = True
                        BoxRight(iIndex5) = BoxRight(iIndex5) - 1
                        BoxLeft(iIndex5 + 1) = BoxLeft(iIndex5 + 1) - 1
                    ElseIf (((sCalculatedSingle2(iIndex5) / sCalculatedSingle2(iIndex5 + 1)) < (sCalculatedSingle1(iIndex5) / sCalculatedSingle1(iIndex5 + 1)) _
                    And (BoxRight(iIndex5 + 1) - BoxLeft(iIndex5 + 1) > 3)) And bInnerMovedLeftFlag = False) Then
                        BoxRight(iIndex5) = BoxRight(iIndex5) + 1
                        BoxLeft(iIndex5 + 1) = BoxLeft(iIndex5 + 1) + 1
                    Else
                        Exit Do
                    End If
                Loop
            End If

            ' Box 1 or box 2 overlaps both others: each shared span is split at its midpoint (box
            ' 1 is cut no further right than box 2's right edge), then box
            ' 1's right edge and box 3's left edge are pulled inward until each reaches its target
            ' area. Box 2 takes what lies between them. Nothing changes unless both outer boxes
            ' stay wider than 3 pixels.
            If iIndex5 = 2 And (iCalculatedInt7(1) = 3 Or iCalculatedInt7(2) = 3) Then
                bInnerMovedLeftFlag = False
                bInnerMovedRightFlag = False
                ' Using Math.Min keeps box 1's cut inside box 2. Example: box 1 right edge 150,
                ' box 2 spanning 100 to 140, gives min 140 and 140-CInt(20)=120, so box 2 then
                ' starts at 121.
                BoxRight(iIndex5 - 1) = Math.Min(BoxRight(iIndex5 - 1), BoxRight(iIndex5)) - CInt((Math.Min(BoxRight(iIndex5 - 1), BoxRight(iIndex5)) - BoxLeft(iIndex5)) / 2)
                BoxLeft(iIndex5) = BoxRight(iIndex5 - 1) + 1
                If BoxRight(iIndex5) >= BoxLeft(iIndex5 + 1) Then
                    BoxRight(iIndex5) = BoxRight(iIndex5) - CInt((BoxRight(iIndex5) - BoxLeft(iIndex5 + 1)) / 2)
                    BoxLeft(iIndex5 + 1) = BoxRight(iIndex5) + 1
                End If
                iIndex8 = 0
                iIndex9 = 0
                ' Only box 1's right edge is pulled inward, one pixel per pass, while its area
                ' exceeds the target and its width stays above 3.
                Do While True
                    Call DSDensityResolveFindArea(1, BoxLeft(1), BoxRight(1) - iIndex8, BoxTop(1), BoxBottom(1))
                    If Not (sDensityArea > sCalculatedSingle1(1) And (BoxRight(1) - iIndex8 - BoxLeft(1)) > 3) Then Exit Do
                    iIndex8 = iIndex8 + 1
                Loop
                iIndex9 = 0
                ' Only box 3's left edge is pulled inward here, by the same rule used for box 1.
                Do While True
                    Call DSDensityResolveFindArea(3, BoxLeft(3) + iIndex9, BoxRight(3), BoxTop(3), BoxBottom(3))
                    If Not (sDensityArea > sCalculatedSingle1(3) And (BoxRight(3) - (BoxLeft(3) + iIndex9)) > 3) Then Exit Do
                    iIndex9 = iIndex9 + 1
                Loop
                If (BoxRight(1) - iIndex8 - BoxLeft(1)) > 3 And (BoxRight(3) - (BoxLeft(3) + iIndex9)) > 3 Then
                    BoxRight(1) = BoxRight(1) - iIndex8
                    BoxLeft(3) = BoxLeft(3) + iIndex9
                    BoxLeft(2) = BoxRight(1) + 1
                    BoxRight(2) = BoxLeft(3) - 1
                End If
            End If
        Next iIndex5

        ' Removes every existing baseline that overlaps a resolved box. Both loops run backwards,
        ' so deleting peak iIndex11 shifts only the higher peaks, which have already been checked.
        ' The test covers either box edge inside the baseline or either baseline end inside the
        ' box.
        For iIndex10 = iCountValidBoxes To 1 Step -1
            For iIndex11 = iPeakCount To 1 Step -1
                If (BoxLeft(iIndex10) >= LineShapeDensityBaseline(iIndex11).X1 And BoxLeft(iIndex10) <= LineShapeDensityBaseline(iIndex11).X2) Or _
                    (BoxRight(iIndex10) >= LineShapeDensityBaseline(iIndex11).X1 And BoxRight(iIndex10) <= LineShapeDensityBaseline(iIndex11).X2) Or _
                    (LineShapeDensityBaseline(iIndex11).X1 >= BoxLeft(iIndex10) And LineShapeDensityBaseline(iIndex11).X1 <= BoxRight(iIndex10)) Or _
                    (LineShapeDensityBaseline(iIndex11).X2 >= BoxLeft(iIndex10) And LineShapeDensityBaseline(iIndex11).X2 <= BoxRight(iIndex10)) Then
                    ' Each later peak's line, side bar and label positions move down one index and
                    ' are redrawn. The now-spare last index is then deleted, the count drops and
                    ' the stored peaks are updated. DoEvents lets the graph repaint.
                    For iIndex12 = iIndex11 To iPeakCount - 1
                        LineShapeDensityBaseline(iIndex12).X1 = LineShapeDensityBaseline(iIndex12 + 1).X1
                        LineShapeDensityBaseline(iIndex12).X2 = LineShapeDensityBaseline(iIndex12 + 1).X2
                        LineShapeDensityBaseline(iIndex12).Y1 = LineShapeDensityBaseline(iIndex12 + 1).Y1
                        LineShapeDensityBaseline(iIndex12).Y2 = LineShapeDensityBaseline(iIndex12 + 1).Y2
                        RectangleShapeDensitySide(iIndex12).Top = RectangleShapeDensitySide(iIndex12 + 1).Top
                        RectangleShapeDensitySide(iIndex12).Height = RectangleShapeDensitySide(iIndex12 + 1).Height
                        LabelDensityPeakName(iIndex12).Left = LabelDensityPeakName(iIndex12 + 1).Left
                        LabelDensityPeakName(iIndex12).Top = LabelDensityPeakName(iIndex12 + 1).Top
                        LabelDensitySide(iIndex12).Left = LabelDensitySide(iIndex12 + 1).Left
                        LabelDensitySide(iIndex12).Top = LabelDensitySide(iIndex12 + 1).Top
                        Call DSDensityLineAdjust(iIndex12)
                    Next iIndex12
                    Call DeleteDensityShapes(iPeakCount)
                    iPeakCount = iPeakCount - 1
                    Call DSDensityStorePeaksDelete()
                    Application.DoEvents()
                End If
            Next iIndex11
        Next iIndex10

        Dim iTempInt1 As Integer
        Dim iTempPeakCount As Integer
        Dim tmpPeakColor As System.Drawing.Color

        ' For each resolved box, iTempInt1 becomes the number of baselines to its left. It is 0
        ' before the first baseline or when there are none, iPeakCount after the last one (within
        ' the graph less its margin), and iIndex4 in the gap after baseline iIndex4. Example:
        ' baselines at 10-40 and 60-90 with a box starting at 50 give 1, so the box becomes peak
        ' 2.
        For iIndex3 = 1 To iCountValidBoxes
            iTempInt1 = -99
            If iPeakCount = 0 Then iTempInt1 = 0
            If iPeakCount = 1 Then
                If BoxLeft(iIndex3) > 0 And BoxLeft(iIndex3) < LineShapeDensityBaseline(1).X1 Then iTempInt1 = 0
                If BoxLeft(iIndex3) > LineShapeDensityBaseline(iPeakCount).X2 And BoxLeft(iIndex3) < PictureBoxDensityMain.ClientSize.Width - iDensityGraphMarginX Then iTempInt1 = iPeakCount
            End If
            If iPeakCount > 1 Then
                For iIndex4 = 1 To iPeakCount - 1
                    If BoxLeft(iIndex3) > 0 And BoxLeft(iIndex3) < LineShapeDensityBaseline(1).X1 Then iTempInt1 = 0
                    If BoxLeft(iIndex3) > LineShapeDensityBaseline(iPeakCount).X2 And BoxLeft(iIndex3) < PictureBoxDensityMain.ClientSize.Width - iDensityGraphMarginX _
                    Then iTempInt1 = iPeakCount
                    If BoxLeft(iIndex3) > LineShapeDensityBaseline(iIndex4).X2 And BoxLeft(iIndex3) < LineShapeDensityBaseline(iIndex4 + 1).X1 Then _
                        iTempInt1 = iIndex4
                Next iIndex4
            End If
            ' A left edge lying on a remaining baseline or outside the graph leaves -99, which
            ' ends the whole method, so later boxes are not added.
            If iTempInt1 > iPeakCount Or iTempInt1 = -99 Then Exit Sub

            ' The count grows before the shapes are created, so the new shapes take the last
            ' index. Colours alternate between the two profile colours by odd or even index.
            iPeakCount = iPeakCount + 1
            Call DSDensityStorePeaksAdd()

            Call CreateDensityShapes(iPeakCount)
            If iPeakCount Mod 2 = 1 Then tmpPeakColor = formMain.myQBColor(iGelProfileColor)
            If iPeakCount Mod 2 = 0 Then tmpPeakColor = formMain.myQBColor(iGelProfileColor2)
            LineShapeDensityBaseline(iPeakCount).BorderColor = tmpPeakColor
            RectangleShapeDensityDragBox1(iPeakCount).BorderColor = tmpPeakColor
            RectangleShapeDensityDragBox2(iPeakCount).BorderColor = tmpPeakColor
            RectangleShapeDensityDragBox1(iPeakCount).FillColor = tmpPeakColor
            RectangleShapeDensityDragBox2(iPeakCount).FillColor = tmpPeakColor
            LineShapeDensityDragVertical1(iPeakCount).BorderColor = System.Drawing.Color.LightGray
            LineShapeDensityDragVertical2(iPeakCount).BorderColor = System.Drawing.Color.LightGray
            RectangleShapeDensitySide(iPeakCount).BorderColor = tmpPeakColor
            LabelDensityPeakName(iPeakCount).ForeColor = tmpPeakColor
            LabelDensityPeakArea(iPeakCount).ForeColor = tmpPeakColor
            LabelDensitySide(iPeakCount).ForeColor = tmpPeakColor
            ' Peaks from iTempInt1+1 upward shift up one index. The loop runs downward so each
            ' copy reads a peak that has not yet been overwritten; for example, with 3 peaks and
            ' slot 1, peak 3 takes peak 2 and peak 2 takes peak 1. Shifted labels are renamed as
            ' segment name, dash, index.
            For iTempPeakCount = iPeakCount To iTempInt1 + 1 Step -1
                If iTempPeakCount > 1 Then
                    LineShapeDensityBaseline(iTempPeakCount).X1 = LineShapeDensityBaseline(iTempPeakCount - 1).X1
                    LineShapeDensityBaseline(iTempPeakCount).X2 = LineShapeDensityBaseline(iTempPeakCount - 1).X2
                    LineShapeDensityBaseline(iTempPeakCount).Y1 = LineShapeDensityBaseline(iTempPeakCount - 1).Y1
                    LineShapeDensityBaseline(iTempPeakCount).Y2 = LineShapeDensityBaseline(iTempPeakCount - 1).Y2
                    RectangleShapeDensitySide(iTempPeakCount).Top = RectangleShapeDensitySide(iTempPeakCount - 1).Top
                    RectangleShapeDensitySide(iTempPeakCount).Height = RectangleShapeDensitySide(iTempPeakCount - 1).Height
                End If
                LabelDensityPeakName(iTempPeakCount).Text = cSegName(iSegBoxIndex) & "-" & CStr(iTempPeakCount)
                LabelDensitySide(iTempPeakCount).Text = cSegName(iSegBoxIndex) & "-" & CStr(iTempPeakCount)
                Call DSDensityLineAdjust(iTempPeakCount)
            Next iTempPeakCount
            ' The freed slot takes the box's edges as a horizontal baseline.
            LineShapeDensityBaseline(iTempInt1 + 1).X1 = BoxLeft(iIndex3)
            LineShapeDensityBaseline(iTempInt1 + 1).X2 = BoxRight(iIndex3)
            LineShapeDensityBaseline(iTempInt1 + 1).Y1 = BoxTop(iIndex3)
            LineShapeDensityBaseline(iTempInt1 + 1).Y2 = BoxBottom(iIndex3)
            Call DSDensityLineAdjust(iTempInt1 + 1)
            ' Only the last index needs to be shown, because its shapes were just created;
            ' shifting moved positions only between shapes that were already visible.
            LineShapeDensityBaseline(iPeakCount).Visible = True
            LineShapeDensityDragVertical1(iPeakCount).Visible = True
            LineShapeDensityDragVertical2(iPeakCount).Visible = True
            RectangleShapeDensityDragBox1(iPeakCount).Visible = True
            RectangleShapeDensityDragBox2(iPeakCount).Visible = True
            LabelDensityPeakName(iPeakCount).Visible = True
            RectangleShapeDensitySide(iPeakCount).Visible = True
            LabelDensitySide(iPeakCount).Visible = True
            ButtonDensityQuantify.Focus()
        Next iIndex3

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DSDensityResolveBaselines"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' The button's current image decides the action: the undo image re-edits the current segment,
    ''' and the step image goes back one segment.
    ''' </summary>
    Private Sub ButtonDensityStep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonDensityStep.Click
        Dim iTempIndex1 As Integer
        Dim iIndex1 As Integer
        Dim iIndex2 As Integer

        On Error GoTo ErrorHandler

        ' Peaks are stored before any index changes. Undo stores from the start of the current
        ' segment (iPeakIndex less iPeakCount); step stores from iPeakIndex.
        If ButtonDensityStep.Image Is ImageDensityUndo.Image Then ' undo
            iPeakIndex2 = iPeakIndex - iPeakCount
            Call DSDensityStorePeaks()
        End If

        If ButtonDensityStep.Image Is ImageDensityStep.Image Then
            iPeakIndex2 = iPeakIndex
            Call DSDensityStorePeaks()
        End If

        ' Undo rewinds the running peak index, erases the filled areas, shows the baselines and
        ' drag handles again and hides the area labels, so the user can edit the peaks again.
        If ButtonDensityStep.Image Is ImageDensityUndo.Image Then ' undo
            iPeakIndex = iPeakIndex - iPeakCount
            Call DSDensityEraseArea()
            For iIndex1 = 1 To iPeakCount
                LineShapeDensityBaseline(iIndex1).Visible = True
                LineShapeDensityDragVertical1(iIndex1).Visible = True
                LineShapeDensityDragVertical2(iIndex1).Visible = True
                RectangleShapeDensityDragBox1(iIndex1).Visible = True
                RectangleShapeDensityDragBox2(iIndex1).Visible = True
                LabelDensityPeakArea(iIndex1).Visible = False
            Next iIndex1
            PictureBoxDensityMain.Refresh()
            Call ButtonDensityQuantify.Focus()
        ElseIf ButtonDensityStep.Image Is ImageDensityStep.Image And iSegBoxIndex >= 1 Then ' Step
            iSegBoxIndex = iSegBoxIndex - 1
            iPeakIndex = iPeakIndex - iDensityNumPeak(iSegBoxIndex)
            For iIndex2 = 1 To iPeakCount
                Call DeleteDensityShapes(iIndex2)
            Next iIndex2
            gphDensityMainDirect.Clear(PictureBoxDensityMain.BackColor)
            gphDensityMainPersist.Clear(PictureBoxDensityMain.BackColor)
            If iSegBoxIndex > 0 Then
                Call DSDensityMinMax()
                Call PBDrawDensityCurve()
                ' A segment with no stored peaks gets fresh peak detection; otherwise its stored
                ' peaks are restored.
                If bDensityStoredPeaks(iSegBoxIndex) = False Then Call DSDensityFindPeaks()
                If bDensityStoredPeaks(iSegBoxIndex) = True Then Call DSDensityRestorePeaks()
            End If
            Call ButtonDensityQuantify.Focus()

            ' At segment 0 the form leaves density mode. It shows the gel image and setup grid
            ' again, hides the density panels, clears every per-segment temporary array, and
            ' reapplies the saved zoom view.
            If iSegBoxIndex = 0 Then
                iGelProgressFlag = 0
                iPeakCount = 0
                iPeakIndex = 0
                LabelGelMessageMain.Text = cGelDrawSegBoxMessage
                If bTutorialFlag = True Then formFloating.ShowTutorialMessageGel("GelMainMessage")
                iMessageMainHelpFlag = 1
                ButtonGelMessageMainHelp.Visible = True
                SetGelFormTitle()
                ImagemanGelMain.Visible = True
                iTXA = 0
                iTYA = 0
                IMView()
                GridGelSetup.Visible = True
                GridGelSetup.Enabled = True
                ButtonGelAnalyze.Text = "Analyze"
                ButtonGelAnalyze.Enabled = True
                SetToolbarControlValues()
                PanelGelMessageMain.Visible = True
                PanelGelMessageMain.BringToFront()
                PanelGelToolsDraw.Visible = True
                PanelGelToolsDraw.BringToFront()
                PictureBoxDensityLabel.Visible = False
                PanelDensitySide.Visible = False
                PanelDensityBottom.Visible = False
                PanelDensityMain.Visible = False
                PanelGelToolsDensity.Visible = False
                LabelGelToolsDrawMessage.Visible = False
                For iTempIndex1 = 1 To iGelNum
                    Call DeleteDensityBottomRectangles(iTempIndex1)
                Next iTempIndex1
                Array.Clear(bTempSegName, 0, bTempSegName.Length)
                Array.Clear(cTempSegName, 0, cTempSegName.Length)
                Array.Clear(iTempGelBoxLeft, 0, iTempGelBoxLeft.Length)
                Array.Clear(iTempGelBoxRight, 0, iTempGelBoxRight.Length)
                Array.Clear(iTempGelBoxTop, 0, iTempGelBoxTop.Length)
                Array.Clear(iTempGelBoxBottom, 0, iTempGelBoxBottom.Length)
                Array.Clear(iTempGelBoxCloneColumn, 0, iTempGelBoxCloneColumn.Length)
                Array.Clear(iTempGelBoxCloneRow, 0, iTempGelBoxCloneRow.Length)
                Array.Clear(iDensityNumPeak, 0, iDensityNumPeak.Length)
                Array.Clear(bDensityStoredPeaks, 0, bDensityStoredPeaks.Length)
                Array.Clear(sDensityNumPeakX1, 0, sDensityNumPeakX1.Length)
                Array.Clear(sDensityNumPeakX2, 0, sDensityNumPeakX2.Length)
                Array.Clear(sDensityNumPeakY1, 0, sDensityNumPeakY1.Length)
                Array.Clear(sDensityNumPeakY2, 0, sDensityNumPeakY2.Length)
                Array.Clear(sDensityNumPeakL1, 0, sDensityNumPeakL1.Length)
                Array.Clear(sDensityNumPeakL2, 0, sDensityNumPeakL2.Length)
                iTempGelNum = 0
                iTempGelScanMode = 0
                GelMenuOn()
                GelMenuCheck()
                PBDrawMain()
                If iTempGelViewType > 1 Then
                    If iTempGelViewType = 2 Then mnuGelView2_Click(Nothing, System.EventArgs.Empty)
                    If iTempGelViewType = 4 Then mnuGelView4_Click(Nothing, System.EventArgs.Empty)
                    If iTempGelViewType = 8 Then mnuGelView8_Click(Nothing, System.EventArgs.Empty)
                    If iTempGelViewType = 100 Then mnuGelView100_Click(Nothing, System.EventArgs.Empty)
                End If
                TimerHighlight.Enabled = True
                ' Setting the index to 1 makes grid row 0 the selected row before digitizing is
                ' set up again, unless a local exit is pending.
                iSegBoxIndex = 1
                If GridGelSetup.Rows(iSegBoxIndex - 1).Visible = True Then Call SelectSetupGridRow(iSegBoxIndex)
                Me.AcceptButton = Nothing
                If iLocalExit = 0 Then Call DSDigSet()
            End If
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonDensityStep_Click"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Clicking this button measures peak areas for the current segment and, when nothing is left
    ''' to process, produces the final lane results.
    ''' </summary>
    Private Sub ButtonDensityQuantify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonDensityQuantify.Click

        ' The Quantify image stores peaks from iPeakIndex; the Continue image stores them from the
        ' start of the current segment, iPeakIndex less iPeakCount.
        If ButtonDensityQuantify.Image Is ImageDensityQuantify.Image Then
            iPeakIndex2 = iPeakIndex
            Call DSDensityStorePeaks() 'store peaks after resizing but before moving baselines
        End If

        If ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then
            iPeakIndex2 = iPeakIndex - iPeakCount
            Call DSDensityStorePeaks() 'store peaks before moving baselines
        End If

        Call DSDensityFindArea()

        ButtonDensityQuantify.Focus()

        ' Final results are produced once every segment is done, on a local exit, or when progress
        ' has been reset to 0.
        If iSegBoxIndex > iGelNum Or iLocalExit = 1 Or iGelProgressFlag = 0 Then Call DSResultsLanesFinal()

    End Sub

End Class
