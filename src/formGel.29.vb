' Two event handlers of the gel form. One lets the left mouse button drag the top or bottom edge
' of a peak's side box in the density strip, keeping the box between its neighbours and moving the
' matching end of that peak's baseline on the density graph. The other answers clicks on the
' results grid with explanatory message boxes. The drag handler depends on form-level state that
' it reads but does not set here, chiefly cDensityDragVar, iPeakCount, iGelScanDirection and the
' graph size and scale fields. Every edge that moves is passed to DSDensityLineAdjust, and the
' resulting baseline is shown as data coordinates on ButtonGelAnalyze.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports DTI.ImageMan
Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Codecs
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse move over the side strip, but only does work while the left button is
    ''' held. cDensityDragVar names the drag: its last character picks the edge ("1" top, "2"
    ''' bottom) and the rest is the peak index j, so "32" would mean the bottom edge of peak 3.
    ''' </summary>
    Private Sub PictureBoxDensitySide_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxDensitySide.MouseMove
        ' Any runtime error, such as a non-numeric drag prefix or an index past the shape arrays,
        ' jumps to ErrorHandler instead of escaping the event.
        On Error GoTo ErrorHandler

        ' Nothing is dragged when no edge is selected or while the quantify button shows the
        ' continue image.
        If cDensityDragVar = "" Or ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then Exit Sub
        Dim j As Integer, iBoxTop As Integer, iHeight As Integer

        ' Strips the one-character edge suffix to get the peak number.
        j = myCInt(Strings.Left(cDensityDragVar, Len(cDensityDragVar) - 1))
        iBoxTop = 0
        iHeight = 0

        ' iMouseButton is a form-level field that is refreshed on each move from the button state;
        ' a middle or extra button leaves its previous value in place.
        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        If iMouseButton = 1 Then            'Left Mouse BUTTON

            ' In scan direction 1 the boxes run top to bottom, so peak j-1 lies above peak j and
            ' peak j+1 below it. A box's vertical position maps straight onto the graph's X axis.
            If iGelScanDirection = 1 Then
                If Strings.Right(cDensityDragVar, 1) = "1" Then
                    If j = 1 Then
                        ' The first peak's top may rise freely but must stay above its own bottom.
                        If e.Y < RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height Then iBoxTop = 1
                    End If
                    If j > 1 Then
                        ' The top of any other peak must stay between the previous box's bottom
                        ' and its own bottom; the strict comparisons reject a pointer exactly on
                        ' either limit.
                        If e.Y < RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height And e.Y > RectangleShapeDensitySide(j - 1).Top + RectangleShapeDensitySide(j - 1).Height Then iBoxTop = 1
                    End If

                    ' Moving Top while growing Height by the old-minus-new difference keeps the
                    ' bottom edge fixed: top 100, height 50 and the pointer at 80 give top 80,
                    ' height 70, with the bottom still at 150.
                    If iBoxTop = 1 Then
                        iHeight = RectangleShapeDensitySide(j).Top
                        RectangleShapeDensitySide(j).Top = e.Y
                        RectangleShapeDensitySide(j).Height += iHeight - RectangleShapeDensitySide(j).Top
                        LabelDensitySide(j).Top = RectangleShapeDensitySide(j).Top + 1
                        ' Maps the new top to the left end of the baseline in proportion to the
                        ' strip height. With a 400-pixel strip, graph width 300 and margin 20, top
                        ' 100 gives X1 = 100*300/400 + 20 = 95.
                        LineShapeDensityBaseline(j).X1 = CInt((RectangleShapeDensitySide(j).Top * iDensityGraphWidth) / PictureBoxDensitySide.ClientSize.Height) + iDensityGraphMarginX
                        ' Called only after an edge has actually moved, once the baseline end has
                        ' been updated.
                        DSDensityLineAdjust(j)
                    End If
                End If

                ' A bottom edge must stay below the box's own top and, except for the last peak,
                ' above the next box's top.
                If Strings.Right(cDensityDragVar, 1) = "2" Then
                    If j = iPeakCount Then
                        If e.Y > RectangleShapeDensitySide(j).Top Then iBoxTop = 1
                    End If
                    If j < iPeakCount Then
                        If e.Y > RectangleShapeDensitySide(j).Top And e.Y < RectangleShapeDensitySide(j + 1).Top Then iBoxTop = 1
                    End If

                    If iBoxTop = 1 Then
                        ' Top stays put and only Height changes. The new bottom is mapped to the
                        ' baseline's right end X2 with the same proportion.
                        RectangleShapeDensitySide(j).Height = e.Y - RectangleShapeDensitySide(j).Top
                        LineShapeDensityBaseline(j).X2 = CInt(((RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height) * iDensityGraphWidth) / PictureBoxDensitySide.ClientSize.Height) + iDensityGraphMarginX
                        DSDensityLineAdjust(j)
                    End If
                End If
            End If

            ' Scan direction 2 reverses the order, so peak j+1 lies above peak j. The mapping is
            ' also flipped, so the top of the strip lands at the graph's right edge.
            If iGelScanDirection = 2 Then
                If Strings.Right(cDensityDragVar, 1) = "1" Then
                    If j < iPeakCount Then
                        ' A top edge is bounded by the bottom of box j+1, which sits above it in
                        ' this direction; the last peak has no box above it.
                        If e.Y < RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height And e.Y > RectangleShapeDensitySide(j + 1).Top + RectangleShapeDensitySide(j + 1).Height Then iBoxTop = 1
                    End If
                    If j = iPeakCount Then
                        If e.Y < RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height Then iBoxTop = 1
                    End If
                    If iBoxTop = 1 Then
                        iHeight = RectangleShapeDensitySide(j).Top
                        RectangleShapeDensitySide(j).Top = e.Y
                        RectangleShapeDensitySide(j).Height += iHeight - RectangleShapeDensitySide(j).Top
                        LabelDensitySide(j).Top = RectangleShapeDensitySide(j).Top + 1
                        ' Uses the inverted mapping: top 100 of a 400-pixel strip, width 300 and
                        ' margin 20 give (1 - 0.25)*300 + 20 = 245, and the top now drives X2
                        ' rather than X1.
                        LineShapeDensityBaseline(j).X2 = CInt((1 - RectangleShapeDensitySide(j).Top / PictureBoxDensitySide.ClientSize.Height) * iDensityGraphWidth) + iDensityGraphMarginX
                        DSDensityLineAdjust(j)
                    End If
                End If

                If Strings.Right(cDensityDragVar, 1) = "2" Then
                    ' Peak 1 is the lowest box in this direction, so its bottom is limited only by
                    ' its own top; the other peaks must also stay above box j-1.
                    If j = 1 Then
                        If e.Y > RectangleShapeDensitySide(j).Top Then iBoxTop = 1
                    End If
                    If j > 1 Then
                        If e.Y > RectangleShapeDensitySide(j).Top And e.Y < RectangleShapeDensitySide(j - 1).Top Then iBoxTop = 1
                    End If
                    If iBoxTop = 1 Then
                        RectangleShapeDensitySide(j).Height = e.Y - RectangleShapeDensitySide(j).Top
                        ' The bottom edge maps to X1 under the inverted scale, because the lower
                        ' end of the strip is the graph's left side.
                        LineShapeDensityBaseline(j).X1 = CInt((1 - (RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height) / PictureBoxDensitySide.ClientSize.Height) * iDensityGraphWidth) + iDensityGraphMarginX
                        DSDensityLineAdjust(j)
                    End If
                End If
            End If

            ' Converts both baseline ends from graph pixels to gel data units for display. X uses
            ' (X - marginX)/width*sGelXdif + sGelXmin. Y is flipped because screen Y grows
            ' downward: with height 200, marginY 10 and Y1 60, the result is (200 - 50)/200 = 0.75
            ' of sGelYdif above sGelYmin. This runs on every left-button move, even when no edge
            ' moved.
            ButtonGelAnalyze.Text = "(" + Trim(CStr(CInt((LineShapeDensityBaseline(j).X1 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin))) + ", " _
                + Trim(CStr(CInt((iDensityGraphHeight - (LineShapeDensityBaseline(j).Y1 - iDensityGraphMarginY)) / iDensityGraphHeight * sGelYdif + sGelYmin))) + ")" + " - " + "(" _
                + Trim(CStr(CInt((LineShapeDensityBaseline(j).X2 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin))) + ", " _
                + Trim(CStr(CInt((iDensityGraphHeight - (LineShapeDensityBaseline(j).Y2 - iDensityGraphMarginY)) / iDensityGraphHeight * sGelYdif + sGelYmin))) + ")"

        End If

        ' Keeps normal completion out of the error handler below.
        Exit Sub

ErrorHandler:
        ' Records where the error occurred before the shared handler reports it.
        cLocation = "formGel: PictureBoxDensitySide_MouseMove"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Shows help text for the results grid. Clicks on the row at index iGelNum get the ACGT
    ''' sequence note; otherwise each clicked column header gets its own message. Each column check
    ''' is a separate If, so a header index that matches several column fields would show several
    ''' boxes.
    ''' </summary>
    Private Sub GridGelResults_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridGelResults.CellMouseClick

        ' The row header and the pixel-total cell of that row both explain the sequence; only the
        ' opening phrase of the message differs.
        If (e.ColumnIndex = -1 Or e.ColumnIndex = iResultsColumnPixelTotalAdj) And e.RowIndex = iGelNum Then
            If e.ColumnIndex = -1 Then cMessage = "The adjacent cell" Else cMessage = "This cell"
            MessageBox.Show(cMessage + " displays the current ACGT Sequence measured for the entire gel." + vbCrLf + vbCrLf + _
                            "Unresolved Sequence assignments due to overlapping Y Position values will be displayed in lower case (acgt)." + vbCrLf + vbCrLf + _
                            "Although the Sequence value cannot be directly modified, the Y Positions can be modified which may result in a change in the measured sequence.", "ACGT Sequence", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' From here on only header clicks continue: any RowIndex other than -1 exits.
            If (e.RowIndex <> -1) Or e.RowIndex >= iGelNum Then Exit Sub

            ' Column -1 together with row -1 is the top-left corner cell above the row headers.
            If e.ColumnIndex = -1 Then MessageBox.Show("This column displays the Segment labels that correspond to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "The Segment labels can be modified by double clicking on the segment label in the grid, or double clicking on the segment label on the main gel image.", "Segment Label", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The pixel-total header text depends on bNormalizeFlag; the normalized version names
            ' the reference segment from cSegName(iNormalizeIndex).
            If e.ColumnIndex = iResultsColumnPixelTotalAdj And Not bNormalizeFlag Then MessageBox.Show("This column displays the Pixel Total that corresponds to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "The Pixel Total reflects any corrections that were made to adjust for background. The Pixel Total values are generally what are used to calculate the relative Concentrations of gel bands." + vbCrLf + vbCrLf + _
                                                   "The Pixel Total values are calculated by the software, and cannot be directly modified.", "Pixel Total", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If e.ColumnIndex = iResultsColumnPixelTotalAdj And bNormalizeFlag Then MessageBox.Show("This column displays the Pixel Total (Normalized) that corresponds to each analyzed Segment's Pixel Total being Normailzed to the Pixel Total for Segment: " + cSegName(iNormalizeIndex) + "." + vbCrLf + vbCrLf + _
                                                   "The Pixel Total (Normalized) reflects any corrections that were made to adjust for background." + vbCrLf + vbCrLf + _
                                                   "The Pixel Total values are calculated by the software, and cannot be directly modified. However, the non-Normalized values can be restored by selecting the Undo Normalize button.", "Pixel Total (Normalized)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If e.ColumnIndex = iResultsColumnConcentration Then MessageBox.Show("This column displays the Concentration values that correspond to each analyzed Segment. The Concentration calibration values are proportional to the Pixel Total values." + vbCrLf + vbCrLf + _
                                                   "These values will be displayed as zero until a Concentration calibration has been performed for the gel. The Concentration can be calibrated by double clicking on the Concentration value for the Segment of known Concentration, and entering that Concentration value. Entered values will be indicated by an asterisk (*)." + vbCrLf + vbCrLf + _
                                                   "Once two or more Concentration values have been entered, a least squares equation will be used to fit the Concentrations of the remaining Segments. To erase a calibration value for a Segment that has been entered, double click that Segment's Concentration value and enter zero (0)." + vbCrLf + vbCrLf + _
                                                   "The Concentration calibration curve can be displayed by clicking the Show Concentration button on the toolbar.", "Concentration", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If e.ColumnIndex = iResultsColumnYPosition Then MessageBox.Show("This column displays the Y Position that corresponds to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "This position is generally chosen at the most intense portion of the Segment. The Y Position values are what are used to calibrate the Molecular Weight values" + vbCrLf + vbCrLf + _
                                                   "The Y Positions can be modified by double clicking on the Y Position value in the results grid, or by using the mouse to drag the dashed Y Position line up or down inside the Segment box.", "Y Position", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If e.ColumnIndex = iResultsColumnRelMobility Then
                ' This is the only header help that asks a question: answering Yes starts the
                ' relative-mobility setup through DSRelativeMobility.
                iMessageButton = MessageBox.Show("This column displays the Relative Mobility for each analyzed Segment." + vbCrLf + vbCrLf + _
                                               "This value is calculated using the Y Position values, and is relative to a user defined starting point and ending point (tracking dye). These values will be displayed as zero until the starting and ending point have been defined." + vbCrLf + vbCrLf + _
                                               "Would you like to define the start Y Position and tracking dye Y Position for the Relative Mobility now?", "Relative Mobility", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iMessageButton = DialogResult.Yes Then
                    DSRelativeMobility()
                End If
            End If
            If e.ColumnIndex = iResultsColumnMolWeight Then
                cMessage = "This column displays the Molecular Weight values that correspond to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "These values will be displayed as zero until a Molecular Weight calibration has been performed for the gel. The Molecular Weight values can be calibrated by double clicking on the Molecular Weight value for the Segment of known Molecular Weight, and entering that Molecular Weight value. Entered values will be indicated by an asterisk (*)." + vbCrLf + vbCrLf + _
                                                   "Once two or more Molecular Weight values have been entered, a least squares equation will be used to fit the MW relative to the Y position of the remaining Segments. To erase a calibration value for a Segment that has been entered, double click that Segment's Molecular Weight value and enter zero (0)." + vbCrLf + vbCrLf + _
                                                   "To obtain the best fit, several Molecular Weight calculation methods are available from the Options Menu." + vbCrLf + vbCrLf + _
                                                   "The Molecular Weight calibration curve can be displayed by clicking the Show Mol Weights button on the toolbar."
                MessageBox.Show(cMessage, "Molecular Weight", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If e.ColumnIndex = iResultsColumnPixelTotalPct Then MessageBox.Show("This column displays the Pixel Total % that corresponds to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "In Lane Analysis Mode, the Pixel Total % will correspond to the relative percentage of that Segment's Pixel Total to the Pixel Total for all of the defined Segments in that Lane." + vbCrLf + vbCrLf + _
                                                   "In Segment Analysis Mode, the Pixel Total % will correspond to the relative percentage of that Segment's Pixel Total to the Pixel Total for all of the defined Segments for the entire gel." + vbCrLf + vbCrLf + _
                                                   "The Pixel Total % values are calculated by the software, and cannot be directly modified.", "Pixel Total %", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If e.ColumnIndex = iResultsColumnSegSize Then
                ' The segment-size text depends on iGelScanMode: modes 1 and 2 describe a
                ' rectangular width-times-height size, and mode 3 an elliptical dot-blot area. Any
                ' other mode shows nothing.
                If iGelScanMode = 1 Or iGelScanMode = 2 Then MessageBox.Show("This column displays the Segment Size that corresponds to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "The Segment Size is determined by simply multiplying the Segment width by the Segment height (in pixel units)." + vbCrLf + vbCrLf + _
                                                   "The Segment Size values are calculated by the software, and cannot be directly modified.", "Segment Size", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If iGelScanMode = 3 Then MessageBox.Show("This column displays the dot blot Segment Size (area) that corresponds to each analyzed dot blot Segment." + vbCrLf + vbCrLf + _
                                                   "The Segment Size is simply the total number of pixels (i.e. area) analyzed within the elliptical dot blot Segment region." + vbCrLf + vbCrLf + _
                                                   "The Segment Size values are calculated by the software, and cannot be directly modified.", "Segment Size", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            If e.ColumnIndex = iResultsColumnSegSizePct Then MessageBox.Show("This column displays the Segment Size % that corresponds to each analyzed Segment." + vbCrLf + vbCrLf + _
                                                   "In Lane Analysis Mode, the Segment Size % will correspond to the relative percentage of that Segment's Size to the Segment Size total for all of the defined Segments in that Lane." + vbCrLf + vbCrLf + _
                                                   "In Segments mode, the Segment Size % will correspond to the relative percentage of that Segment's Size to the Segment Size total for all of the defined Segments in the entire gel." + vbCrLf + vbCrLf + _
                                                   "The Segment Size % values are calculated by the software, and cannot be directly modified.", "Segment Size %", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If e.ColumnIndex = iResultsColumnMaximumPixel Then MessageBox.Show("This column displays the Maximum Pixel value measured within the analyzed Segment (Range: 0 to 255)." + vbCrLf + vbCrLf + _
                                                   "The Maximum Pixel value reflects any corrections that were made to adjust for background." + vbCrLf + vbCrLf + _
                                                   "The Maximum Pixel values are calculated by the software, and cannot be directly modified.", "Maximum Pixel", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Average pixel is the last column check; a header index that matches none of the
            ' column fields does nothing.
            If e.ColumnIndex = iResultsColumnAveragePixel Then MessageBox.Show("This column displays the Average Pixel value measured within the analyzed Segment (Range: 0 to 255)." + vbCrLf + vbCrLf + _
                                                   "This value is calculated by taking the Pixel Total and dividing by the Segment Size. The Average Pixel value reflects any corrections that were made to adjust for background." + vbCrLf + vbCrLf + _
                                                   "The Average Pixel values are calculated by the software, and cannot be directly modified.", "Average Pixel", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
