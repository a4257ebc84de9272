' Turns marked gel segments into digitized signal data and moves the form through the density and
' results stages of an analysis. DSDigitizeSegments walks every segment box, sets the shared scan
' fields (iXA, iYA, iTXA, iTYA and the end corner iXPosURight/iYPosURight) for that box's shape
' and direction, and calls DSSearchSegments until the row offset passes the far edge or iLocalExit
' is 1. DSSearchLanes uses the same fields to sum pixel values across each row of lane iGelIndex
' into sDensityLaneX/sDensityLaneY, drawing the profile as it goes when iGelSpeed is not 0.
' DSResultsLanesDensity sets iGelProgressFlag to 20, shows the density panels and finds peaks.
' DSResultsLanesFinal does nothing while that flag is 0; otherwise it replaces the lane boxes with
' one box per peak, sets the flag to 30 and shows the results grids.
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    '###############################################################
    '###############################################################
    ' *** formGel DIGITIZED SIGNAL PROCESSING SUBS ***
    '###############################################################
    '###############################################################
    '###############################################################
    ' *** DSSearchLanes ***
    '###############################################################
    Private Sub DSSearchLanes()
        On Error GoTo ErrorHandler

        ' iDMY holds the percent complete for the current row and iDPY the last percent shown, so
        ' the button text only changes when the whole-number percent moves.
        Dim iDMY As Integer
        Dim iDPY As Integer
        ' Running sum of pixel values read across the current row; it is reset to 0 after each row
        ' is stored.
        Dim sDistancePrev As Single

        iDMY = 0
        iDPY = 0

        ' cPColor draws the profile in the bottom density panel and cPColorFinal draws the trace
        ' inside the lane box. Both are picked by iGelIndex Mod 5, so colors repeat every five
        ' lanes (lane 7 gives 2, red), and cPColorFinal also depends on iGelNegative.
        Dim cPColor As System.Drawing.Color
        Dim cPColorFinal As System.Drawing.Color
        sDistancePrev = 0

        '###############################################################
        'check and pen color in density for lanes (distance since counts in analyze may not be correct)
        If iGelSpeed <> 0 Then
            ' The grid is 0-based while lanes start at 1, so lane iGelIndex is row iGelIndex - 1;
            ' the RowCount check avoids selecting in an empty grid.
            If GridGelSetup.RowCount > 0 Then
                GridGelSetup.Rows(iGelIndex - 1).Selected = True
            End If
            LabelGelToolsDrawMessage.Text = "Analyzing Lane " & CStr(iGelIndex) & " of " & CStr(iGelNum)
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True
            'determine current segment name analyzed
            ButtonGelAnalyze.Text = "Lane:" & cSegName(iGelIndex)
        End If
        '###############################################################
        'assigns the density and box pen colors for each lane
        If (iGelIndex Mod 5) = 0 Then
            '#format - set custom color for Cyan
            cPColor = System.Drawing.Color.FromArgb(0, 220, 220)
            If iGelNegative = 1 Then
                cPColorFinal = System.Drawing.Color.FromArgb(0, 255, 255)
            Else
                cPColorFinal = System.Drawing.Color.FromArgb(0, 255, 255)
            End If
        End If
        If (iGelIndex Mod 5) = 1 Then
            '#format - set custom color for Blue
            cPColor = System.Drawing.Color.FromArgb(0, 0, 255)
            If iGelNegative = 1 Then
                cPColorFinal = System.Drawing.Color.FromArgb(50, 50, 255)
            Else
                cPColorFinal = System.Drawing.Color.FromArgb(100, 150, 255)
            End If
        End If
        If (iGelIndex Mod 5) = 2 Then
            '#format - set custom color for Red
            cPColor = System.Drawing.Color.FromArgb(255, 0, 0)
            If iGelNegative = 1 Then
                cPColorFinal = System.Drawing.Color.FromArgb(255, 0, 0)
            Else
                cPColorFinal = System.Drawing.Color.FromArgb(255, 25, 25)
            End If
        End If
        If (iGelIndex Mod 5) = 3 Then
            '#format - set custom color for Green
            cPColor = System.Drawing.Color.FromArgb(0, 220, 0)
            If iGelNegative = 1 Then
                cPColorFinal = System.Drawing.Color.FromArgb(0, 255, 0)
            Else
                cPColorFinal = System.Drawing.Color.FromArgb(0, 255, 0)
            End If
        End If
        If (iGelIndex Mod 5) = 4 Then
            '#format - set custom color for Magenta
            cPColor = System.Drawing.Color.FromArgb(255, 0, 255)
            If iGelNegative = 1 Then
                cPColorFinal = System.Drawing.Color.FromArgb(200, 0, 200)
            Else
                cPColorFinal = System.Drawing.Color.FromArgb(255, 100, 255)
            End If
        End If

        '###############################################################
        iDensityLaneN(iGelIndex) = 0

        '###############################################################
TopA:
        'local exit for Search routine
        If iLocalExit = 1 Then Exit Sub

        ' Direction 1 scans downward and ends once the row passes the bottom edge held in
        ' iYPosURight; direction 2 scans upward and ends once the row is above the top edge held
        ' there.
        If iGelScanDirection = 1 And (iYA + iTYA) > iYPosURight Then
            Exit Sub
        End If

        If iGelScanDirection = 2 And (iYA + iTYA) < iYPosURight Then
            Exit Sub
        End If

        ' While the column is still inside the right edge, another pixel is read; past it, the row
        ' is complete and its sum is stored below.
        If (iXA + iTXA) <= iXPosURight Then
            GoTo GoReadA
        End If

        'add end point if it was not included
        iDensityLaneN(iGelIndex) = iDensityLaneN(iGelIndex) + 1

        '###############################################################
        'assigns values for each twain positions on image (sDensityLaneX)
        If iGelLaneWidthMode = 1 Then
            ' Mode 1 stores the raw row sum, so wider lanes give larger values; the X array holds
            ' the row's position along the lane.
            If iGelScanDirection = 1 Then
                sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) = iYA + iTYA
                sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) = sDistancePrev

            End If
            If iGelScanDirection = 2 Then
                ' Direction 2 measures position from the image bottom: with iImageHeight 500 and a
                ' row at 450, the stored position is 50.
                sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) = iImageHeight - (iYA + iTYA)
                sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) = sDistancePrev
            End If
        End If

        If iGelLaneWidthMode = 2 Then
            If iGelScanDirection = 1 Then
                sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) = iYA + iTYA
                ' Mode 2 divides the row sum by the box width to give a per-column average: a sum
                ' of 2550 across a width of 20 stores 127.5.
                sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) = sDistancePrev / (iGelBoxRight(iGelIndex) - iGelBoxLeft(iGelIndex))
            End If
            If iGelScanDirection = 2 Then
                sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) = iImageHeight - (iYA + iTYA)
                sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) = sDistancePrev / (iGelBoxRight(iGelIndex) - iGelBoxLeft(iGelIndex))
            End If
        End If

        '###############################################################
        'update progress counter
        If iGelSpeed <> 0 Then
            If iGelScanDirection = 1 Then
                ' Percent of the lane height covered so far: with box top 100, bottom 300 and the
                ' row at 200, iDMY is 100 * (100 / 200) = 50.
                iDMY = 100 * ((sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) - iGelBoxTop(iGelIndex)) / Math.Abs(iGelBoxBottom(iGelIndex) - iGelBoxTop(iGelIndex)))
            End If
            If iGelScanDirection = 2 Then
                iDMY = 100 * ((sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) - (iImageHeight - iGelBoxBottom(iGelIndex))) / Math.Abs(iGelBoxBottom(iGelIndex) - iGelBoxTop(iGelIndex)))
            End If
            ' Repainting and DoEvents run only when the percent changes, not on every row.
            If iDMY <> iDPY Then
                ButtonGelAnalyze.Text = cGelModeText3 & ": " & cSegName(iGelIndex) & vbCrLf & CStr(iDMY) & "% Complete"
                Application.DoEvents()
            End If
            iDPY = iDMY

            '###############################################################
            'draw lines in bottom density panel
            'change image to panel with -2 for border line
            iXP = PictureBoxDensityBottom.ClientSize.Width * (sDensityLaneX(iGelIndex, iDensityLaneN(iGelIndex)) / iImageHeight)
            If iGelLaneWidthMode = 1 Then
                ' Mode 1 scales against iGelMaxLaneWidth * 255, the largest sum this scale allows.
                ' With a client height of 102 and a row at half that maximum, iYP = 102 - 100 *
                ' 0.5 - 1 = 51, leaving one pixel of border at each end.
                iYP = PictureBoxDensityBottom.ClientSize.Height - (PictureBoxDensityBottom.ClientSize.Height - 2) * (sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) / (iGelMaxLaneWidth * 255)) - 1
            End If
            If iGelLaneWidthMode = 2 Then
                iYP = PictureBoxDensityBottom.ClientSize.Height - (PictureBoxDensityBottom.ClientSize.Height - 2) * (sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) / 255) - 1
            End If

            'draw line for Density plot
            If iDensityLaneN(iGelIndex) > 1 And iXP2 <> -99 Then
                ' Connects this sample to the previous one, so nothing is drawn for the first row
                ' or while the previous point is the -99 marker. The line goes to both the
                ' on-screen graphics and the persistent one, so redraws keep it.
                gelPen.Color = cPColor
                gphDensityBottomDirect.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
                gphDensityBottomPersist.DrawLine(gelPen, iXP, iYP, iXP2, iYP2)
            End If
            ' Remembers this point as the start of the next row's segment.
            iXP2 = iXP
            iYP2 = iYP

            '###############################################################
            'draw lines for density scale in box (for x and y distance)
            If iGelLaneWidthMode = 1 Then
                ' Inside the box, x moves from the box's left edge in proportion to the row's
                ' density against the same maximum, and y maps the image row to the panel by
                ' iPanelHeight / iImageHeight.
                iXP = RectangleShapeSegBox(iGelIndex).Left + RectangleShapeSegBox(iGelIndex).Width * (sDensityLaneY(iGelIndex, iDensityLaneN(iGelIndex)) / (iGelMaxLaneWidth * 255))
                iYP = (iPanelHeight / iImageHeight) * (iYA + iTYA) - 1


                ' Same chaining as the bottom plot, but using iXP3/iYP3 as the previous point and
                ' the box color.
                If iDensityLaneN(iGelIndex) > 1 And iXP3 <> -99 Then
                    gelPen.Color = cPColorFinal
                    gphMainDirect.DrawLine(gelPen, iXP, iYP, iXP3, iYP3)
                    gphMainPersist.DrawLine(gelPen, iXP, iYP, iXP3, iYP3)
                End If
                iXP3 = iXP
                iYP3 = iYP
            End If
        End If

        '###############################################################
        'reset x position values
        sDistancePrev = 0
        ' Moves the column back by the distance moved across this row: with a resolution of 2 and
        ' a count of 40, iTXA drops by 40 to the row start.
        iTXA = iTXA - iGelMoveCount

        'move y down one line
        If iGelScanDirection = 1 Then iTYA = iTYA + iGelResolution
        ' Direction 2 steps upward by iGelResolution, to match the upward end test above.
        If iGelScanDirection = 2 Then iTYA = iTYA - iGelResolution
        iGelMoveCount = 0
        ' The view range is refreshed only outside turbo mode, where iGelSpeed is 0.
        If iGelSpeed <> 0 Then IMRange()
        'local exit for Search routine
        If iLocalExit = 1 Then Exit Sub

        ' The loop ends only through iLocalExit or the end-of-lane tests above.
        GoTo TopA

GoReadA:
        'seek data in x direction
        IMGetPixel()
        ' IMGetPixel leaves the value read in sGPA, which is added to the running row sum.
        sDistancePrev = sDistancePrev + sGPA

        ' The column and the per-row move count advance together, so the rewind after the row
        ' returns exactly to the start column.
        iTXA = iTXA + iGelResolution
        iGelMoveCount = iGelMoveCount + iGelResolution

        If iGelSpeed <> 0 Then IMRange()
        GoTo TopA

        '###############################################################
ErrorHandler:
        ' Records where the error happened before handing it to the shared handler.
        cLocation = "formGel: DSSearchLanes"
        GeneralErrorHandler()
    End Sub

    '###############################################################
    ' *** DSResultsLanesDensity ***
    '###############################################################
    Private Sub DSResultsLanesDensity()
        On Error GoTo ErrorHandler

        '###############################################################
        'check for minimum formGel size
        TestFormSize()

        '###############################################################
        'local exit for Search routine
        If iLocalExit = 1 Then Exit Sub

        '###############################################################
        'checks for proper order and then call digitized signal subs (DS..)
        iGelProgressFlag = 20

        ' In tutorial mode the floating help switches to the density-step message.
        If bTutorialFlag = True Then
            formFloating.ShowTutorialMessageGel("GelDensity")
            formTutorial.Visible = True
        End If

        SetGelFormTitle()
        GelMenuOff()
        GelMenuCheck()
        mnuGelExit.Enabled = True
        mnuGelHelp.Enabled = True

        '###############################################################
        'show density panel and setup results panel and buttons
        PanelDensityMain.Height = PanelGelMain.Height - (PanelGelToolsDensity.Height - iMarginHeightUpper)
        PanelDensityMain.Visible = True
        PanelDensityMain.BringToFront()
        PanelGelToolsDensity.BringToFront()
        PanelGelToolsDensity.Visible = True

        ' The gel image and drawing tools are hidden while the density view is shown.
        PictureBoxGelMain.Visible = False
        PanelGelToolsDraw.Visible = False
        LabelGelToolsDrawMessage.Visible = False
        PanelDensitySide.BringToFront()
        PanelDensitySide.Visible = True
        ' Analyze stays disabled until DSResultsLanesFinal sets it to "Exit Analysis".
        ButtonGelAnalyze.Enabled = False
        '###############################################################
        'display resukts for Density
        If bLaneResultsFlag = False Then

            ' First entry: builds the bottom density rectangles, then draws and finds peaks.
            CreateDensityBottomRectangles()

            ' This test runs before iSegBoxIndex is reset to 1, so an index already beyond the
            ' segment count stops here without drawing or peak finding.
            If iSegBoxIndex > iGelNum Then Exit Sub

            iSegBoxIndex = 1
            PBDrawMain()

            DSDensityFindPeaks()
        Else
            ' When bLaneResultsFlag is set, only a redraw happens, and the flag is cleared so the
            ' next call takes the full path.
            PBDrawMain()
            bLaneResultsFlag = False
        End If

        Exit Sub
        '###############################################################
ErrorHandler:
        cLocation = "formGel: DSResultsLanesDensity"
        GeneralErrorHandler()
    End Sub
    '###############################################################
    ' *** DSResultsLanesFinal ***
    '###############################################################
    Private Sub DSResultsLanesFinal()
        On Error GoTo ErrorHandler

        '###############################################################
        'check for minimum formGel size
        TestFormSize()

        '###############################################################
        'local exit for Search routine
        If iLocalExit = 1 Or iGelProgressFlag = 0 Then Exit Sub

        ' iXP counts the new peak boxes across all lanes; j and k track lane and peak number when
        ' naming them.
        Dim iXP As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iTempGelNum As Integer

        iTempGelNum = 0
        iXP = 0

        '###############################################################
        'Reassign Left & Right Boundaries to Density Boundaries
        'Reassign Top & Bottom Positions to Density Peak Values
        For i = 1 To iGelNum
            ' Saves each lane's left and right edges before deleting all segments, since the peak
            ' boxes rebuilt below reuse them.
            iGelBoxDensityLeft(i) = iGelBoxLeft(i)
            iGelBoxDensityRight(i) = iGelBoxRight(i)
        Next i

        ' The delete handler runs with bSkipSub set, and iGelNum is restored afterwards so the
        ' loop below still walks the original lanes.
        iTempGelNum = iGelNum
        bSkipSub = True
        mnuGelDeleteAllSegments_Click(Nothing, System.EventArgs.Empty)
        bSkipSub = False
        iGelNum = iTempGelNum

        ' Builds one box per peak, lane by lane: each takes its lane's saved left and right edges.
        For i = 1 To iGelNum
            For j = 1 To iDensityNumPeak(i)
                iXP = iXP + 1
                iGelBoxLeft(iXP) = iGelBoxDensityLeft(i)
                iGelBoxRight(iXP) = iGelBoxDensityRight(i)
                ' Top and bottom come from the peak arrays indexed by the running peak count iXP,
                ' not by lane, with the RCP value as top and the LCP value as bottom.
                iGelBoxTop(iXP) = iDensityRCPArray(iXP)
                iGelBoxBottom(iXP) = iDensityLCPArray(iXP)
            Next j
        Next i

        ' From here the segment count is the number of peaks, not the number of lanes.
        iGelNum = iPeakIndex

        GelMenuOn()

        ' With no peaks, a warning is shown but the results setup still runs, with zero grid rows.
        If iGelNum = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("No Segments were assigned." & vbCrLf & vbCrLf & "Segments must be assigned using the Peak Baselines in the Density Profile portion of the analysis.", "No Segments Assigned", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        '###############################################################
        'Assign Segment Labels for Peaks within Settings
        j = 0
        ' j is the lane being named and k the peak number within it. With iDensityNumPeak(0) as 0
        ' and lanes with 2, 0 and 1 peaks, the names are lane 1 "-1", lane 1 "-2", then lane 3
        ' "-1".
        k = 0
        For i = 1 To iGelNum
            k = k + 1
            If k > iDensityNumPeak(j) Then
                k = 1
                j = j + 1
            End If
            ' Steps past a lane with no peaks once more after the advance above, so its zero count
            ' does not produce a name.
            If iDensityNumPeak(j) = 0 Then
                k = 1
                j = j + 1
            End If
            ' Each new segment is named after its lane's saved name plus "-" and its peak number,
            ' and takes over that lane's bTempSegName flag.
            cSegName(i) = cTempSegName(j) & "-" & Trim(CStr(k))
            If bTempSegName(j) = True Then
                bSegName(i) = True
            Else
                bSegName(i) = False
            End If
        Next i
        '###############################################################
        'redraw all segment boxes
        bSkipSub = True
        ' All boxes are redrawn with bSkipSub set, as around the delete call above.
        CreateSegBoxAll()
        bSkipSub = False
        '###############################################################
        CreateYPositionLinesAll()
        '###############################################################
        '###############################################################
        iGelProgressFlag = 30

        '###############################################################
        'show results display and turn off setup and density display

        'update message help in Main panel
        If bTutorialFlag = True Then
            formFloating.ShowTutorialMessageGel("GelSave")
            formTutorial.Visible = True
        End If

        ' The density panel returns to the full main panel height used by the results view.
        PanelDensityMain.Height = PanelGelMain.Height

        '###############################################################
        'bring up results menu
        ShowResultsMessage()

        PanelGelMessageResults.Visible = True
        PanelGelMessageResults.BringToFront()
        ' The setup grid's corner header now labels rows as segments.
        GridGelSetup.TopLeftHeaderCell.Value = "Segment"
        GridGelSetup.TopLeftHeaderCell.ToolTipText = "Segment"
        GridGelSetup.Visible = True
        '###############################################################

        PanelDensityMain.Visible = False
        PanelDensitySide.Visible = False
        PanelDensityBottom.Visible = False

        '###############################################################
        'draw gel settigns and results for each box
        Me.Cursor = Cursors.WaitCursor

        ' One grid row per peak segment, filled before the results grid is drawn.
        GridGelSetup.RowCount = iGelNum
        DrawSetupGridAll()

        GridGelSetup.Visible = True
        GridGelSetup.BringToFront()

        DrawResultsGridAll()
        GridGelResults.Visible = True
        GridGelResults.BringToFront()

        ' Marks the results as needing a save prompt.
        bSavePrompt = True

        '###############################################################
        Me.Cursor = Cursors.Default

        IMMoveWithCrosshair()

        '###############################################################
        Array.Clear(sXTT, 0, sXTT.Length)
        ' Clears the X/Y point arrays and their counts after the results are shown.
        Array.Clear(sYTT, 0, sYTT.Length)
        iXYNum = 0

        iDensityNum = 0

        'bring up tools menu
        PanelGelToolsDensity.Visible = False

        PanelGelToolsResults.Visible = True
        PanelGelToolsResults.BringToFront()

        '###############################################################
        'reset general analysis flags and background region when finished
        iGelCalibrationCurveFlag = 0
        ' Resets the calibration flag and the background value that finishing the analysis no
        ' longer needs.
        iGelBackVar4 = 0

        SetGelFormTitle()
        '###############################################################

        'clean up with bitmaps and redraw again
        PBDrawMain()
        '###############################################################
        ButtonGelAnalyze.Text = "Exit Analysis"
        ' The analyze button now exits the analysis instead of starting one.
        ButtonGelAnalyze.Enabled = True

        '###############################################################
        'scroll grid results to top
        If GridGelResults.RowCount > 0 Then GridGelResults.FirstDisplayedScrollingRowIndex = 0

        '###############################################################
        SetToolbarControlValues()
        ' Menus and toolbar are refreshed to match the results state set above.
        GelMenuCheck()
        ButtonGelMessageMainHelp.Visible = True
        AcceptButton = Nothing

        '###############################################################
        'turn on ACGT panel and draw ACGT sequences
        If iGelSequenceMode = 2 Then

            ' In sequence mode 2 the ACGT panel replaces the setup grid.
            GridGelSetup.Visible = False

            '#######################################################################################
            'create bitmaps for ACGT
            PanelACGT.Visible = True
            PanelACGT.BringToFront()
            ' The bitmap is created before the sequence is drawn onto it.
            PBCreateACGTBitmap()
            PBDrawSequence()

            '#######################################################################################
            'show warning message if any Y position lines are on the same positions
            If bSequenceVerticalWarning = True Then
                Dim message As String
                ' Shown only when bSequenceVerticalWarning is set, explaining that segments
                ' sharing a Y position appear in lower case.
                message = "Some of the Sequence Segments are located at the same Y Positions..." & vbCrLf & vbCrLf
                message = message & "These Segments Y Position lines are highlighted in Orange, and can be adjusted by dragging the Y Position Lines " & _
                "or by editing the appropriate Y Position value in the Results grid." & vbCrLf & vbCrLf & _
                "Unresolved Y Positions will be identified in the Sequence by lower case letters (acgt)."
                MessageBox.Show(message, "Sequence Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If
        Exit Sub
        '###############################################################
ErrorHandler:
        cLocation = "formGel: DSResultsLanes2"
        GeneralErrorHandler()
    End Sub
    '###############################################################
    ' *** DSDigitizeSegments ***
    '###############################################################
    Private Sub DSDigitizeSegments()
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        Dim cLabel As String

        j = 0
        k = 0
        ' The main message is saved here and restored once every segment has been digitized.
        cLabel = LabelGelMessageMain.Text

        sSegAvgBack = 0

        '###############################################################
        'only update turbo message in toolbar if in TURBO mode
        'show all progress bars when not in Turbo mode
        If iGelSpeed = 0 Then
            ' Turbo mode (iGelSpeed 0) shows one static message instead of per-segment progress.
            LabelGelToolsDrawMessage.Text = "Analyzing " & cGelModeText4 & " (Turbo)"
            LabelGelToolsDrawMessage.BringToFront()
            LabelGelToolsDrawMessage.Visible = True
            LabelGelMessageMain.Text = "Analyzing " & cGelModeText4 & " (Turbo)"
            If bTutorialFlag = True Then
                formFloating.ShowTutorialMessageGel("GelMainMessage")
            End If
        End If
        '###############################################################
        'hide segment boxes when analyzing
        If iGelSpeed <> 0 Then
            ' Outside turbo mode all segment labels are hidden, and each one is shown only while
            ' its own segment is scanned.
            For i = 1 To iGelNum
                LabelSegBox(i).Visible = False
            Next i
        End If
        ' Lets the form repaint the messages and hidden labels before the long loop starts.
        Application.DoEvents()

        '###############################################################
        'loop for all GELS
        For i = 1 To iGelNum
            ' Other routines read iGelIndex as the segment being processed.
            iGelIndex = i
            '###############################################################
            'set background regions for RollingBall corrections
            If iGelBackCorrection = 3 Or iGelBackCorrection = 4 Then
                ' Background regions are set per segment only for correction modes 3 and 4.
                DSSetBackgroundRegions()
            End If

            '###############################################################
            'move IM for lane/band (based on Sub IMResetNBox)
            '###############################################################
            'set shape of segment
            If iGelScanMode = 2 Then
                If iGelScanDirection = 1 Then
                    ' Scan mode 2 starts one pixel inside the box: from left + 1 and top + 1
                    ' scanning down, or from bottom - 1 scanning up; it ends at the right edge and
                    ' at the far vertical edge.
                    iXPosLLeft = iGelBoxLeft(i) + 1
                    iYPosLLeft = iGelBoxTop(i) + 1
                    iXPosURight = iGelBoxRight(i)
                    iYPosURight = iGelBoxBottom(i)
                End If
                If iGelScanDirection = 2 Then
                    iXPosLLeft = iGelBoxLeft(i) + 1
                    iYPosLLeft = iGelBoxBottom(i) - 1
                    iXPosURight = iGelBoxRight(i)
                    iYPosURight = iGelBoxTop(i)
                End If

                iXA = iXPosLLeft
                iYA = iYPosLLeft
            End If

            If iGelScanMode = 3 Then
                If iGelScanDirection = 1 Then
                    ' Scan mode 3 uses the box edges directly, and its start column is the box
                    ' center computed below.
                    iXPosLLeft = iGelBoxLeft(i)
                    iYPosLLeft = iGelBoxTop(i)
                    iXPosURight = iGelBoxRight(i)
                    iYPosURight = iGelBoxBottom(i)
                End If
                If iGelScanDirection = 2 Then
                    iXPosLLeft = iGelBoxLeft(i)
                    iYPosLLeft = iGelBoxBottom(i)
                    iXPosURight = iGelBoxRight(i)
                    iYPosURight = iGelBoxTop(i)
                End If

                ' Half-width and half-height of the box, giving its center: left 10 and right 30
                ' give a half-width of 10 and a center x of 20. The Integer assignment rounds half
                ' values to even.
                iDotBlotVar3 = (iGelBoxRight(i) - iGelBoxLeft(i)) / 2
                iDotBlotVar4 = (iGelBoxBottom(i) - iGelBoxTop(i)) / 2
                iDotBlotVar1 = iGelBoxLeft(i) + iDotBlotVar3
                iDotBlotVar2 = iGelBoxTop(i) + iDotBlotVar4

                ' The scan starts at the center column on the top edge (bottom edge for direction
                ' 2).
                iXA = iDotBlotVar1
                iYA = iYPosLLeft
            End If

            ' Running totals and offsets are cleared per segment so nothing carries over from the
            ' previous box.
            sGelTotal1 = 0
            sGelTotal2 = 0
            sGelTotal3 = 0
            sGelTotal4 = 0
            sGelTotal5 = 0
            sGelTotal6 = 0
            iGelMoveCount = 0

            iTXA = 0
            iTYA = 0

            ' Moves the view to the segment's start position before scanning.
            IMView()

            '###############################################################
Top1:
            'local exit for Digitize routine
            If iLocalExit = 1 Then GoTo NextLane

            'go to next macroscan if you scan the whole number of macroscan pixels
            If iGelScanDirection = 1 And (iYA + iTYA) > iYPosURight Then
                ' The loop ends when the row offset passes the far edge for the scan direction, so
                ' each DSSearchSegments pass must advance iTYA or set iLocalExit, or the loop
                ' never ends.
                GoTo NextLane
            End If

            If iGelScanDirection = 2 And (iYA + iTYA) < iYPosURight Then
                GoTo NextLane
            End If
            '###############################################################
            'highlight individual box when in microscan mode
            If iGelSpeed <> 0 Then
                ' Outside turbo mode the current segment is shown with a thicker border during its
                ' pass and thinned again afterwards.
                LabelSegBox(i).Visible = True

                'make line thicker on segment
                RectangleShapeSegBox(i).BorderWidth = 2
            End If
            'search for data and return back to TOP1
            DSSearchSegments()
            If iGelSpeed <> 0 Then
                LabelSegBox(i).Visible = False

                'make line thinner on segment
                RectangleShapeSegBox(i).BorderWidth = 1
            End If
            ' Repeats the pass until an end test above succeeds.
            GoTo Top1

NextLane:
            'change location in IM back to left for start
            'for IM with crosshair
            imVX = (iXA + iTXA)
            ' Sets the view position to the last scanned point before showing it.
            imVY = (iYA + iTYA)
            iXA = imVX
            iYA = imVY
            IMView()
            'local exit for Digitize routine
            If iLocalExit = 1 Then Exit Sub
        Next i
        '###############################################################
        IMView()
        ' The crosshair lines are shown again and the saved message is restored once all segments
        ' are done.
        LinepbGelIMHoriz.Visible = True
        LinepbGelIMVert.Visible = True
        LabelGelMessageMain.Text = cLabel
        If bTutorialFlag = True Then
            formFloating.ShowTutorialMessageGel("GelMainMessage")
        End If
        Exit Sub
        '###############################################################
ErrorHandler:
        cLocation = "formGel: DSDigitizeSegments"
        GeneralErrorHandler()
    End Sub

End Class
