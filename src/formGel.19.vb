Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    Private Sub ButtonResultsBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResultsBack.Click
        On Error GoTo ErrorHandler

        ' Mode 1 steps back to the Density Profile and clears only the molecular weight,
        ' concentration and Rf results. Modes 2 and 3 step back to lane drawing and clear every
        ' results array.
        If iGelScanMode = 1 Then
            ' Confirm going back to the Density Profile.
            iMessageButton = MessageBox.Show("Going Back to the Density Profile will erase some of the Results data currently in memory." & vbNewLine & vbNewLine & _
                                             "Do you want to continue?", "Go Back to Density Profile", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            ' A value of 2 is DialogResult.Cancel, so Cancel leaves all state untouched.
            If iMessageButton = 2 Then
                Exit Sub
            End If
        End If

        If iGelScanMode = 2 Or iGelScanMode = 3 Then
            ' Confirm going back to the Slot Drawing.
            iMessageButton = MessageBox.Show("Going Back to " & cGelModeText3 & " Drawing will erase the Results data currently in memory." & vbNewLine & vbNewLine & _
                                             "Do you want to continue?", "Go Back to " & cGelModeText3 & "Drawing", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = 2 Then
                Exit Sub
            End If
        End If

        ' Turn off the Normalization Mode.
        bNormalizeFlag = False
        iNormalizeIndex = 0

        ' Turn off the Delimiters if they are on.
        SetToolbarControlValues()

        ' This calls the menu handler directly to collapse the expanded results grid before the
        ' panels are swapped.
        If bExpandGridResultsFlag Then
            mnuGelExpandGrid_Click(Nothing, System.EventArgs.Empty)
        End If

        If iGelScanMode = 1 Then

            iGelProgressFlag = 20

            bLaneResultsFlag = True

            PanelDensityMain.Height = PanelGelMain.Height - (PanelGelToolsDensity.Height - iMarginHeightUpper)

            LabelGelMessageMain.Text = cGelDrawSegBoxMessage

            If bTutorialFlag Then
                My.Forms.formFloating.ShowTutorialMessageGel("GelDensity")
                formTutorial.Visible = True
            End If
            iMessageMainHelpFlag = 1
            ButtonGelMessageMainHelp.Visible = False

            SetGelFormTitle()

            PanelGelMessageResults.Visible = False
            GridGelResults.Visible = False
            PanelACGT.Visible = False

            GridGelSetup.TopLeftHeaderCell.Value = cGelModeText1
            GridGelSetup.TopLeftHeaderCell.ToolTipText = cGelModeText1

            PanelDensitySide.Visible = True
            PanelDensitySide.BringToFront()

            ' Turn off it Rf or Relative Mobility values are displayed in the Grid...
            LineShapeRelMobYStart.Visible = False
            LineShapeRelMobYTracking.Visible = False

            ' Erase DNA Sequences.
            cSequenceString = ""

            ' Clear the Grid.
            GridGelResults.Rows.Clear()
            ' Clear the Temporary Rf Variables.
            iRelMobilityVar1 = 0
            iRelMobilityVar2 = 0
            ' Clear the Results Variables.
            Array.Clear(sSegMolWeight, 0, sSegMolWeight.Length)
            Array.Clear(iSegMolWeightFlag, 0, iSegMolWeightFlag.Length)
            Array.Clear(sSegConcentration, 0, sSegConcentration.Length)
            Array.Clear(iSegConcentrationFlag, 0, iSegConcentrationFlag.Length)
            Array.Clear(sSegRelMobility, 0, sSegRelMobility.Length)
            ' Clear the YPosition Lines.
            DeleteYPositionLinesAll()
            ' Simulate the Delete All Lanes mnuGelDeleteAllSegments_Click process
            Dim iSaveGelNum As Integer = iGelNum
            ' bSkipSub makes mnuGelDeleteAllSegments_Click skip its own confirmation, since the
            ' user already confirmed above. That handler also clears bSkipSub itself.
            bSkipSub = True
            mnuGelDeleteAllSegments_Click(Nothing, System.EventArgs.Empty)
            bSkipSub = False
            iGelNum = iSaveGelNum
            GridGelSetup.RowCount = 0

            ' Save and replace the Temporary SegBox Properties.
            iGelNum = iTempGelNum
            iGelScanMode = iTempGelScanMode
            For i = 1 To iGelNum
                cSegName(i) = cTempSegName(i)
                bSegName(i) = bTempSegName(i)
                iGelBoxLeft(i) = iTempGelBoxLeft(i)
                iGelBoxRight(i) = iTempGelBoxRight(i)
                iGelBoxTop(i) = iTempGelBoxTop(i)
                iGelBoxBottom(i) = iTempGelBoxBottom(i)
                iGelBoxCloneColumn(i) = iTempGelBoxCloneColumn(i)
                iGelBoxCloneRow(i) = iTempGelBoxCloneRow(i)
            Next i

            ' Recreate the Segment Boxes.
            CreateSegBoxAll()

            ' Redraw the Density Bottom PictureBoxes and the DensityProfile. 
            For i = 1 To iGelNum
                ' Each box gets a new hidden, disabled bottom marker on
                ' ShapeContainerDensityBottom, built in the current iGelBoxColor.
                RectangleShapeDensityBottom(i) = New RectangleShape
                RectangleShapeDensityBottom(i).Visible = False
                RectangleShapeDensityBottom(i).BorderColor = My.Forms.formMain.myQBColor(iGelBoxColor)
                RectangleShapeDensityBottom(i).BorderStyle = DashStyle.Solid
                RectangleShapeDensityBottom(i).Enabled = False
                RectangleShapeDensityBottom(i).Parent = ShapeContainerDensityBottom
                RectangleShapeDensityBottom(i).BringToFront()
            Next i

            TestFormSize()

            ' Draw the Density Profile.
            iSegBoxIndex = iGelNum
            ' The last box's peak count is taken off the running peak index before its peaks are
            ' found or restored again.
            iPeakIndex = iPeakIndex - iDensityNumPeak(iSegBoxIndex)
            ' With no boxes there is no profile to draw, so the Min/Max and peak steps are
            ' skipped.
            If iSegBoxIndex > 0 Then
                ' Set a new Max/Min for the Density Profile.
                DSDensityMinMax()
                PBDrawDensityCurve()
                If bDensityStoredPeaks(iSegBoxIndex) = False Then
                    DSDensityFindPeaks()
                End If
                If bDensityStoredPeaks(iSegBoxIndex) = True Then
                    DSDensityRestorePeaks()
                End If
            End If

            SetToolbarControlValues()

            PanelGelToolsDensity.Visible = True
            PanelGelToolsDensity.BringToFront()

            PanelDensityBottom.Visible = True
            PanelDensityBottom.BringToFront()

            GelMenuCheck()

            ButtonDensityQuantify.Focus()

            DSResultsLanesDensity()
        End If


        If iGelScanMode = 2 Or iGelScanMode = 3 Then

            iGelProgressFlag = 0

            LabelGelMessageMain.Text = cGelDrawSegBoxMessage

            If bTutorialFlag Then
                My.Forms.formFloating.ShowTutorialMessageGel("GelMainMessage")
            End If
            iMessageMainHelpFlag = 1
            ButtonGelMessageMainHelp.Visible = True

            SetGelFormTitle()

            PanelGelMessageResults.Visible = False
            GridGelResults.Visible = False
            PanelACGT.Visible = False

            GridGelSetup.TopLeftHeaderCell.Value = cGelModeText1
            GridGelSetup.TopLeftHeaderCell.ToolTipText = cGelModeText1

            ' Turn off it Rf or Relative Mobility values are displayed in the Grid...
            LineShapeRelMobYStart.Visible = False
            LineShapeRelMobYTracking.Visible = False

            ' Erase DNA Sequences.
            cSequenceString = ""

            ' Clear the Grid.
            GridGelResults.Rows.Clear()
            ' Clear the Temporary Rf Variables.
            iRelMobilityVar1 = 0
            iRelMobilityVar2 = 0
            ' Clear the Results Variables.
            Array.Clear(sSegPixelTotalRaw, 0, sSegPixelTotalRaw.Length)
            Array.Clear(sSegPixelTotalAdj, 0, sSegPixelTotalAdj.Length)
            Array.Clear(sSegPixelTotalNorm, 0, sSegPixelTotalNorm.Length)
            Array.Clear(sSegSize, 0, sSegSize.Length)
            Array.Clear(sSegPixelTotalPct, 0, sSegPixelTotalPct.Length)
            Array.Clear(sSegSizePct, 0, sSegSizePct.Length)
            Array.Clear(sSegBackground, 0, sSegBackground.Length)
            Array.Clear(sSegMolWeight, 0, sSegMolWeight.Length)
            Array.Clear(iSegMolWeightFlag, 0, iSegMolWeightFlag.Length)
            Array.Clear(sSegMaximumPixel, 0, sSegMaximumPixel.Length)
            Array.Clear(sSegAveragePixel, 0, sSegAveragePixel.Length)
            Array.Clear(sSegYPosition, 0, sSegYPosition.Length)
            Array.Clear(sSegConcentration, 0, sSegConcentration.Length)
            Array.Clear(iSegConcentrationFlag, 0, iSegConcentrationFlag.Length)
            Array.Clear(sSegRelMobility, 0, sSegRelMobility.Length)
            ' Clear the YPosition Lines.
            DeleteYPositionLinesAll()

            ' Set the GridDrawingOffsetX/Y variables to 0 in case the Set Grid dialog message box is used.
            iTXA = 0
            iTYA = 0

            ' Restore the ImageView and Restore the GridBackground.
            IMView()

            ' Need to do this trick to get the proper z-Order,
            ' drawing the BackgroundBox before the CentralBox...
            iSegBoxIndex = 1
            ' Grid rows are zero-based while SegBox numbers start at 1, so box 1 is row 0.
            Dim iSelectGridIndex As Integer = iSegBoxIndex - 1
            If GridGelSetup.Rows(iSelectGridIndex).Visible = True Then
                SelectSetupGridRow(iSegBoxIndex)
            End If

            ButtonGelAnalyze.Text = "Analyze"
            ButtonGelAnalyze.Enabled = True

            PanelGelMessageMain.Visible = True
            SetToolbarControlValues()

            ' Make sure this Toolbar button text is invisible.
            LabelGelToolsDrawMessage.Visible = False

            PanelGelToolsDraw.Visible = True
            PanelGelToolsDraw.BringToFront()
            TimerHighlight.Enabled = True

            ' Redraw the Image.
            PBDrawMain()

            ' Change the View.
            If iTempGelViewType > 1 Then
                If iTempGelViewType = 2 Then
                    mnuGelView2_Click(Nothing, System.EventArgs.Empty)
                End If
                If iTempGelViewType = 4 Then
                    mnuGelView4_Click(Nothing, System.EventArgs.Empty)
                End If
                If iTempGelViewType = 8 Then
                    mnuGelView8_Click(Nothing, System.EventArgs.Empty)
                End If
                If iTempGelViewType = 100 Then
                    mnuGelView100_Click(Nothing, System.EventArgs.Empty)
                End If
            End If

            GelMenuCheck()

        End If

        Exit Sub
ErrorHandler:
        cLocation = "formGel: ButtonResultsBack_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub ButtonResultsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResultsHelp.Click

        cHelpPage = "HelpToolsResults"

        ' Make sure there is a Help Topic for this mnu being selected.
        If cHelpPage <> "" Then

            ' Resize the Help Form.
            My.Forms.formGelHelp.PanelHelpOptions.Width = 600
            My.Forms.formGelHelp.PanelHelpOptions.Height = 465
            ' The non-client border (Width - ClientSize.Width) is added so the client area matches
            ' the panel exactly. For example, a 616 wide window with a 600 client area gives 600 +
            ' 16.
            My.Forms.formGelHelp.Width = My.Forms.formGelHelp.PanelHelpOptions.Width + (My.Forms.formGelHelp.Width - My.Forms.formGelHelp.ClientSize.Width)
            My.Forms.formGelHelp.Height = My.Forms.formGelHelp.PanelHelpOptions.Height + (My.Forms.formGelHelp.Height - My.Forms.formGelHelp.ClientSize.Height)
            My.Forms.formGelHelp.PanelHelpOptions.Left = 0
            My.Forms.formGelHelp.PanelHelpOptions.Top = 0

            ' Display the Help Form and resume after the Help Form has been closed.
            My.Forms.formGelHelp.ShowDialog()

            ' Make sure to clear the form from memory.
            My.Forms.formGelHelp.Dispose()

            ' This lets pending paint messages run after the modal dialog closes, before focus is
            ' moved.
            Application.DoEvents()

            ' Set the focus back to the Gel Main Panel...just in case the user uses the Enter key to move around.
            PanelGelMain.Focus()

        End If

    End Sub

    Private Sub mnuGelDeleteSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGelDeleteSegment.Click, tbrGelDeleteSegment.Click

        ' Nothing is selected or no boxes exist, so there is nothing to delete.
        If iSegBoxIndex = 0 Or iGelNum = 0 Then
            Exit Sub
        End If

        ' Disable the HighlightTimer.
        Dim bHighlightFlag As Boolean
        ' The timer's prior state is saved so both exits below can restore it, rather than always
        ' turning it back on.
        bHighlightFlag = TimerHighlight.Enabled
        TimerHighlight.Enabled = False

        ' Remove the specific SegBox.
        ShapeContainerSegBox.Shapes.Remove(RectangleShapeSegBox(iSegBoxIndex))
        ' Remove the specific Circle SegBox.
        If iGelScanMode = 3 Then
            ShapeContainerSegBox.Shapes.Remove(OvalShapeSegBox(iSegBoxIndex))
        End If
        PictureBoxGelMain.Controls.Remove(LabelSegBox(iSegBoxIndex))

        ' Remove the specific SegBox and rebuild the array for the SegBox RectangleShape,
        ' the Oval (circle) shape if iGelScanMode = 3, the LabelSegBox Label and the Segment Name.
        For i = iSegBoxIndex To iGelNum - 1
            RectangleShapeSegBox(i) = RectangleShapeSegBox(i + 1)
            If iGelScanMode = 3 Then
                OvalShapeSegBox(i) = OvalShapeSegBox(i + 1)
            End If
            LabelSegBox(i) = LabelSegBox(i + 1)
            iGelBoxLeft(i) = iGelBoxLeft(i + 1)
            iGelBoxTop(i) = iGelBoxTop(i + 1)
            iGelBoxRight(i) = iGelBoxRight(i + 1)
            iGelBoxBottom(i) = iGelBoxBottom(i + 1)
            bSegName(i) = bSegName(i + 1)
            If bSegName(i) = False Then
                cSegName(i) = CStr(i)
            End If
            If bSegName(i) = True Then
                cSegName(i) = cSegName(i + 1)
            End If
            LabelSegBox(i).Text = cSegName(i)
        Next i

        ' After the shift, the last slot still holds the same objects as slot iGelNum - 1, so it
        ' is cleared.
        System.Array.Clear(RectangleShapeSegBox, iGelNum, 1)
        If iGelScanMode = 3 Then
            System.Array.Clear(OvalShapeSegBox, iGelNum, 1)
        End If
        System.Array.Clear(LabelSegBox, iGelNum, 1)
        cSegName(iGelNum) = Nothing
        bSegName(iGelNum) = Nothing
        iGelBoxCloneColumn(iGelNum) = 0
        iGelBoxCloneRow(iGelNum) = 0
        iGelBoxLeft(iGelNum) = 0
        iGelBoxTop(iGelNum) = 0
        iGelBoxRight(iGelNum) = 0
        iGelBoxBottom(iGelNum) = 0

        ' Remove the last entry.
        GridGelSetup.Rows.RemoveAt(iGelNum - 1)

        iGelNum = iGelNum - 1

        ' IMPORTANT: iSegBoxIndexOld still retains its old value which must be downgrade, if necessary
        ' This code in mnu mnuGelDeleteSegment will prevent an error when the Application.DoEvents 
        ' code in mnuGelLaneBackgroundType_Click  tries to redraw dropped LabelSegBox backgrounds
        ' for a SegBox number that does not exist.
        ' iSegBoxIndexOld will be the same as the current SegBox.
        If iSegBoxIndexOld > iGelNum Then
            iSegBoxIndexOld = iGelNum
        End If

        ' IMPORTANT: Set the iSegBoxIndex to 0 when iGelNum is 0...Very Important!!!.
        If iGelNum = 0 Then
            iGelNum = 0
            iSegBoxIndex = 0
            iSegBoxIndexOld = 0
            iSegBoxDragType = 0
            NumericUpDownCloneFrom.Value = 1
            LabelNumericUpDownCloneFrom.Text = ""
            PictureBoxGelMain.Cursor = System.Windows.Forms.Cursors.Default
            GelMenuCheck()
            TimerHighlight.Enabled = bHighlightFlag
            Exit Sub
        End If

        ' Selection moves to the previous box. If box 1 was deleted, index 1 stays selected and
        ' now holds the former box 2.
        If iSegBoxIndex > 1 Then
            iSegBoxIndex = iSegBoxIndex - 1
            iSegBoxIndexOld = iSegBoxIndex
        End If

        ' The grid is fully rebuilt so its rows match the renumbered boxes and names.
        GridGelSetup.Rows.Clear()
        GridGelSetup.RowCount = iGelNum
        DrawSetupGridAll()
        SelectSetupGridRow(iSegBoxIndex)

        TimerHighlight.Enabled = bHighlightFlag

        GelMenuCheck()

    End Sub

    Private Sub mnuGelDeleteAllSegments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGelDeleteAllSegments.Click, tbrGelDeleteAllSegments.Click

        ' When bSkipSub is True the call is programmatic and the confirmation is skipped.
        If bSkipSub = False Then
            iMessageButton = MessageBox.Show("Delete All " & cGelModeText2 & "?", "Delete " & cGelModeText2, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iMessageButton = 2 Then
                Exit Sub
            End If
        End If
        ' The flag is cleared here, so one programmatic call uses it up.
        bSkipSub = False

        ' Disable the HighlightTimer.
        Dim bHighlightFlag As Boolean
        bHighlightFlag = TimerHighlight.Enabled
        TimerHighlight.Enabled = False

        ' Remove each SegBox Object from the ShapeContainer and PictureBoxGelMain and 
        ' then clear each SegBox Object and the LabelSegBox Array element according to iGelNum.
        For i = 1 To iGelNum
            ' Remove the specific SegBox.
            ShapeContainerSegBox.Shapes.Remove(RectangleShapeSegBox(i))
            System.Array.Clear(RectangleShapeSegBox, i, 1)
            ' Remove the specific Circle SegBox.
            If iGelScanMode = 3 Then
                ShapeContainerSegBox.Shapes.Remove(OvalShapeSegBox(i))
                System.Array.Clear(OvalShapeSegBox, i, 1)
            End If
            PictureBoxGelMain.Controls.Remove(LabelSegBox(i))
            System.Array.Clear(LabelSegBox, i, 1)
            cSegName(i) = Nothing
            bSegName(i) = Nothing
            iGelBoxCloneColumn(i) = 0
            iGelBoxCloneRow(i) = 0
            iGelBoxLeft(i) = 0
            iGelBoxTop(i) = 0
            iGelBoxRight(i) = 0
            iGelBoxBottom(i) = 0
        Next i

        iGelNum = 0
        iSegBoxIndex = 0
        iSegBoxIndexOld = 0
        iSegBoxDragType = 0
        NumericUpDownCloneFrom.Value = 1
        LabelNumericUpDownCloneFrom.Text = ""
        PictureBoxGelMain.Cursor = System.Windows.Forms.Cursors.Default

        ' Clear the Grid.
        GridGelSetup.Rows.Clear()

        TimerHighlight.Enabled = bHighlightFlag

        GelMenuCheck()

    End Sub

    Private Sub mnuGelSlideSegments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGelSlideSegments.Click

        On Error GoTo ErrorHandler

        ' Size the picture based on the size of the Bitmap.
        My.Forms.formGelMessages.PanelGelSlideSegBoxes.Size = My.Forms.formGelMessages.PanelGelSlideSegBoxes.BackgroundImage.Size

        ' Size the Form according to the size of the Panel picture.
        My.Forms.formGelMessages.Width = My.Forms.formGelMessages.PanelGelSlideSegBoxes.Width + iClientFixedSingleWidth + 4
        My.Forms.formGelMessages.Height = My.Forms.formGelMessages.PanelGelSlideSegBoxes.Height + iClientFixedSingleHeight + 4

        ' Set the Panel position.
        My.Forms.formGelMessages.PanelGelSlideSegBoxes.Left = 3
        My.Forms.formGelMessages.PanelGelSlideSegBoxes.Top = 3

        ' Display the Message Form and resume after the Seg Form has been closed.
        cMessagePage = "GelSlideSegBoxes"
        My.Forms.formGelMessages.ShowDialog()

        ' Make sure to clear the form from memory.
        My.Forms.formGelMessages.Dispose()

        Application.DoEvents()

        Exit Sub
ErrorHandler:
        cLocation = "formGel: mnuGelSlideSegments_Click"
        GeneralErrorHandler()
    End Sub

    Private Sub mnuGelAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignLeft.Click
        ' The prompt is prefilled with the selected box's current left edge.
        cInput = InputBox("Enter the Left Align Value...", "Align " & cGelModeText2, CStr(iGelBoxLeft(iSegBoxIndex)))
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        ' The value must be numeric, whole and within 0 to iImageWidth - 1. Forms like "12.0" or
        ' "1,200" are refused because they contain "." or ",".
        If Not IsNumeric(cInput) Or myCInt(cInput) < 0 Or _
                                myCInt(cInput) >= iImageWidth Or _
                                myCInt(cInput) <> myCSng(cInput) Or _
                                cInput.Contains(".") = True Or cInput.Contains(",") = True Then
            MessageBox.Show("The Left Align value must be a positive integer between 0 and " & CStr(iImageWidth - 1) & "." & vbNewLine & vbNewLine & _
                            "Left Align Canceled!", "Left Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Check to see if any of the SegBox's will extend beyond the right edge of the PictureBox
        For i = 1 To iGelNum
            If myCInt(cInput) + (iGelBoxRight(i) - iGelBoxLeft(i)) >= iImageWidth Then
                MessageBox.Show("The Left Align value combined with the Width value of one (or more) of the " & cGelModeText2 & ", " & _
                                "causes the " & cGelModeText1 & " to extend beyond the right edge of the image." & vbNewLine & vbNewLine & _
                                "Left Align Canceled!", "Left Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next i

        Dim iTempWidth As Integer
        ' Set the Left and Right boundaries to all Segment Boxes.
        For i = 1 To iGelNum
            iTempWidth = iGelBoxRight(i) - iGelBoxLeft(i)
            iGelBoxLeft(i) = myCInt(cInput)
            iGelBoxRight(i) = myCInt(cInput) + iTempWidth
        Next i

        ' The boxes are redrawn from the updated arrays after all of them have moved.
        DrawSegBoxAll()

    End Sub

    Private Sub mnuGelAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignRight.Click
        cInput = InputBox("Enter the Right Align Value...", "Align " & cGelModeText2, CStr(iGelBoxRight(iSegBoxIndex)))
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 0 Or _
                                myCInt(cInput) >= iImageWidth Or _
                                myCInt(cInput) <> myCSng(cInput) Or _
                                cInput.Contains(".") = True Or cInput.Contains(",") = True Then
            MessageBox.Show("The Right Align value must be a positive integer between 0 and " & CStr(iImageWidth - 1) & "." & vbNewLine & vbNewLine & _
                            "Right Align Canceled!", "Right Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Check to see if any of the SegBox's will extend beyond the left edge of the PictureBox
        For i = 1 To iGelNum
            ' The left edge becomes the entered value minus the box width and must not be below 0.
            ' For example, a right of 50 with a width of 80 gives -30, which is rejected.
            If myCInt(cInput) - (iGelBoxRight(i) - iGelBoxLeft(i)) < 0 Then
                MessageBox.Show("The Right Align value combined with the Width value of one (or more) of the " & cGelModeText2 & ", " & _
                                "causes the " & cGelModeText1 & " to extend beyond the left edge of the image." & vbNewLine & vbNewLine & _
                                "Right Align Canceled!", "Right Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next i

        Dim iTempWidth As Integer
        ' Set the Left and Right boundaries to all Segment Boxes.
        For i = 1 To iGelNum
            iTempWidth = iGelBoxRight(i) - iGelBoxLeft(i)
            iGelBoxLeft(i) = myCInt(cInput) - iTempWidth
            iGelBoxRight(i) = myCInt(cInput)
        Next i

        DrawSegBoxAll()
    End Sub

    Private Sub mnuGelAlignTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGelAlignTop.Click
        cInput = InputBox("Enter the Top Align Value...", "Align " & cGelModeText2, CStr(iGelBoxTop(iSegBoxIndex)))
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 0 Or _
                                myCInt(cInput) >= iImageHeight Or _
                                myCInt(cInput) <> myCSng(cInput) Or _
                                cInput.Contains(".") = True Or cInput.Contains(",") = True Then
            MessageBox.Show("The Top Align value must be a positive integer between 0 and " & CStr(iImageHeight - 1) & "." & vbNewLine & vbNewLine & _
                            "Top Align Canceled!", "Top Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Check to see if any of the SegBox's will extend beyond the bottom edge of the PictureBox
        For i = 1 To iGelNum
            ' The bottom edge becomes top plus height and must stay below iImageHeight.
            If myCInt(cInput) + (iGelBoxBottom(i) - iGelBoxTop(i)) >= iImageHeight Then
                MessageBox.Show("The Top Align value combined with the Height value of one (or more) of the " & cGelModeText2 & ", " & _
                                "causes the " & cGelModeText1 & " to extend beyond the bottom edge of the image." & vbNewLine & vbNewLine & _
                                "Top Align Canceled!", "Top Align Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next i

        Dim iTempHeight As Integer
        ' Set the Top and Bottom boundaries to all Segment Boxes.
        For i = 1 To iGelNum
            iTempHeight = iGelBoxBottom(i) - iGelBoxTop(i)
            iGelBoxTop(i) = myCInt(cInput)
            iGelBoxBottom(i) = myCInt(cInput) + iTempHeight
        Next i

        DrawSegBoxAll()
    End Sub

End Class
