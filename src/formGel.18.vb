' Covers part of the gel form's interface: keeping the setup grid selection in step with the
' clone-from spinner, filling the results grid from the per-segment arrays, respacing boxes drawn
' in Clone Drawing Mode, opening the help page for the current main message, and toggling Pixel
' Total normalization and the calibration-curve display. Segment data sits in form-level arrays
' indexed 1 to iGelNum, while grid rows are indexed from 0, so each method subtracts 1 when it
' touches a grid. Grid and spinner updates are skipped while iGelProgressFlag is nonzero. The
' normalize and curve buttons first change shared state (sSegPixelTotalNorm with bNormalizeFlag,
' or iGelCalibrationCurveFlag), and only then redraw through DrawResultsGridAll, or
' ShowResultsMessage and PBDrawMain.
Imports DTI.ImageMan

Partial Public Class formGel
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Selects the setup grid row for the 1-based segment myIndex. Nothing happens when myIndex is
    ''' 0 or beyond the row count, or while iGelProgressFlag is nonzero.
    ''' </summary>
    Private Sub SelectSetupGridRow(ByVal myIndex As Int32)

        If iGelProgressFlag = 0 And myIndex > 0 And GridGelSetup.RowCount >= myIndex Then
            GridGelSetup.Rows(myIndex - 1).Selected = True
            GridGelSetup.CurrentCell = GridGelSetup.Item(0, myIndex - 1)
            If iGelDrawMethod = 2 Then
                ' The clone-from spinner counts segments in reverse. With iGelNum = 5 and myIndex
                ' = 2 it shows 5 - 2 + 1 = 4, and NumericUpDownCloneFrom_ValueChanged maps 4 back
                ' to segment 2.
                NumericUpDownCloneFrom.Value = iGelNum - myIndex + 1
                LabelNumericUpDownCloneFrom.Text = cSegName(myIndex)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds every results row from the segment arrays. Any runtime error jumps to the handler,
    ''' which records this method's name in cLocation before calling GeneralErrorHandler.
    ''' </summary>
    Private Sub DrawResultsGridAll()

        On Error GoTo ErrorHandler

        Dim iX As Int32

        ' There is one row per segment, plus a trailing row for the sequence text when
        ' cSequenceString is not empty.
        If cSequenceString = "" Then
            GridGelResults.RowCount = iGelNum
        Else
            GridGelResults.RowCount = iGelNum + 1
        End If

        For iX = 1 To iGelNum

            GridGelResults.Rows(iX - 1).HeaderCell.Value = cSegName(iX)

            ' The column shows normalized totals to two decimals while normalization is on, and
            ' raw adjusted totals in general format otherwise.
            If bNormalizeFlag = False Then GridGelResults.Item(iResultsColumnPixelTotalAdj, iX - 1).Value = sSegPixelTotalAdj(iX).ToString("G")
            If bNormalizeFlag = True Then GridGelResults.Item(iResultsColumnPixelTotalAdj, iX - 1).Value = sSegPixelTotalNorm(iX).ToString("0.00")

            ' A flag of 1 marks a concentration the user entered, and the asterisk distinguishes
            ' it from a computed value. Any other flag value leaves the cell unwritten.
            If iSegConcentrationFlag(iX) = 0 Then GridGelResults.Item(iResultsColumnConcentration, iX - 1).Value = sSegConcentration(iX).ToString("G")
            If iSegConcentrationFlag(iX) = 1 Then GridGelResults.Item(iResultsColumnConcentration, iX - 1).Value = sSegConcentration(iX).ToString("G") & "*"
            GridGelResults.Item(iResultsColumnYPosition, iX - 1).Value = sSegYPosition(iX).ToString("0")
            ' These two tests cover every combination exactly once. Both variables at 0 gives
            ' general format, and any other pair gives four fixed decimals.
            If iRelMobilityVar1 = 0 And iRelMobilityVar2 = 0 Then GridGelResults.Item(iResultsColumnRelMobility, iX - 1).Value = sSegRelMobility(iX).ToString("G")
            If iRelMobilityVar1 <> 0 Or (iRelMobilityVar2 <> 0 And iRelMobilityVar1 <> iRelMobilityVar2) Then GridGelResults.Item(iResultsColumnRelMobility, iX - 1).Value = sSegRelMobility(iX).ToString("0.0000")
            If iSegMolWeightFlag(iX) = 0 Then GridGelResults.Item(iResultsColumnMolWeight, iX - 1).Value = sSegMolWeight(iX).ToString("G")
            If iSegMolWeightFlag(iX) = 1 Then GridGelResults.Item(iResultsColumnMolWeight, iX - 1).Value = sSegMolWeight(iX).ToString("G") & "*"
            GridGelResults.Item(iResultsColumnPixelTotalPct, iX - 1).Value = sSegPixelTotalPct(iX).ToString("0.00")

            GridGelResults.Item(iResultsColumnSegSize, iX - 1).Value = sSegSize(iX).ToString("0")
            GridGelResults.Item(iResultsColumnSegSizePct, iX - 1).Value = sSegSizePct(iX).ToString("0.00")
            GridGelResults.Item(iResultsColumnMaximumPixel, iX - 1).Value = sSegMaximumPixel(iX).ToString("0")
            GridGelResults.Item(iResultsColumnAveragePixel, iX - 1).Value = sSegAveragePixel(iX).ToString("0.00")

        Next iX


        ' The sequence row sits at 0-based index iGelNum, just after the last segment, and its
        ' text goes in the Pixel Total column.
        If cSequenceString <> "" Then GridGelResults.Rows(iGelNum).HeaderCell.Value = "(Sequence)"
        If cSequenceString <> "" Then GridGelResults.Item(iResultsColumnPixelTotalAdj, iGelNum).Value = cSequenceString


        ResizeGridGelResults()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: DrawResultsGridAll"
        GeneralErrorHandler()

    End Sub


    ''' <summary>
    ''' Converts the reversed spinner number into a segment index, moves the highlight there and
    ''' selects that setup row. Setting Value inside this handler raises the event again, but with
    ''' the same value, so the re-entry settles at once.
    ''' </summary>
    Private Sub NumericUpDownCloneFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownCloneFrom.ValueChanged

        If iGelProgressFlag = 0 Then

            ' With no segments there is nothing to select, so the spinner is pinned at 1.
            If iGelNum = 0 Then
                NumericUpDownCloneFrom.Value = 1
                Exit Sub
            End If

            If PanelGelToolsDraw.Visible = True And NumericUpDownCloneFrom.Visible = True Then
                If CInt(NumericUpDownCloneFrom.Value) > iGelNum Then NumericUpDownCloneFrom.Value = iGelNum
                PBRemoveSegHighlight(iSegBoxIndexOld)
                ' For example, with iGelNum = 5 and a spinner value of 1, iSegBoxIndex becomes 5 -
                ' 1 + 1 = 5, the last segment.
                iSegBoxIndex = iGelNum - myCInt(NumericUpDownCloneFrom.Value) + 1
                iSegBoxIndexOld = iSegBoxIndex
                SelectSetupGridRow(iSegBoxIndex)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Stores the horizontal clone spacing for the current scan mode. Lanes, segments and dot blots
    ''' (modes 1, 2 and 3) each keep their own value. It then lays every cloned box out again,
    ''' relative to the selected box.
    ''' </summary>
    Private Sub NumericUpDownCloneHoriz_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownCloneHoriz.ValueChanged

        Dim iY As Int32

        If PanelGelToolsDraw.Visible = False Or NumericUpDownCloneHoriz.Visible = False Then Exit Sub
        If iGelScanMode = 1 Then iGelCloneLaneHoriz = CInt(NumericUpDownCloneHoriz.Value)
        If iGelScanMode = 2 Then iGelCloneSegHoriz = CInt(NumericUpDownCloneHoriz.Value)
        If iGelScanMode = 3 Then iGelCloneDotHoriz = CInt(NumericUpDownCloneHoriz.Value)

        ' Repositioning needs clone drawing, at least one box and a selected clone-from box, which
        ' the non-empty label indicates.
        If iGelDrawMethod = 1 Or iGelNum = 0 Or LabelNumericUpDownCloneFrom.Text = "" Then Exit Sub

        ' A box whose clone column or row is 0 was not made by cloning, so it cannot act as the
        ' reference.
        If iGelBoxCloneColumn(iSegBoxIndex) = 0 Or iGelBoxCloneRow(iSegBoxIndex) = 0 Then
            MessageBox.Show("Horizontal Spacing can only be adjusted from a " & cGelModeText1 & " that was drawn in Clone Drawing Mode.", "Horizontal Spacing", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For iY = 1 To iGelNum
            If iGelBoxCloneColumn(iY) > 0 And iGelBoxCloneRow(iY) > 0 Then
                ' Left and right shift by the same amount, so box width is kept. For example, a
                ' reference at column 2 with left 100, a box at column 4 and spacing 30 give a
                ' left of 100 + 2 * 30 = 160. Boxes without clone coordinates are left where they
                ' are.
                iGelBoxLeft(iY) = iGelBoxLeft(iSegBoxIndex) + ((iGelBoxCloneColumn(iY) - iGelBoxCloneColumn(iSegBoxIndex)) * CInt(NumericUpDownCloneHoriz.Value))
                iGelBoxRight(iY) = iGelBoxRight(iSegBoxIndex) + ((iGelBoxCloneColumn(iY) - iGelBoxCloneColumn(iSegBoxIndex)) * CInt(NumericUpDownCloneHoriz.Value))
            End If
        Next iY

        DrawSegBoxAll()

    End Sub

    ''' <summary>
    ''' The vertical counterpart of the horizontal handler works on clone rows and on top and
    ''' bottom. Lanes mode has no vertical spacing, so it stores nothing and exits before moving any
    ''' box.
    ''' </summary>
    Private Sub NumericUpDownCloneVert_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownCloneVert.ValueChanged

        Dim iY As Int32

        If PanelGelToolsDraw.Visible = False Or NumericUpDownCloneVert.Visible = False Then Exit Sub
        If iGelScanMode = 2 Then iGelCloneSegVert = myCInt(NumericUpDownCloneVert.Value)
        If iGelScanMode = 3 Then iGelCloneDotVert = myCInt(NumericUpDownCloneVert.Value)

        If iGelDrawMethod = 1 Or iGelScanMode = 1 Or iGelNum = 0 Or LabelNumericUpDownCloneFrom.Text = "" Then Exit Sub

        If iGelBoxCloneColumn(iSegBoxIndex) = 0 Or iGelBoxCloneRow(iSegBoxIndex) = 0 Then
            MessageBox.Show("Vertical Spacing can only be adjusted from a " & cGelModeText1 & " that was drawn in Clone Drawing Mode.", "Vertical Spacing", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For iY = 1 To iGelNum
            If iGelBoxCloneColumn(iY) > 0 And iGelBoxCloneRow(iY) > 0 Then
                ' For example, a reference at row 1 with top 50, a box at row 3 and spacing 40
                ' give a top of 50 + 2 * 40 = 130. Height is kept.
                iGelBoxTop(iY) = iGelBoxTop(iSegBoxIndex) + ((iGelBoxCloneRow(iY) - iGelBoxCloneRow(iSegBoxIndex)) * CInt(NumericUpDownCloneVert.Value))
                iGelBoxBottom(iY) = iGelBoxBottom(iSegBoxIndex) + ((iGelBoxCloneRow(iY) - iGelBoxCloneRow(iSegBoxIndex)) * CInt(NumericUpDownCloneVert.Value))
            End If
        Next iY

        DrawSegBoxAll()

    End Sub


    ''' <summary>
    ''' Picks the help page from iMessageMainHelpFlag, and also from the scan mode when the flag is
    ''' 1. If no case matches, cHelpPage stays empty and no dialog opens.
    ''' </summary>
    Private Sub ButtonGelMessageMainHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGelMessageMainHelp.Click

        cHelpPage = ""

        If iMessageMainHelpFlag = 1 And iGelScanMode = 1 Then cHelpPage = "HelpMessageMainDrawingLanes"
        If iMessageMainHelpFlag = 1 And iGelScanMode = 2 Then cHelpPage = "HelpMessageMainDrawingSegments"
        If iMessageMainHelpFlag = 1 And iGelScanMode = 3 Then cHelpPage = "HelpMessageMainDrawingDotBlots"
        If iMessageMainHelpFlag = 2 Then cHelpPage = "HelpMessageMainMeasuring"
        If iMessageMainHelpFlag = 3 Then cHelpPage = "HelpMessageMainBackgroundSubtract"
        If iMessageMainHelpFlag = 4 Then cHelpPage = "HelpMessageMainBackgroundCalibrate"
        If iMessageMainHelpFlag = 5 Then cHelpPage = "HelpMessageMainImageCalibrate"
        If iMessageMainHelpFlag = 6 Then cHelpPage = "HelpMessageMainDefineHSB"


        If cHelpPage <> "" Then
            formGelHelp.PanelHelpOptions.Width = 600
            formGelHelp.PanelHelpOptions.Height = 465
            ' Adding the difference between the outer and client sizes makes the client area
            ' exactly 600 by 465, the size of the panel.
            formGelHelp.Width = formGelHelp.PanelHelpOptions.Width + (formGelHelp.Width - formGelHelp.ClientSize.Width)
            formGelHelp.Height = formGelHelp.PanelHelpOptions.Height + (formGelHelp.Height - formGelHelp.ClientSize.Height)
            formGelHelp.PanelHelpOptions.Left = 0
            formGelHelp.PanelHelpOptions.Top = 0
            formGelHelp.ShowDialog()
            ' The form is disposed after its modal use, and focus goes back to the main panel once
            ' pending messages are processed.
            formGelHelp.Dispose()
            Application.DoEvents()
            PanelGelMain.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Toggles normalization. Switching on needs exactly one segment whose name matches the input,
    ''' and that segment must have a positive adjusted Pixel Total. Switching off clears the
    ''' normalized values.
    ''' </summary>
    Private Sub ButtonResultsNormalize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResultsNormalize.Click

        On Error GoTo ErrorHandler

        Dim iY As Int32
        Dim iX As Int32
        Dim iNameCounter As Int32

        iNameCounter = 0
        iY = 0

        If bNormalizeFlag = False Then

            cInput = InputBox("Enter the Name of the Segment to use for Pixel Total Normalization...", "Pixel Total Normalization")
            If cInput = "" Then Exit Sub

            ' The loop keeps the index of the last match, and iY counts every match, so duplicate
            ' names can be rejected.
            For iX = 1 To iGelNum
                If cSegName(iX) = cInput Then
                    iY += 1
                    iNormalizeIndex = iX
                End If
            Next iX

            If iY = 0 Then
                MessageBox.Show("No Segment Name matches found." & vbCrLf & vbCrLf & "Name Entered: " & cInput, "Pixel Total Normalization", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                iNormalizeIndex = 0
                Exit Sub
            End If

            If iY > 1 Then
                MessageBox.Show("Multiple Segment Name matches found." & vbCrLf & vbCrLf & "Choose a different Segment Name or rename the duplicate Segment Name(s)" & vbCrLf & vbCrLf & "Name Entered: " & cInput, "Pixel Total Normalization", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                iNormalizeIndex = 0
                Exit Sub
            End If


            If iY = 1 Then
                ' A zero reference would cause division by zero, and a negative one would flip
                ' every sign, so both are refused.
                If sSegPixelTotalAdj(iNormalizeIndex) <= 0 Then
                    MessageBox.Show("The Segment selected has a Pixel Total value of 0 (or a negative value), and cannot be used to Normalize values." & vbCrLf & vbCrLf & "Segment Selected: " & cSegName(iNormalizeIndex), "Pixel Total Normalization", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    iNormalizeIndex = 0
                    Exit Sub
                End If

                For iX = 1 To iGelNum
                    ' Each value becomes a ratio to the reference. For example, with a reference
                    ' total of 2000, a segment of 500 gives 0.25, and the reference itself gives
                    ' 1.
                    sSegPixelTotalNorm(iX) = sSegPixelTotalAdj(iX) / sSegPixelTotalAdj(iNormalizeIndex)
                Next iX

                bNormalizeFlag = True
                SetToolbarControlValues()
                DrawResultsGridAll()
            End If

        Else

            iNormalizeIndex = 0
            ' Zeroing the array keeps stale ratios from surviving into a later normalization.
            Array.Clear(sSegPixelTotalNorm, 0, sSegPixelTotalNorm.Length)
            bNormalizeFlag = False
            SetToolbarControlValues()
            DrawResultsGridAll()

        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGel: ButtonResultsNormalize_Click"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Toggles the concentration calibration curve by switching iGelCalibrationCurveFlag between 0
    ''' and 1. Any nonzero flag, including 2 from the Molecular Weight curve, is switched off rather
    ''' than changed over. When it is turned off, the density bitmap, its graphics objects and the
    ''' picture box image are disposed.
    ''' </summary>
    Private Sub ButtonResultsConcent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResultsConcent.Click

        Dim iX As Int32
        Dim iCount As Int32

        iCount = 0

        If iGelNum < 2 Then
            MessageBox.Show("There must be at least 2 Segments to Show the Concentration Calibration Curve.", "Show Concentration Curve", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        For iX = 1 To iGelNum
            If iSegConcentrationFlag(iX) = 1 Then iCount += 1
        Next iX

        ' The message only informs. The curve is still toggled on when fewer than two calibration
        ' values exist.
        If iGelCalibrationCurveFlag = 0 And iCount < 2 Then MessageBox.Show("Concentration Calibration Values must be entered for at least 2 Segments to create the Calibration Curve." & vbCrLf & vbCrLf & "The Concentration values will displayed as zero until at least 2 Calibration values are entered." & vbCrLf & vbCrLf & "The Concentration values can be entered by double clicking on the Concentration value for the Segment of known Concentration, and entering that Concentration value. Entered values will be indicated by an asterisk (*).", "Show Concentration Curve", MessageBoxButtons.OK, MessageBoxIcon.Information)

        If iGelCalibrationCurveFlag = 0 Then
            iGelCalibrationCurveFlag = 1
        Else
            iGelCalibrationCurveFlag = 0
            If Not bmpDensityPersist Is Nothing Then bmpDensityPersist.Dispose()
            If Not gphDensityMainPersist Is Nothing Then gphDensityMainPersist.Dispose()
            If Not gphDensityMainDirect Is Nothing Then gphDensityMainDirect.Dispose()
            If Not PictureBoxDensityMain.Image Is Nothing Then
                PictureBoxDensityMain.Image.Dispose()
                PictureBoxDensityMain.Image = Nothing
            End If
        End If

        ShowResultsMessage()

        PBDrawMain()

    End Sub

    ''' <summary>
    ''' Works like the concentration button but sets the flag to 2 and counts entered Molecular
    ''' Weight values. Pressing it while any curve is showing turns the display off.
    ''' </summary>
    Private Sub ButtonResultsMW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResultsMW.Click

        Dim iX As Int32
        Dim iCount As Int32

        iCount = 0

        If iGelNum < 2 Then
            MessageBox.Show("There must be at least 2 Segments to Show the Molecular Weight Calibration Curve.", "Show Molecular Weight Curve", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        For iX = 1 To iGelNum
            If iSegMolWeightFlag(iX) = 1 Then iCount += 1
        Next iX

        If iGelCalibrationCurveFlag = 0 And iCount < 2 Then MessageBox.Show("Molecular Weight Calibration Values must be entered for at least 2 Segments to create the Calibration Curve." & vbCrLf & vbCrLf & "The Molecular Weight values will displayed as zero until at least 2 Calibration values are entered." & vbCrLf & vbCrLf & "The Molecular Weight values can be entered by double clicking on the Molecular Weight value for the Segment of known Molecular Weight, and entering that Molecular Weigh value. Entered values will be indicated by an asterisk (*).", "Show Molecular Weight Curve", MessageBoxButtons.OK, MessageBoxIcon.Information)

        If iGelCalibrationCurveFlag = 0 Then
            iGelCalibrationCurveFlag = 2
        Else
            iGelCalibrationCurveFlag = 0
            iGelCalibrationCurveFlag = 0
            If Not bmpDensityPersist Is Nothing Then bmpDensityPersist.Dispose()
            If Not gphDensityMainPersist Is Nothing Then gphDensityMainPersist.Dispose()
            If Not gphDensityMainDirect Is Nothing Then gphDensityMainDirect.Dispose()
            If Not PictureBoxDensityMain.Image Is Nothing Then
                PictureBoxDensityMain.Image.Dispose()
                PictureBoxDensityMain.Image = Nothing
            End If
        End If

        ShowResultsMessage()

        PBDrawMain()

    End Sub

End Class
