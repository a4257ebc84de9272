' Handles double-clicks on the gel results grid, the blinking highlight of the selected segment
' box, DPI scaling of fonts, and the form's shared error report. A double-click is routed by
' column. Concentration and molecular weight cells ask for a calibration value, store it with a
' per-segment flag and refit the matching least-squares line. The Y position cell moves the
' segment's marker line and reruns the mobility and molecular weight fits. The mobility cell
' offers to define its reference points. Handlers with error trapping set cLocation and call
' GeneralErrorHandler, which reports Err and may close the form.
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ' Segmentation Box variables.

    ' GridGelResults column numbers.

    ' Crosshair Coordinates.

    Private Sub GridGelResults_CellMouseDoubleClick(ByVal sender As System.Object, _
                                                    ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
                                                    Handles GridGelResults.CellMouseDoubleClick

        ' Any runtime error in this handler jumps to ErrorHandler at the end, which names this
        ' method in cLocation before reporting.
        On Error GoTo ErrorHandler

        ' Row -1 is the column header row, and rows at or past iGelNum hold no segment, so both
        ' leave without doing anything.
        If e.RowIndex < 0 Or e.RowIndex >= iGelNum Then Exit Sub

        Dim iSeg As Integer
        ' Segment arrays are indexed from 1 while grid rows start at 0, so row 0 is segment 1 and
        ' every write back to the grid uses iSeg - 1.
        iSeg = e.RowIndex + 1

        ' Y Position variables...
        Dim iTempTop As Integer
        Dim iTempBottom As Integer

        ' Line variables...
        Dim iTempLeft As Integer
        Dim iTempRight As Integer
        Dim iTempY As Integer

        Dim bIntegerTest As Boolean

        Dim sPrompt As String
        ' sPrompt stays empty unless the segment is already a calibration point, in which case an
        ' erase hint is added to the input box text.
        sPrompt = ""

        iTempLeft = 0
        iTempRight = 0
        iTempY = 0

        bIntegerTest = False

        ' Edit from the "Segment #" header in GridGelResults...
        If e.ColumnIndex = -1 And iGelSequenceMode = 1 Then
            ' Column -1 is the row header cell, and it opens the segment edit only in sequence
            ' mode 1; none of the column checks below match -1, so nothing else runs.
            EditSegmentValues(iSeg, 0)
            bSavePrompt = True
        End If


        If e.ColumnIndex = iResultsColumnConcentration Then

            ' A flag of 1 marks a segment whose concentration is a calibration point.
            If iSegConcentrationFlag(iSeg) = 1 Then
                sPrompt = vbNewLine & vbNewLine & "(Enter Zero to Erase Calibration Point)"
            End If

            ' cInput is a form-level field, and the box is prefilled with the segment's current
            ' value.
            cInput = InputBox("Enter the Concentration Value for Segment:" & vbNewLine & vbNewLine & cSegName(iSeg) & sPrompt, _
            "Enter Concentration Calibration Value", sSegConcentration(iSeg))

            ' Exit if cancelled.
            If cInput = "" Then Exit Sub

            ' InputBox returns an empty string on Cancel and also when the box is cleared, so both
            ' leave the value unchanged. The separator checks depend on iNumberFormat: with 0 any
            ' comma is refused, with 1 any period, so "1,5" is rejected in format 0 even if
            ' IsNumeric accepts it.
            If Not IsNumeric(cInput) Then
                MessageBox.Show("The value entered must only contain numeric data.", "Non-Numeric Data", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf iNumberFormat = 0 And cInput.Contains(",") Then
                MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbNewLine & vbNewLine & _
                "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf iNumberFormat = 1 And cInput.Contains(".") Then
                MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbNewLine & vbNewLine & _
                "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' Trimming happens only after the input has passed validation.
                cInput = Trim(cInput)
            End If

            ' Set it to zero if cInput = zero.
            If myCSng(cInput) = 0 Then
                ' Zero clears the calibration flag and shows the value without a marker, which
                ' removes the segment as a calibration point.
                iSegConcentrationFlag(iSeg) = 0
                sSegConcentration(iSeg) = 0.0
                GridGelResults.Item(iResultsColumnConcentration, iSeg - 1).Value = sSegConcentration(iSeg).ToString("G")
            End If

            ' This branch and the zero branch above exclude each other, so exactly one of them
            ' runs for a valid input.
            If myCSng(cInput) <> 0 Then

                ' A nonzero value sets the flag and shows the value with a trailing "*", so 2.5 is
                ' shown as "2.5*". The flag and value are stored before DSConcentrationLSQ runs
                ' below, so the refit includes this point.
                iSegConcentrationFlag(iSeg) = 1
                sSegConcentration(iSeg) = myCSng(cInput)
                GridGelResults.Item(iResultsColumnConcentration, iSeg - 1).Value = sSegConcentration(iSeg).ToString("G") & "*"

            End If

            ' Update the LSQ line and runoff values.
            DSConcentrationLSQ()

            ' Redraw the Density Trace.
            If PanelDensityMain.Visible Then PBDrawMain()

            ' bSavePrompt marks the analysis as changed.
            bSavePrompt = True

        End If


        ' Y-Position----------------------------------------------------------
        If e.ColumnIndex = iResultsColumnYPosition Then

            ' The allowed range is the segment box's vertical extent. In scan direction 2
            ' positions are measured from the image bottom, so the range is flipped: top 40,
            ' bottom 90 and image height 500 give 410 - 460.
            iTempTop = iGelBoxTop(iSeg)
            iTempBottom = iGelBoxBottom(iSeg)

            If iGelScanDirection = 2 Then
                iTempTop = iImageHeight - iGelBoxBottom(iSeg)
                iTempBottom = iImageHeight - iGelBoxTop(iSeg)
            End If


            cInput = InputBox("Enter the New Y Position Value for Segment:" & vbNewLine & vbNewLine & cSegName(iSeg) & vbNewLine & _
            vbNewLine & "Range: " & iTempTop & " - " & iTempBottom, "Enter Y Position Value", sSegYPosition(iSeg))

            ' Exit if cancelled.
            If cInput = "" Then Exit Sub

            ' Only whole numbers inside the range pass. Non-numbers, out-of-range values, values
            ' whose integer and single conversions differ, and any text containing a period or
            ' comma are refused. For example, "412.5" fails on both the conversion test and the
            ' period test.
            If Not IsNumeric(cInput) Or myCInt(cInput) < iTempTop Or _
            myCInt(cInput) > iTempBottom Or myCInt(cInput) <> myCSng(cInput) Or _
            cInput.Contains(".") Or cInput.Contains(",") Then

                MessageBox.Show("The Y Position value must be a positive integer between " & iTempTop & _
                " and " & iTempBottom & ".", "Enter Y Position Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            Else

                cInput = Trim(cInput)

            End If

            ' The position is stored as a whole number and shown with format "0".
            sSegYPosition(iSeg) = myCInt(cInput)
            GridGelResults.Item(iResultsColumnYPosition, iSeg - 1).Value = sSegYPosition(iSeg).ToString("0")


            ' Tracer Lane.
            If iPanelWidth = iImageWidth Then
                ' Image x is converted to panel x. When the widths differ, the image x is scaled
                ' by iPanelWidth / iImageWidth, truncated, and shifted by iShiftPixelX. Box left
                ' 200, image width 1000, panel width 500 and shift 10 give 110.
                iTempLeft = iGelBoxLeft(iSeg) + iShiftPixelX
            Else
                iTempLeft = CInt(Int(iGelBoxLeft(iSeg) / iImageWidth * iPanelWidth)) + iShiftPixelX
            End If

            If iPanelWidth = iImageWidth Then
                iTempRight = iGelBoxRight(iSeg) + iShiftPixelX
            Else
                iTempRight = CInt(Int(iGelBoxRight(iSeg) / iImageWidth * iPanelWidth)) + iShiftPixelX
            End If

            ' Both insets are a quarter of the full span, so 100 - 200 becomes 125 - 175.
            Dim iTempInset As Integer = CInt(0.25 * (iTempRight - iTempLeft))
            ' CInt rounds halves to even, so a span of 100 - 150 gives an inset of 12 (from 12.5)
            ' and a line from 112 to 138.
            iTempLeft = iTempLeft + iTempInset
            iTempRight = iTempRight - iTempInset


            ' Panel y is scaled the same way as x. In direction 2 the stored position is first
            ' subtracted from the image height: height 500, panel 250 and Y 410 give 45 plus
            ' iShiftPixelY. If the direction is neither 1 nor 2, iTempY stays 0.
            If iGelScanDirection = 1 Then
                If iPanelHeight = iImageHeight Then
                    iTempY = CInt(sSegYPosition(iSeg)) + iShiftPixelY
                Else
                    iTempY = CInt(Int(CInt(sSegYPosition(iSeg)) / iImageHeight * iPanelHeight)) + iShiftPixelY
                End If
            End If


            If iGelScanDirection = 2 Then
                If iPanelHeight = iImageHeight Then
                    iTempY = iImageHeight - CInt(sSegYPosition(iSeg)) + iShiftPixelY
                Else
                    iTempY = CInt(Int((iImageHeight - CInt(sSegYPosition(iSeg))) / iImageHeight * iPanelHeight)) + iShiftPixelY
                End If
            End If


            ' line
            LineShapeSegBox(iSeg).X1 = iTempLeft
            ' Y1 and Y2 are set equal below, so the marker is a horizontal line across the middle
            ' half of the lane.
            LineShapeSegBox(iSeg).X2 = iTempRight
            LineShapeSegBox(iSeg).Y1 = iTempY
            LineShapeSegBox(iSeg).Y2 = iTempY
            ' The line is shown or hidden according to bHideYPosition each time it is moved.
            LineShapeSegBox(iSeg).Visible = Not bHideYPosition

            ' Move the cGelSegBoxTemplate shapes for the other samples.
            If iGelScanMode = 1 And iGelSequenceMode = 2 Then PBDrawSequence()

            ' Calculate Rf and molecular weight values for the entire array.
            DSRelativeMobilityLSQ()
            ' Relative mobility is refitted first, then molecular weight, both after the new Y
            ' position has been stored.
            DSMolecularWeightLSQ()

            ' Redraw the Density Trace.
            If PanelDensityMain.Visible Then PBDrawMain()

            bSavePrompt = True

        End If


        ' Relative Mobility---------------------------------------------------
        If e.ColumnIndex = iResultsColumnRelMobility Then

            ' This cell holds no direct input. The message explains that mobility stays zero until
            ' the start and tracking dye points are defined.
            iMessageButton = MessageBox.Show("This column displays the Relative Mobility for each analyzed Segment." & vbNewLine & vbNewLine & _
            "This value is calculated using the Y Position values, and is relative to a user defined starting point and ending point (tracking dye). " & _
            "These values will be displayed as zero until the starting and ending point have been defined." & vbNewLine & vbNewLine & _
            "Would you like to define the start Y Position and tracking dye Y Position for the Relative Mobility now?", "Relative Mobility", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' MessageBox returns a DialogResult, and it is compared with MsgBoxResult.Yes; the two
            ' enumerations share the numeric value for Yes.
            If iMessageButton = MsgBoxResult.Yes Then
                DSRelativeMobility()
                bSavePrompt = True
            End If

        End If


        ' Molecular Weight----------------------------------------------------
        If e.ColumnIndex = iResultsColumnMolWeight Then

            ' Molecular Weight values must be positive. Values of "0" are
            ' allowed. Setting iSegMolWeightFlag to "0" does not really remove
            ' a Molecular Weight value from the sSegMolWeight array per se,
            ' as it only resets it to 0.E+0.

            If iSegMolWeightFlag(iSeg) = 1 Then
                ' Same erase hint as for concentration, shown only when the segment is already a
                ' calibration point.
                sPrompt = vbNewLine & vbNewLine & "(Enter Zero to Erase Calibration Point)"
            End If

            ' The box is prefilled with the segment's current molecular weight.
            cInput = InputBox("Enter the Molecular Weight Value for Segment:" & vbNewLine & vbNewLine & cSegName(iSeg) & sPrompt, _
            "Enter Molecular Weight Calibration Value", sSegMolWeight(iSeg))

            ' Exit if cancelled.
            If cInput = "" Then Exit Sub

            ' Negative values are refused and zero is allowed. Unlike the concentration input, the
            ' decimal separator is not checked here.
            If Not IsNumeric(cInput) Or myCSng(cInput) < 0 Then

                MessageBox.Show("The Molecular Weight value must only contain positive numeric data.", _
                "Enter Molecular Weight Calibration Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub

            Else
                ' Trimming happens only after validation, as in the concentration branch.
                cInput = Trim(cInput)
            End If

            ' Set it to zero if cInput = zero.
            If myCSng(cInput) = 0 Then
                ' Zero clears the flag and drops the "*" marker, so the point no longer counts as
                ' a calibration point.
                iSegMolWeightFlag(iSeg) = 0
                sSegMolWeight(iSeg) = 0.0
                GridGelResults.Item(iResultsColumnMolWeight, iSeg - 1).Value = sSegMolWeight(iSeg).ToString("G")
            End If

            If myCSng(cInput) <> 0 Then

                ' A nonzero value becomes a calibration point and is marked with "*" before
                ' DSMolecularWeightLSQ refits.
                iSegMolWeightFlag(iSeg) = 1
                sSegMolWeight(iSeg) = myCSng(cInput)
                GridGelResults.Item(iResultsColumnMolWeight, iSeg - 1).Value = sSegMolWeight(iSeg).ToString("G") & "*"

            End If

            ' Update the LSQ line and runoff values.
            DSMolecularWeightLSQ()

            ' Redraw the Density Trace.
            If PanelDensityMain.Visible Then PBDrawMain()

            ' bSavePrompt marks the analysis as changed.
            bSavePrompt = True

        End If

        ' Leaving here keeps the normal path from falling into the error label.
        Exit Sub

ErrorHandler:

        ' cLocation supplies both the title and the module name in the error message.
        cLocation = "formGel: GridGelResults_CellMouseDoubleClick"
        ' The handler reports the error and then this method ends, so any edit in progress is
        ' abandoned.
        GeneralErrorHandler()

    End Sub


    Private Sub GridGelResults_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles GridGelResults.SelectionChanged

        ' Every selection is cleared as soon as it is made, so the grid never shows highlighted
        ' cells. Double-clicks still work because they read the row and column from the event.
        GridGelResults.ClearSelection()

    End Sub


    ''' <summary>
    ''' Each tick toggles the highlight of the segment box at iSegBoxIndex, so the selected box
    ''' blinks at the timer interval.
    ''' </summary>
    Private Sub TimerHighlight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TimerHighlight.Tick

        ' The tick does nothing while iLocalExit is 1, while iGelProgressFlag is nonzero, or
        ' before an image is loaded.
        If iLocalExit = 1 Then
            Exit Sub
        End If

        If iGelProgressFlag <> 0 Or Not bImageLoaded Then
            Exit Sub
        End If

        ' The empty branch skips indexes outside 1 to iGelNum, including the case where no
        ' segments exist.
        If iSegBoxIndex <= 0 Or iSegBoxIndex > iGelNum Or iGelNum <= 0 Then
            ' OK
        Else

            ' The border flips between the normal and highlight colours. Any colour other than the
            ' normal one is reset to normal on the next tick.
            If RectangleShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColor) Then
                RectangleShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColorHighlight)
            Else
                RectangleShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColor)
            End If

            ' The oval outline is toggled only in scan mode 3.
            If iGelScanMode = 3 Then

                If OvalShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColor) Then
                    OvalShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColorHighlight)
                Else
                    OvalShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColor)
                End If

            End If

            ' The label gets a light blue background and a 3D border only while its font is
            ' regular; nothing in this tick restores them.
            If LabelSegBox(iSegBoxIndex).Font.Style = FontStyle.Regular Then
                LabelSegBox(iSegBoxIndex).BackColor = Color.FromArgb(188, 228, 249)
                LabelSegBox(iSegBoxIndex).BorderStyle = BorderStyle.Fixed3D
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds each listed control's font with the same name and style, with the size divided by
    ''' sSystemDpiRatio, or by sSystemGridDpiRatio for the grids. A ratio of 1.25 turns 10 pt into 8
    ''' pt. The current size is divided on each call, so a second call shrinks the fonts again.
    ''' </summary>
    Private Sub AdjustFontsDpi()

        On Error GoTo ErrorHandler

        ArrayLabelSegBox.Font = New Font(ArrayLabelSegBox.Font.Name, ArrayLabelSegBox.Font.Size / sSystemDpiRatio, ArrayLabelSegBox.Font.Style)
        ' Grids use their own ratio, so grid text and label text can scale differently.
        GridGelDataTemp.Font = New Font(GridGelDataTemp.Font.Name, GridGelDataTemp.Font.Size / sSystemGridDpiRatio, GridGelDataTemp.Font.Style)

        ' In form GelResults.
        LabelGelMessageResults.Font = New Font(LabelGelMessageResults.Font.Name, LabelGelMessageResults.Font.Size / sSystemDpiRatio, LabelGelMessageResults.Font.Style)

        ' In panel PanelDensityMain.
        ArrayLabelDensityPeakName.Font = New Font(ArrayLabelDensityPeakName.Font.Name, ArrayLabelDensityPeakName.Font.Size / sSystemDpiRatio, ArrayLabelDensityPeakName.Font.Style)
        ArrayLabelDensityPeakArea.Font = New Font(ArrayLabelDensityPeakArea.Font.Name, ArrayLabelDensityPeakArea.Font.Size / sSystemDpiRatio, ArrayLabelDensityPeakArea.Font.Style)
        LabelDensityTitlePeak.Font = New Font(LabelDensityTitlePeak.Font.Name, LabelDensityTitlePeak.Font.Size / sSystemDpiRatio, LabelDensityTitlePeak.Font.Style)
        LabelDensityTitleArea.Font = New Font(LabelDensityTitleArea.Font.Name, LabelDensityTitleArea.Font.Size / sSystemDpiRatio, LabelDensityTitleArea.Font.Style)
        LabelDensityXmin.Font = New Font(LabelDensityXmin.Font.Name, LabelDensityXmin.Font.Size / sSystemDpiRatio, LabelDensityXmin.Font.Style)
        LabelDensityXmax.Font = New Font(LabelDensityXmax.Font.Name, LabelDensityXmax.Font.Size / sSystemDpiRatio, LabelDensityXmax.Font.Style)
        LabelDensityYmin.Font = New Font(LabelDensityYmin.Font.Name, LabelDensityYmin.Font.Size / sSystemDpiRatio, LabelDensityYmin.Font.Style)
        LabelDensityYmax.Font = New Font(LabelDensityYmax.Font.Name, LabelDensityYmax.Font.Size / sSystemDpiRatio, LabelDensityYmax.Font.Style)
        LabelCalibrationCurveX.Font = New Font(LabelCalibrationCurveX.Font.Name, LabelCalibrationCurveX.Font.Size / sSystemDpiRatio, LabelCalibrationCurveX.Font.Style)
        LabelCalibrationCurveY.Font = New Font(LabelCalibrationCurveY.Font.Name, LabelCalibrationCurveY.Font.Size / sSystemDpiRatio, LabelCalibrationCurveY.Font.Style)
        LabelCalibrationCurveFX.Font = New Font(LabelCalibrationCurveFX.Font.Name, LabelCalibrationCurveFX.Font.Size / sSystemDpiRatio, LabelCalibrationCurveFX.Font.Style)

        ArrayLabelDensitySide.Font = New Font(ArrayLabelDensitySide.Font.Name, ArrayLabelDensitySide.Font.Size / sSystemDpiRatio, ArrayLabelDensitySide.Font.Style)
        GridGelSetup.Font = New Font(GridGelSetup.Font.Name, GridGelSetup.Font.Size / sSystemGridDpiRatio, GridGelSetup.Font.Style)
        ' The results grid uses the grid ratio like the setup grid and the temporary data grid.
        GridGelResults.Font = New Font(GridGelResults.Font.Name, GridGelResults.Font.Size / sSystemGridDpiRatio, GridGelResults.Font.Style)

        ' In form panel Distance.
        LabelDensityLane.Font = New Font(LabelDensityLane.Font.Name, LabelDensityLane.Font.Size / sSystemDpiRatio, LabelDensityLane.Font.Style)
        LabelDensityLaneNumber.Font = New Font(LabelDensityLaneNumber.Font.Name, LabelDensityLaneNumber.Font.Size / sSystemDpiRatio, LabelDensityLaneNumber.Font.Style)
        LabelDistanceUnit1.Font = New Font(LabelDistanceUnit1.Font.Name, LabelDistanceUnit1.Font.Size / sSystemDpiRatio, LabelDistanceUnit1.Font.Style)
        ComboBoxDistanceUnit.Font = New Font(ComboBoxDistanceUnit.Font.Name, ComboBoxDistanceUnit.Font.Size / sSystemDpiRatio, ComboBoxDistanceUnit.Font.Style)
        LabelDistanceUnit2.Font = New Font(LabelDistanceUnit2.Font.Name, LabelDistanceUnit2.Font.Size / sSystemDpiRatio, LabelDistanceUnit2.Font.Style)
        LabelDistanceX.Font = New Font(LabelDistanceX.Font.Name, LabelDistanceX.Font.Size / sSystemDpiRatio, LabelDistanceX.Font.Style)
        LabelDistanceXValue.Font = New Font(LabelDistanceXValue.Font.Name, LabelDistanceXValue.Font.Size / sSystemDpiRatio, LabelDistanceXValue.Font.Style)
        LabelDistanceY.Font = New Font(LabelDistanceY.Font.Name, LabelDistanceY.Font.Size / sSystemDpiRatio, LabelDistanceY.Font.Style)
        LabelDistanceYValue.Font = New Font(LabelDistanceYValue.Font.Name, LabelDistanceYValue.Font.Size / sSystemDpiRatio, LabelDistanceYValue.Font.Style)
        LabelDistanceZ.Font = New Font(LabelDistanceZ.Font.Name, LabelDistanceZ.Font.Size / sSystemDpiRatio, LabelDistanceZ.Font.Style)
        LabelDistanceZValue.Font = New Font(LabelDistanceZValue.Font.Name, LabelDistanceZValue.Font.Size / sSystemDpiRatio, LabelDistanceZValue.Font.Style)


        ' In form Tools Group Box.
        RadioButtonDrawStandard.Font = New Font(RadioButtonDrawStandard.Font.Name, RadioButtonDrawStandard.Font.Size / sSystemDpiRatio, RadioButtonDrawStandard.Font.Style)
        RadioButtonDrawClone.Font = New Font(RadioButtonDrawClone.Font.Name, RadioButtonDrawClone.Font.Size / sSystemDpiRatio, RadioButtonDrawClone.Font.Style)
        LabelCloneFrom.Font = New Font(LabelCloneFrom.Font.Name, LabelCloneFrom.Font.Size / sSystemDpiRatio, LabelCloneFrom.Font.Style)
        LabelNumericUpDownCloneFrom.Font = New Font(LabelNumericUpDownCloneFrom.Font.Name, LabelNumericUpDownCloneFrom.Font.Size / sSystemDpiRatio, LabelNumericUpDownCloneFrom.Font.Style)
        LabelCloneHoriz.Font = New Font(LabelCloneHoriz.Font.Name, LabelCloneHoriz.Font.Size / sSystemDpiRatio, LabelCloneHoriz.Font.Style)
        NumericUpDownCloneHoriz.Font = New Font(NumericUpDownCloneHoriz.Font.Name, NumericUpDownCloneHoriz.Font.Size / sSystemDpiRatio, NumericUpDownCloneHoriz.Font.Style)
        LabelCloneVert.Font = New Font(LabelCloneVert.Font.Name, LabelCloneVert.Font.Size / sSystemDpiRatio, LabelCloneVert.Font.Style)
        NumericUpDownCloneVert.Font = New Font(NumericUpDownCloneVert.Font.Name, NumericUpDownCloneVert.Font.Size / sSystemDpiRatio, NumericUpDownCloneVert.Font.Style)

        LabelGelToolsDrawMessage.Font = New Font(LabelGelToolsDrawMessage.Font.Name, LabelGelToolsDrawMessage.Font.Size / sSystemDpiRatio, LabelGelToolsDrawMessage.Font.Style)

        ' In form StatusStrip1.
        LabelGelCrosshairCoor.Font = New Font(LabelGelCrosshairCoor.Font.Name, LabelGelCrosshairCoor.Font.Size / sSystemDpiRatio, LabelGelCrosshairCoor.Font.Style)

        LabelGelCrosshairColor.Font = New Font(LabelGelCrosshairColor.Font.Name, LabelGelCrosshairColor.Font.Size / sSystemDpiRatio, LabelGelCrosshairColor.Font.Style)
        LabelGelMessageMain.Font = New Font(LabelGelMessageMain.Font.Name, LabelGelMessageMain.Font.Size / sSystemDpiRatio, LabelGelMessageMain.Font.Style)

        ' In panel PanelGelAnalyze.
        ButtonGelAnalyze.Font = New Font(ButtonGelAnalyze.Font.Name, ButtonGelAnalyze.Font.Size / sSystemDpiRatio, ButtonGelAnalyze.Font.Style)

        ' Leaving here keeps the normal path from falling into the error label.
        Exit Sub

ErrorHandler:

        ' cLocation names this method in the error message.
        cLocation = "formGel: AdjustFontsDpi"
        GeneralErrorHandler()

    End Sub


    ''' <summary>
    ''' Restores the default cursor and clears bSetBackgroundFlag on every call, even when no error
    ''' is pending. It reports only when Err.Number is nonzero.
    ''' </summary>
    Private Sub GeneralErrorHandler()

        Cursor = Cursors.Default
        bSetBackgroundFlag = False

        If Err.Number = 0 Then
            ' OK
        Else

            ' The message combines Err.Description with cLocation, so the module that failed is
            ' named.
            cMessage = "A general error of type..." & vbNewLine & "   ' " & Err.Description & "'" & vbNewLine & _
            vbNewLine & "occurred in module... " & vbNewLine & "   '" & cLocation & "'" & vbNewLine & vbNewLine & vbNewLine & "Please contact customer support if this error persists:" & vbNewLine & vbNewLine & "Northwind Imaging, Inc." & vbNewLine & "Tel: 1-555-010-0100 (U.S.A)" & vbNewLine & "E-mail: support@northwind-imaging.example"
            ' Retry only dismisses the message, because the calling handler ends once this
            ' returns. Cancel closes the form.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)

            ' The error is cleared before branching, so a later check of Err.Number does not see
            ' this error again.
            Err.Clear()

            If iMessageButton = MsgBoxResult.Cancel Then
                ' Cancel closes the form through CloseFormGel.
                Call CloseFormGel()
            Else
                ' OK
            End If

        End If

    End Sub

End Class
