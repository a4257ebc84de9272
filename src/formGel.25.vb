' Finishes mouse gestures on the gel image and builds the on-screen objects for segment boxes.
' MouseUp decides which gesture just ended from shared form-level flags such as iGelProgressFlag,
' bSegBoxMouseDown, bSetBackgroundFlag and iDragYPositionIndex. The gestures are drawing a new
' box, measuring a background or calibration region, or dragging a molecular-weight marker line.
' CreateNewSegBox starts a zero-size box at the pointer and appends a hidden grid row, and MouseUp
' then keeps or discards that box. CreateSegBoxAll rebuilds shapes and labels for a box count that
' is already set. Box n is held at index n of the parallel arrays and in grid row n-1.
Imports System
Imports System.IO.File
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.PowerPacks
Imports DTI.ImageMan.Codecs


Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ' *** SEGMENT BOX VARIABLES


    Private Sub PictureBoxGelMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelMain.MouseUp

        ' Any runtime error jumps to ErrorHandler, which records this location and calls
        ' GeneralErrorHandler. The Exit Sub placed before the label keeps normal flow out of it.
        On Error GoTo ErrorHandler

        ' These flags are cleared on every release, even when bSkipMouse makes the handler exit
        ' early. CreateNewSegBox is what sets bGridRowSkip.
        bSegBoxKeyDownFlag = False
        bGridRowSkip = False

        If bSkipMouse = True Then Exit Sub


        Dim z, c, v As Integer


        If iGelProgressFlag = 0 And bSegBoxMouseDown = True Then

            '*** NEW SEGBOX

            If bTutorialFlag = True Then formFloating.ShowTutorialMessageGel("GelMainMessage")

            bSegBoxMouseDown = False

            ' The iGelNum > 0 test guarantees there is a box to keep or discard.
            If iSegBoxDragType = 0 And iGelNum > 0 Then
                If iGelDrawMethod = 1 Then
                    ' A box less than one image pixel wide or tall is treated as a click without a
                    ' drag. Everything CreateNewSegBox set up for it is then undone: shapes,
                    ' label, name, clone position, coordinates and grid row.
                    If (iGelBoxRight(iGelNum) - iGelBoxLeft(iGelNum)) < 1 Or (iGelBoxBottom(iGelNum) - iGelBoxTop(iGelNum)) < 1 Then
                        ShapeContainerSegBox.Shapes.Remove(RectangleShapeSegBox(iGelNum))
                        Array.Clear(RectangleShapeSegBox, iGelNum, 1)

                        If iGelScanMode = 3 Then
                            ShapeContainerSegBox.Shapes.Remove(OvalShapeSegBox(iGelNum))
                            Array.Clear(OvalShapeSegBox, iGelNum, 1)
                        End If


                        PictureBoxGelMain.Controls.Remove(LabelSegBox(iGelNum))
                        Array.Clear(LabelSegBox, iGelNum, 1)

                        bSegName(iGelNum) = False
                        cSegName(iGelNum) = vbNullString

                        iGelBoxCloneColumn(iGelNum) = 0
                        iGelBoxCloneRow(iGelNum) = 0

                        iGelBoxLeft(iGelNum) = 0
                        iGelBoxTop(iGelNum) = 0
                        iGelBoxRight(iGelNum) = 0
                        iGelBoxBottom(iGelNum) = 0

                        ' Grid rows are zero-based while boxes are numbered from 1, so box n lives
                        ' in row n-1.
                        GridGelSetup.Rows.RemoveAt(iGelNum - 1)
                        iGelNum = iGelNum - 1

                        ' Selection falls back to the box that was selected before the discarded
                        ' one.
                        iSegBoxIndex = iSegBoxIndexOld

                        PictureBoxGelMain.Cursor = Cursors.Default
                        GelMenuCheck()
                    Else
                        iSegBoxIndex = iGelNum
                        iSegBoxIndexOld = iSegBoxIndex
                        DrawSegLabel(iSegBoxIndex)

                        If bHideSegLabel = False Then LabelSegBox(iSegBoxIndex).Visible = True

                        ' With fixed lane width, the box is collapsed to one pixel wide. If the
                        ' pointer ended right of the left edge, it is anchored at the left edge.
                        ' Otherwise it ends at the right edge. Example: left 100 with pointer X
                        ' 150 gives right 101; right 100 with pointer X 90 gives left 99 and right
                        ' 100.
                        If iGelScanMode = 1 And iGelLaneWidthMode = 2 Then
                            '*** LANE MODE SCANNING - *FIXED LANE WIDTH* - SET RIGHT OR LEFT
                            If imVX > iGelBoxLeft(iSegBoxIndex) Then iGelBoxRight(iSegBoxIndex) = iGelBoxLeft(iSegBoxIndex) + 1
                            If imVX <= iGelBoxLeft(iSegBoxIndex) Then
                                iGelBoxLeft(iSegBoxIndex) = iGelBoxRight(iSegBoxIndex) - 1
                                iGelBoxRight(iSegBoxIndex) = iGelBoxLeft(iSegBoxIndex) + 1
                            End If

                            DrawSegBox(iSegBoxIndex)
                        End If

                        ' A sequence name is chosen only in lane scan mode with sequence mode 2.
                        If iGelScanMode = 1 And iGelSequenceMode = 2 And iGelNum > 0 Then SelectSequenceName(iSegBoxIndex)

                        GelMenuCheck()

                        Me.Cursor = Cursors.Default
                    End If
                End If


                '*** DRAW ALL SEGBOXES

                If iGelDrawMethod = 2 Then
                    ' This test reads the drawn rectangle in panel pixels, not image coordinates,
                    ' and requires a height of at least 5. Failing it discards every box, not just
                    ' the current one.
                    If RectangleShapeSegBox(iSegBoxIndex).Width < 1 Or RectangleShapeSegBox(iSegBoxIndex).Height < 5 Then
                        ' Counting down removes the last grid row first, so each RemoveAt(z - 1)
                        ' still refers to an existing row. The loop bounds are fixed at entry even
                        ' though iGelNum shrinks inside it.
                        For z = iGelNum To 1 Step -1
                            ShapeContainerSegBox.Shapes.Remove(RectangleShapeSegBox(z))
                            Array.Clear(RectangleShapeSegBox, z, 1)

                            If iGelScanMode = 3 Then
                                ShapeContainerSegBox.Shapes.Remove(OvalShapeSegBox(z))
                                Array.Clear(OvalShapeSegBox, z, 1)
                            End If

                            PictureBoxGelMain.Controls.Remove(LabelSegBox(z))
                            Array.Clear(LabelSegBox, z, 1)

                            bSegName(z) = False
                            cSegName(z) = vbNullString

                            iGelBoxCloneColumn(z) = 0
                            iGelBoxCloneRow(z) = 0

                            iGelBoxLeft(z) = 0
                            iGelBoxTop(z) = 0
                            iGelBoxRight(z) = 0
                            iGelBoxBottom(z) = 0

                            GridGelSetup.Rows.RemoveAt(z - 1)
                            iGelNum = iGelNum - 1
                        Next

                        ' With no boxes left, index 0 means nothing is selected, and the clone
                        ' source resets to box 1.
                        iSegBoxIndex = 0
                        NumericUpDownCloneFrom.Value = 1
                        LabelNumericUpDownCloneFrom.Text = ""

                        PictureBoxGelMain.Cursor = Cursors.Default
                        GelMenuCheck()
                    Else
                        ' Every box gets its label and, under fixed lane width, the same one-pixel
                        ' collapse as above. All boxes are measured against the single current
                        ' pointer X.
                        For z = 1 To iGelNum
                            DrawSegLabel(z)

                            If bHideSegLabel = False Then LabelSegBox(z).Visible = True

                            If iGelScanMode = 1 And iGelLaneWidthMode = 2 Then
                                '*** LANE MODE SCANNING - *FIXED LANE WIDTH* - SET RIGHT OR LEFT
                                If imVX > iGelBoxLeft(z) Then iGelBoxRight(z) = iGelBoxLeft(z) + 1
                                If imVX <= iGelBoxLeft(z) Then
                                    iGelBoxLeft(z) = iGelBoxRight(z) - 1
                                    iGelBoxRight(z) = iGelBoxLeft(z) + 1
                                End If

                                DrawSegBox(z)
                            End If
                        Next

                        If iGelScanMode = 1 And iGelSequenceMode = 2 And iGelNum > 0 Then SelectSequenceName(iSegBoxIndex)
                    End If


                    iSegBoxIndexOld = iSegBoxIndex
                    GelMenuCheck()

                    Me.Cursor = Cursors.Default
                End If
            End If


            ' Drag and scroll state are reset whichever branch ran above, including when boxes
            ' were discarded.
            bSegBoxMouseDown = False
            bDragMouseDown = False
            TimerScrollGel.Enabled = False
            iScrollDirection = 0


            '*** LEGACY

            PanelGelMain.Focus()

            ' AndAlso skips the row lookup when no box is selected, since index 0 would ask for
            ' row -1. CreateNewSegBox adds rows hidden, so a new box is selected here only once
            ' its row has been made visible.
            If iSegBoxIndex > 0 AndAlso GridGelSetup.Rows(iSegBoxIndex - 1).Visible = True Then SelectSetupGridRow(iSegBoxIndex)
        End If


        '*** DISTANCE MEASURE (RELATIVE MOBILITY)

        If bDistanceMeasureFlag = True And bSegBoxMouseDown = True Then
            bSegBoxMouseDown = False
            bDragMouseDown = False
            TimerScrollGel.Enabled = False
            iScrollDirection = 0
            PanelGelMain.Focus()
        End If


        '*** AVG. BACKGROUND COVERAGE

        If bSetBackgroundFlag = True And bSegBoxMouseDown = True Then
            bSegBoxMouseDown = False
            bDragMouseDown = False
            TimerScrollGel.Enabled = False
            iScrollDirection = 0

            PanelGelMain.Focus()

            ' A region with zero or negative width or height is dropped without any measurement.
            If (iSetBackgroundRight - iSetBackgroundLeft) <= 0 Or (iSetBackgroundBottom - iSetBackgroundTop) <= 0 Then
                RectangleShapeBackground.Visible = False
                Exit Sub
            End If

            ' The messages and stored values below all read sSegAvgBack after this measurement.
            DSMeasureBackground()

            If iGelBackCorrection = 2 Or iGelBackCorrection = 5 Then
                '*** SET BACKGROUND
                cMessage = "The average measured Background value for this region is " & CType(sSegAvgBack, Integer) & "." & vbCrLf
                If iGelColorMode = 2 Then cMessage = cMessage & "Range: 0 - 255" & vbCrLf & vbCrLf
                ' The upper bound is computed in floating point and then rounded the same way.
                If iGelColorMode = 3 Then cMessage = cMessage & "HSB Range: 0 - " & CType(((iHSB5A * iHSB6A) / iHSBVar2 * 255), Integer) & vbCrLf & vbCrLf
                ' An average above 128 adds a warning, but the value can still be accepted.
                If sSegAvgBack > 128 Then cMessage = cMessage & "Warning! The average measured Background value appears to be very large. The Positive/Negative Image Mode may be incorrect, or the Background region was incorrectly defined." & vbCrLf & vbCrLf
                cMessage = cMessage & "OK - Accept Measured Background Value" & vbCrLf & "Cancel - Redefine Background Region"

                If iGelBackCorrection = 2 Then
                    iMessageButton = MessageBox.Show(cMessage, "Set Background Subtraction", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    RectangleShapeBackground.Visible = False

                    ' MessageBox.Show returns a DialogResult in which OK is 1, so only OK stores a
                    ' value. Cancel just hides the rectangle so the region can be drawn again.
                    If iMessageButton = 1 Then

                        ' Mode 2 keeps the average as the background value. iKKFlag is set only
                        ' when a value is accepted.
                        iGelBackVar1 = sSegAvgBack
                        iKKFlag = 1
                    End If
                End If

                If iGelBackCorrection = 5 Then
                    '*** PIXEL CALIBRATION
                    iMessageButton = MessageBox.Show(cMessage, "Background Calibration", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    RectangleShapeBackground.Visible = False

                    If iMessageButton = 1 Then

                        ' Calibration pairs are 1-based because the counter is incremented before
                        ' writing. Mode 5 maps the measured average to 0.
                        iCalibPixelN = iCalibPixelN + 1
                        sCalibPixelX(iCalibPixelN) = sSegAvgBack
                        sCalibPixelY(iCalibPixelN) = 0
                        iKKFlag = 1

                    End If
                End If

                ' Leaving here also skips the molecular-weight section further down.
                Exit Sub
            End If

            If iGelBackCorrection = 6 Then
                '*** PIXEL CALIBRATION
                cMessage = "The average measured value for this region is " & CType(sSegAvgBack, Integer) & "." & vbCrLf
                If iGelColorMode = 2 And iGelNegative = 1 Then cMessage = cMessage & "Range: 0 - 255  (0 = White | 255 = Black)" & vbCrLf & vbCrLf
                If iGelColorMode = 2 And iGelNegative = 2 Then cMessage = cMessage & "Range: 0 - 255  (0 = Black | 255 = White)" & vbCrLf & vbCrLf
                If iGelColorMode = 3 Then cMessage = cMessage & "HSB Range: 0 - " & CType(((iHSB5A * iHSB6A) / iHSBVar2 * 255), Integer) & vbCrLf & vbCrLf
                cMessage = cMessage & "Enter the Pixel Calibration Value for this region..." & vbCrLf & vbCrLf & "OK - Accept Pixel Calibration Region" & vbCrLf & "Cancel - Redefine Pixel Calibration Region" & vbCrLf

                ' The prompt repeats until the reply passes every check. Each Continue Do shows
                ' the same message again, with the rounded average as the default.
                Do
                    '*** ITERATE TO INSURE VALID DATA IS ENTERED

                    cInput = InputBox(cMessage, "Image Calibration", CType(sSegAvgBack, Integer))
                    ' An empty reply, which InputBox also returns on Cancel, abandons the region
                    ' without recording anything.
                    If cInput = "" Then
                        RectangleShapeBackground.Visible = False
                        Exit Sub
                    End If
                    If Not (IsNumeric(cInput)) Then
                        MessageBox.Show("The value entered must only contain numeric data.", "Non-Numeric Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Continue Do
                    End If
                    ' Example: "128.5" passes every check when iNumberFormat is 0, but is rejected
                    ' by the period test when iNumberFormat is 1.
                    If myCSng(cInput) < 0 Or myCSng(cInput) > 255 Then
                        MessageBox.Show("The value entered must be between 0 and 255.", "Calibration Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Continue Do
                    End If
                    If iNumberFormat = 0 And cInput.Contains(",") Then
                        MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbCrLf & vbCrLf & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Continue Do
                    End If
                    If iNumberFormat = 1 And cInput.Contains(".") Then
                        MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbCrLf & vbCrLf & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Continue Do
                    End If
                    Exit Do
                Loop

                ' Mode 6 pairs the measured average with the value the user entered.
                iCalibPixelN = iCalibPixelN + 1
                sCalibPixelX(iCalibPixelN) = sSegAvgBack
                sCalibPixelY(iCalibPixelN) = myCSng(cInput)

                RectangleShapeBackground.Visible = False
                ' The count is checked after appending, so the message and iKKFlag both come when
                ' the 25th pair is stored.
                If iCalibPixelN >= 25 Then
                    MessageBox.Show("The Maximum number of Image Calibration regions is 25.", "Image Calibration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    iKKFlag = 1
                End If

                Exit Sub
            End If
        End If


        '*** PROTEIN MOL WEIGHT GEL MENU

        If iGelProgressFlag = 30 And iDragYPositionIndex > 0 Then
            ' v counts the boxes flagged for molecular-weight measurement.
            v = 0

            ' A nonzero iDragYPositionIndex means a marker line was being dragged. Releasing it
            ' restores its normal border and ends the drag.
            LineShapeSegBox(iDragYPositionIndex).BorderWidth = 1
            iDragYPositionIndex = 0

            '*** SEQUENCE NAME LABELS

            If iGelScanMode = 1 And iGelSequenceMode = 2 Then PBDrawSequence()

            ' The relative-mobility fit is recomputed after every marker drag. The
            ' molecular-weight fit runs only when at least two boxes have iSegMolWeightFlag = 1.
            DSRelativeMobilityLSQ()

            '*** PROTEIN MOLECULAR WEIGHT MEASUREMENT

            For c = 1 To iGelNum
                If iSegMolWeightFlag(c) = 1 Then v = v + 1
            Next

            If v >= 2 Then DSMolecularWeightLSQ()

            TimerScrollGel.Enabled = False
            iScrollDirection = 0

            PanelGelMain.Focus()
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PictureBoxGelMain_MouseUp"
        GeneralErrorHandler()

    End Sub

    Private Sub PictureBoxGelMain_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelMain.MouseDoubleClick
        Dim z As Integer

        ' In mode 0 only the selected box's label is hit-tested, with all four edges inclusive. A
        ' hit cancels any pending drag before the editor opens.
        If iGelProgressFlag = 0 Then
            If e.X >= LabelSegBox(iSegBoxIndex).Left And e.X <= LabelSegBox(iSegBoxIndex).Left + LabelSegBox(iSegBoxIndex).Width And e.Y >= LabelSegBox(iSegBoxIndex).Top And e.Y <= LabelSegBox(iSegBoxIndex).Top + LabelSegBox(iSegBoxIndex).Height Then

                iSegBoxDragType = 0
                PictureBoxGelMain.Cursor = Cursors.Default

                bSegBoxMouseDown = False
                bDragMouseDown = False

                EditSegmentValues(iSegBoxIndex, 0)
            End If
        End If

        ' In mode 30 the labels are tested in box order, and only the first label under the
        ' pointer is edited.
        If iGelProgressFlag = 30 Then
            For z = 1 To iGelNum
                If e.X >= LabelSegBox(z).Left And e.X <= LabelSegBox(z).Left + LabelSegBox(z).Width And e.Y >= LabelSegBox(z).Top And e.Y <= LabelSegBox(z).Top + LabelSegBox(z).Height Then
                    EditSegmentValues(z, 0)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub CreateNewSegBox(ByVal myIndex As Integer, ByVal myX As Integer, ByVal myY As Integer, ByVal myCloneShiftX As Integer, ByVal myCloneShiftY As Integer)
        '*** INITIALIZE A NEW SEGBOX

        On Error GoTo ErrorHandler

        ' myX and myY are only defaults. In mode 0 they are replaced by the computed panel
        ' position, and in other modes nothing is created.
        Dim myNewShapeX As Integer = myX
        Dim myNewShapeY As Integer = myY

        If iGelProgressFlag = 0 Then
            ' The box starts as a single point at the pointer's image position, offset by the
            ' clone shift. The drag and MouseUp then give it a size.
            iGelBoxLeft(myIndex) = imVX + myCloneShiftX
            iGelBoxTop(myIndex) = imVY + myCloneShiftY
            iGelBoxRight(myIndex) = imVX + myCloneShiftX
            iGelBoxBottom(myIndex) = imVY + myCloneShiftY

            ' Image coordinates are converted to panel coordinates. Equal sizes copy straight
            ' across. Otherwise the value is scaled, truncated with Int and shifted. Example: left
            ' 200, image width 1000, panel width 500 and shift 10 give X 110.
            If iPanelWidth = iImageWidth Then
                myNewShapeX = iGelBoxLeft(myIndex) + iShiftPixelX
            Else
                myNewShapeX = Int(iGelBoxLeft(myIndex) / iImageWidth * iPanelWidth) + iShiftPixelX
            End If

            If iPanelHeight = iImageHeight Then
                myNewShapeY = iGelBoxTop(myIndex) + iShiftPixelY
            Else
                myNewShapeY = Int(iGelBoxTop(myIndex) / iImageHeight * iPanelHeight) + iShiftPixelY
            End If


            RectangleShapeSegBox(myIndex) = New Microsoft.VisualBasic.PowerPacks.RectangleShape

            RectangleShapeSegBox(myIndex).Location = New Drawing.Point(myNewShapeX, myNewShapeY)
            RectangleShapeSegBox(myIndex).Visible = True
            RectangleShapeSegBox(myIndex).BorderColor = formMain.myQBColor(iGelBoxColor)
            RectangleShapeSegBox(myIndex).BorderStyle = ShapeLineType
            RectangleShapeSegBox(myIndex).Enabled = False
            RectangleShapeSegBox(myIndex).Parent = ShapeContainerSegBox

            ' In scan mode 3 the rectangle becomes dotted, and an oval with the same start point
            ' is added. Both discard paths in MouseUp remove that oval too.
            If iGelScanMode = 3 Then
                RectangleShapeSegBox(myIndex).BorderStyle = Drawing2D.DashStyle.Dot
                OvalShapeSegBox(myIndex) = New Microsoft.VisualBasic.PowerPacks.OvalShape

                OvalShapeSegBox(myIndex).Location = New Drawing.Point(myNewShapeX, myNewShapeY)
                OvalShapeSegBox(myIndex).Visible = True
                OvalShapeSegBox(myIndex).BorderColor = formMain.myQBColor(iGelBoxColor)
                OvalShapeSegBox(myIndex).BorderStyle = ShapeLineType
                OvalShapeSegBox(myIndex).Enabled = False
                OvalShapeSegBox(myIndex).Parent = ShapeContainerSegBox
            End If

            ' The label starts hidden, and MouseUp shows it unless bHideSegLabel is set. Its look
            ' is copied from the ArrayLabelSegBox template.
            LabelSegBox(myIndex) = New Label
            LabelSegBox(myIndex).Visible = False
            LabelSegBox(myIndex).AutoSize = True
            LabelSegBox(myIndex).Enabled = False

            bSegName(myIndex) = False
            ' The default name is the box number converted to text. bSegName False marks it as not
            ' yet named.
            cSegName(myIndex) = myIndex

            LabelSegBox(myIndex).Text = cSegName(myIndex)
            LabelSegBox(myIndex).ForeColor = ArrayLabelSegBox.ForeColor
            LabelSegBox(myIndex).BackColor = ArrayLabelSegBox.BackColor
            LabelSegBox(myIndex).Font = ArrayLabelSegBox.Font
            LabelSegBox(myIndex).BorderStyle = ArrayLabelSegBox.BorderStyle
            LabelSegBox(myIndex).Parent = PictureBoxGelMain
            LabelSegBox(myIndex).BringToFront()

            ' The count rises only after the objects at myIndex are built, and the new box becomes
            ' the selection.
            iGelNum = iGelNum + 1
            iSegBoxIndex = iGelNum

            ' The row is added hidden and bGridRowSkip is set. The next MouseUp clears
            ' bGridRowSkip.
            GridGelSetup.Rows.Add()
            GridGelSetup.Rows(iSegBoxIndex - 1).Visible = False
            bGridRowSkip = True
        End If


        Exit Sub

ErrorHandler:
        cLocation = "formGel: CreateNewSegBox"
        GeneralErrorHandler()

    End Sub

    Private Sub CreateSegBoxAll()
        '*** INITIALIZE A SET OF SEGBOXES
        On Error GoTo ErrorHandler

        ' With no boxes there is nothing to build, and the grid and selection are left untouched.
        If iGelNum = 0 Then Exit Sub

        Dim z As Integer

        ' Objects are rebuilt for boxes 1 to iGelNum from the existing names in cSegName. No
        ' positions are set here, and everything stays hidden while it is built.
        For z = 1 To iGelNum
            RectangleShapeSegBox(z) = New Microsoft.VisualBasic.PowerPacks.RectangleShape
            RectangleShapeSegBox(z).Visible = False
            RectangleShapeSegBox(z).BorderColor = formMain.myQBColor(iGelBoxColor)
            RectangleShapeSegBox(z).BorderStyle = ShapeLineType
            RectangleShapeSegBox(z).Enabled = False
            RectangleShapeSegBox(z).Parent = ShapeContainerSegBox

            If iGelScanMode = 3 Then
                RectangleShapeSegBox(z).BorderStyle = Drawing2D.DashStyle.Dot
                OvalShapeSegBox(z) = New Microsoft.VisualBasic.PowerPacks.OvalShape
                OvalShapeSegBox(z).Visible = False
                OvalShapeSegBox(z).BorderColor = formMain.myQBColor(iGelBoxColor)
                OvalShapeSegBox(z).BorderStyle = ShapeLineType
                OvalShapeSegBox(z).Enabled = False
                OvalShapeSegBox(z).Parent = ShapeContainerSegBox
            End If

            LabelSegBox(z) = New Label
            LabelSegBox(z).Visible = False
            LabelSegBox(z).AutoSize = True
            LabelSegBox(z).Enabled = False

            LabelSegBox(z).Text = cSegName(z)
            LabelSegBox(z).ForeColor = ArrayLabelSegBox.ForeColor
            LabelSegBox(z).BackColor = ArrayLabelSegBox.BackColor
            LabelSegBox(z).Font = ArrayLabelSegBox.Font
            LabelSegBox(z).BorderStyle = ArrayLabelSegBox.BorderStyle
            LabelSegBox(z).Parent = PictureBoxGelMain
            LabelSegBox(z).BringToFront()
        Next

        ' The grid is resized to one row per box, and the first box is selected.
        GridGelSetup.RowCount = iGelNum
        iSegBoxIndex = 1
        SelectSetupGridRow(iSegBoxIndex)

        ' PBDrawMain is skipped when bSkipSub is set, but the objects are still made visible
        ' below.
        If bSkipSub = False Then PBDrawMain()

        ' Labels are shown here regardless of bHideSegLabel, unlike in MouseUp.
        For z = 1 To iGelNum
            RectangleShapeSegBox(z).Visible = True
            If iGelScanMode = 3 Then OvalShapeSegBox(z).Visible = True
            LabelSegBox(z).Visible = True
        Next

        GelMenuCheck()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: CreateSegBoxAll"
        GeneralErrorHandler()

    End Sub

End Class
