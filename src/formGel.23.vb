' Lays out the gel window's results grid, locks and unlocks its menus, converts numbers and closes
' the window back to formMain. It also runs the Analyze button flow. That flow checks the drawn
' boxes and copies them into the Temp arrays. It sets iGelProgressFlag to 10 while DSDigitizeLanes
' or DSDigitizeSegments runs, then fills the grid through DSResultsLanesDensity or
' DSResultsSegments. When iShowLoop is 1 the digitize pass repeats every five seconds until
' CloseFormGel sets iLocalExit; iGelShowLoopExitFlag tells CloseFormGel whether it was called
' during that wait. Two timers handle stepwise panel scrolling and a delayed redraw after
' resizing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class formGel
    Inherits System.Windows.Forms.Form
#Region "Controls"
#End Region
#Region "Private Variables"
#End Region
#Region "Private Functions / Subs"
    ''' <summary>
    ''' Spreads the grid's total width (row header plus every column) evenly over the row header and
    ''' all columns, then picks short or long captions from each new width. Example: header 40 and
    ''' columns 100, 80 and 60 give 280, so each becomes 280 / 4 = 70. With Option Strict Off the
    ''' Double quotient is rounded back to Integer.
    ''' </summary>
    Private Sub ResizeGridGelResults()
        On Error GoTo ErrorHandler

        Dim iWidth As Integer
        Dim i As Integer

        iWidth = GridGelResults.RowHeadersWidth
        For i = 0 To GridGelResults.ColumnCount - 1
            iWidth = iWidth + GridGelResults.Columns(i).Width
        Next i

        ' ColumnCount + 1 counts the row header as one more share. Widths are assigned only after
        ' the summing loop, so the total is measured before anything changes.
        GridGelResults.RowHeadersWidth = iWidth / (GridGelResults.ColumnCount + 1)
        For i = 0 To GridGelResults.ColumnCount - 1
            GridGelResults.Columns(i).Width = iWidth / (GridGelResults.ColumnCount + 1)
        Next i
        ' Thresholds are pixel widths; below each limit the abbreviated caption is used so narrow
        ' columns get shorter text.
        If GridGelResults.RowHeadersWidth < 47 Then
            GridGelResults.TopLeftHeaderCell.Value = "Seg"
        Else
            GridGelResults.TopLeftHeaderCell.Value = "Segment"
        End If
        ' The pixel-total caption depends on bNormalizeFlag, which ButtonGelAnalyze_Click sets to
        ' False before each analysis; the True branch uses the (N) captions with a wider limit.
        If bNormalizeFlag = False Then
            If GridGelResults.Columns(iResultsColumnPixelTotalAdj).Width < 55 Then
                GridGelResults.Columns(iResultsColumnPixelTotalAdj).HeaderText = "Pix Total"
            Else
                GridGelResults.Columns(iResultsColumnPixelTotalAdj).HeaderText = "Pixel Total"
            End If
        End If
        If bNormalizeFlag = True Then
            If GridGelResults.Columns(iResultsColumnPixelTotalAdj).Width < 61 Then
                GridGelResults.Columns(iResultsColumnPixelTotalAdj).HeaderText = "PixTot(N)"
            Else
                GridGelResults.Columns(iResultsColumnPixelTotalAdj).HeaderText = "Pixel Tot (N)"
            End If
        End If
        If GridGelResults.Columns(iResultsColumnConcentration).Width < 67 Then
            GridGelResults.Columns(iResultsColumnConcentration).HeaderText = "Concent"
        Else
            GridGelResults.Columns(iResultsColumnConcentration).HeaderText = "Concentration"
        End If
        If GridGelResults.Columns(iResultsColumnYPosition).Width < 53 Then
            GridGelResults.Columns(iResultsColumnYPosition).HeaderText = "Y Pos"
        Else
            GridGelResults.Columns(iResultsColumnYPosition).HeaderText = "Y Position"
        End If
        If GridGelResults.Columns(iResultsColumnRelMobility).Width < 62 Then
            GridGelResults.Columns(iResultsColumnRelMobility).HeaderText = "Rel Mobil"
        Else
            GridGelResults.Columns(iResultsColumnRelMobility).HeaderText = "Rel Mobility"
        End If
        If GridGelResults.Columns(iResultsColumnMolWeight).Width < 68 Then
            GridGelResults.Columns(iResultsColumnMolWeight).HeaderText = "Molec Wt"
        Else
            GridGelResults.Columns(iResultsColumnMolWeight).HeaderText = "Molecular Wt"
        End If
        If GridGelResults.Columns(iResultsColumnPixelTotalPct).Width < 65 Then
            GridGelResults.Columns(iResultsColumnPixelTotalPct).HeaderText = "Pix Tot %"
        Else
            GridGelResults.Columns(iResultsColumnPixelTotalPct).HeaderText = "Pixel Total %"
        End If
        If GridGelResults.Columns(iResultsColumnSegSize).Width < 70 Then
            GridGelResults.Columns(iResultsColumnSegSize).HeaderText = "Seg Size"
        Else
            GridGelResults.Columns(iResultsColumnSegSize).HeaderText = "Segment Size"
        End If
        ' These two columns have three caption sizes, and the <=, > and >= bounds cover every
        ' width exactly once.
        If GridGelResults.Columns(iResultsColumnSegSizePct).Width <= 55 Then
            GridGelResults.Columns(iResultsColumnSegSizePct).HeaderText = "Seg Sz %"
        ElseIf GridGelResults.Columns(iResultsColumnSegSizePct).Width > 55 And GridGelResults.Columns(iResultsColumnSegSizePct).Width < 80 Then
            GridGelResults.Columns(iResultsColumnSegSizePct).HeaderText = "Seg Size %"
        ElseIf GridGelResults.Columns(iResultsColumnSegSizePct).Width >= 80 Then
            GridGelResults.Columns(iResultsColumnSegSizePct).HeaderText = "Segment Size %"
        End If
        If GridGelResults.Columns(iResultsColumnMaximumPixel).Width <= 51 Then
            GridGelResults.Columns(iResultsColumnMaximumPixel).HeaderText = "Max Pix"
        ElseIf GridGelResults.Columns(iResultsColumnMaximumPixel).Width > 51 And GridGelResults.Columns(iResultsColumnMaximumPixel).Width < 77 Then
            GridGelResults.Columns(iResultsColumnMaximumPixel).HeaderText = "Max Pixel"
        ElseIf GridGelResults.Columns(iResultsColumnMaximumPixel).Width >= 77 Then
            GridGelResults.Columns(iResultsColumnMaximumPixel).HeaderText = "Maximum Pixel"
        End If
        If GridGelResults.Columns(iResultsColumnAveragePixel).Width < 71 Then
            GridGelResults.Columns(iResultsColumnAveragePixel).HeaderText = "Avg Pixel"
        Else
            GridGelResults.Columns(iResultsColumnAveragePixel).HeaderText = "Average Pixel"
        End If

        Exit Sub
' Any runtime error in the layout records this location and is passed to GeneralErrorHandler
' instead of propagating.
ErrorHandler:  'come here when an error occurs
        cLocation = "formGel: ResizeGridGelResults"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Disables the options, help and exit menus and the toolbar during digitizing; GelMenuOn is
    ''' the exact reverse.
    ''' </summary>
    Private Sub GelMenuOff()
        mnuGelOptions.Enabled = False
        mnuGelHelp.Enabled = False
        mnuGelExit.Enabled = False
        tbrGel.Enabled = False
    End Sub
    Private Sub GelMenuOn()
        mnuGelOptions.Enabled = True
        mnuGelHelp.Enabled = True
        mnuGelExit.Enabled = True
        tbrGel.Enabled = True
    End Sub
    ''' <summary>
    ''' Converts to Single only when IsNumeric accepts the value; otherwise the result is never
    ''' assigned and the function returns 0. A conversion error such as overflow also yields 0,
    ''' after a message box showing the error description.
    ''' </summary>
    Private Function myCSng(ByVal myNumber As Object) As Single
        On Error GoTo ErrorHandler
        If IsNumeric(myNumber) Then myCSng = CSng(myNumber)
        Exit Function
ErrorHandler:
        myCSng = 0.0!
        ' Err.Number is checked so the message appears only for a real error, and it is cleared
        ' afterward so the error state does not reach the caller.
        If Err.Number <> 0 Then
            cMessage = "A single precision conversion problem of type..." & vbCrLf & _
                       "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & _
                       "   'formGel: myCSng'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Labs, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: " & "support@examplelabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Err.Clear()
        End If
    End Function
    ''' <summary>
    ''' Converts to Integer only for numeric input strictly between -2^31 and 2^31, compared as
    ''' Single; anything else returns 0 with no message. Example: "12.5" passes the range test, and
    ''' CInt rounds it to 12 using banker's rounding.
    ''' </summary>
    Private Function myCInt(ByVal myNumber As Object) As Integer
        On Error GoTo ErrorHandler
        If IsNumeric(myNumber) Then
            If CSng(myNumber) > (-2 ^ 31) And CSng(myNumber) < (2 ^ 31) Then myCInt = CInt(myNumber)
        End If
        Exit Function
ErrorHandler:
        myCInt = 0
        ' Same error path as myCSng: the result is 0, the description is shown, and Err is
        ' cleared.
        If Err.Number <> 0 Then
            cMessage = "An integer conversion problem of type..." & vbCrLf & _
                       "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & _
                       "   'formGel: myCInt'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Labs, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & "E-mail: " & "support@examplelabs.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Err.Clear()
        End If
    End Function
    ''' <summary>
    ''' Closes the gel window and returns to formMain, unless the user declines to leave an
    ''' unresolved sequence or a show-loop wait is in progress.
    ''' </summary>
    Private Sub CloseFormGel()
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.Default
        ' Only after an analysis that shows the ACGT panel: redraws the sequence so
        ' bSequenceVerticalWarning reflects segments at shared Y positions, then asks before
        ' exiting.
        If PanelACGT.Visible = True And ButtonGelAnalyze.Text = "Exit Analysis" Then
            PBDrawSequence()
            If bSequenceVerticalWarning = True Then
                iMessageButton = MessageBox.Show("Some of the Sequence Segments are located at the same Y Positions..." & vbCrLf & vbCrLf & _
                                            "These Segments Y Position lines are highlighted in Orange, and can be adjusted by dragging the Y Position Lines or by editing the appropriate Y Position value in the Results grid." & vbCrLf & vbCrLf & _
                                            "Unresolved Y Positions will be identified in the Sequence by lower case letters (acgt)." & vbCrLf & vbCrLf & _
                                            "Do you still want to Exit the Gel Analysis?", "Sequence Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            End If
            ' Declining cancels the close: iKKFlag and iLocalExit go back to 0, so the form stays
            ' open and no exit is signalled.
            If bSequenceVerticalWarning = True And iMessageButton = DialogResult.No Then
                iKKFlag = 0
                iLocalExit = 0
                Exit Sub
            End If
        End If

        ' In G digitize mode, restores the color mode from the image's own mode, falling back to 2
        ' when that is 0.
        If cDigMode = "G" Then
            If iGelImageColorMode <> 0 Then iGelColorMode = iGelImageColorMode
            If iGelImageColorMode = 0 Then iGelColorMode = 2
        End If
        CheckWindowSize()
        bSkipSub = True
        ' iLocalExit = 1 is the signal that ButtonGelAnalyze_Click polls during its show-loop
        ' wait, so it must be set before the early return below.
        iKKFlag = 1
        iLocalExit = 1
        If iGelProgressFlag = 20 Then
            iPeakIndex = 0
            iPeakIndex2 = 0
        End If
        ' During the five-second show-loop wait the close stops here; that loop sees iLocalExit =
        ' 1, leaves, and goes on to display results.
        If iShowLoop = 1 And iGelShowLoopExitFlag = 1 Then Exit Sub
        ' Progress below 30 clears the box count iGelNum, and the progress flag is reset to 0 in
        ' every case.
        If iGelProgressFlag < 30 Then iGelNum = 0
        iGelProgressFlag = 0
        Me.Close()
        ' formMain's saved bounds are reapplied after the close; DoEvents lets pending messages
        ' run before the main form is shown and refreshed.
        formMain.Left = iWindowLeft
        formMain.Top = iWindowTop
        formMain.Width = iWindowWidth
        formMain.Height = iWindowHeight
        Application.DoEvents()
        formMain.Visible = True
        formMain.Refresh()
        ' Window state codes 0, 1 and 2 map to Normal, Minimized and Maximized, and are applied
        ' only when they differ from iWindowStateFormMain.
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then formMain.WindowState = FormWindowState.Normal
            If iWindowState = 1 Then formMain.WindowState = FormWindowState.Minimized
            If iWindowState = 2 Then formMain.WindowState = FormWindowState.Maximized
        End If

        Exit Sub
ErrorHandler:  'come here when an error occurs
        cLocation = "formGel: CloseFormGel"
        GeneralErrorHandler()
    End Sub
#End Region
#Region "Form Controls"
    ''' <summary>
    ''' Scrolls PanelGelMain one step per tick: direction 1 left, 2 right, 3 up, 4 down, and 0 stops
    ''' the timer. Each move is clamped to the scrollbar range. Example: a horizontal value of 5
    ''' with a step of 20 would give -15, so it is set to Minimum instead.
    ''' </summary>
    Private Sub TimerScrollGel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScrollGel.Tick
        If iScrollDirection = 0 Then
            TimerScrollGel.Enabled = False
            Exit Sub
        End If
        If iScrollDirection = 1 Then
            If PanelGelMain.HorizontalScroll.Value - iScrollStepHorizontal >= PanelGelMain.HorizontalScroll.Minimum Then
                PanelGelMain.HorizontalScroll.Value -= iScrollStepHorizontal
            Else
                PanelGelMain.HorizontalScroll.Value = PanelGelMain.HorizontalScroll.Minimum
            End If
        End If
        If iScrollDirection = 2 Then
            If PanelGelMain.HorizontalScroll.Value + iScrollStepHorizontal <= PanelGelMain.HorizontalScroll.Maximum Then
                PanelGelMain.HorizontalScroll.Value += iScrollStepHorizontal
            Else
                PanelGelMain.HorizontalScroll.Value = PanelGelMain.HorizontalScroll.Maximum
            End If
        End If
        If iScrollDirection = 3 Then
            If PanelGelMain.VerticalScroll.Value - iScrollStepVertical >= PanelGelMain.VerticalScroll.Minimum Then
                PanelGelMain.VerticalScroll.Value -= iScrollStepVertical
            Else
                PanelGelMain.VerticalScroll.Value = PanelGelMain.VerticalScroll.Minimum
            End If
        End If
        If iScrollDirection = 4 Then
            If PanelGelMain.VerticalScroll.Value + iScrollStepVertical <= PanelGelMain.VerticalScroll.Maximum Then
                PanelGelMain.VerticalScroll.Value += iScrollStepVertical
            Else
                PanelGelMain.VerticalScroll.Value = PanelGelMain.VerticalScroll.Maximum
            End If
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself, then resizes and redraws the picture only when the form
    ''' size differs from the size stored at the last redraw.
    ''' </summary>
    Private Sub TimerMemoryGel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMemoryGel.Tick
        TimerMemoryGel.Enabled = False
        If Me.Width <> iResizeWidth Or Me.Height <> iResizeHeight Then
            ' The picture box is hidden before its size is recalculated and the main drawing is
            ' redone.
            PictureBoxGelMain.Visible = False
            PBSetPictureSize()
            PBDrawMain()
            ' Storing the current size makes a later tick at the same size do nothing.
            iResizeWidth = Me.Width
            iResizeHeight = Me.Height
        End If
    End Sub
    Private Sub PictureBoxGelMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxGelMode.Click
        ' Help clicks are ignored while the wait cursor shows that an analysis is running.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        MessageBox.Show("This icon displays the current Gel Analysis Mode. The Analyze Button is located below this icon.", "Gel Analysis Mode", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub PictureBoxGelModeArrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxGelModeArrow.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        MessageBox.Show("This icon displays the current Scan Direction. The Analyze Button is located below this icon.", "Scan Direction", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub PictureBoxACGT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxACGT.Click
        MessageBox.Show("The ACGT Sequence is displayed at the bottom of the Results grid." & vbCrLf & vbCrLf & _
                        "The Sequence data can be saved by selecting Save to Clipboard or Save to File in the Results toolbar.", "Sequence Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Runs the analysis for the drawn boxes, or closes the window when the button already reads
    ''' Exit Analysis.
    ''' </summary>
    Private Sub ButtonGelAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGelAnalyze.Click
        On Error GoTo ErrorHandler
        ' Progress 10 is set below while digitizing, so a second click during the run is ignored.
        If iGelProgressFlag = 10 Then Exit Sub
        If ButtonGelAnalyze.Text = "Exit Analysis" Then
            CloseFormGel()
            Exit Sub
        End If
        TimerHighlight.Enabled = False
        ' The highlight timer is stopped and the current segment highlight removed; each early
        ' return below turns the timer back on.
        PBRemoveSegHighlight(iSegBoxIndexOld)
        If iGelProgressFlag = 0 And iGelNum = 0 Then
            MessageBox.Show(cGelModeText3 & " boxes must be drawn before Analysis can begin.", cGelModeText3 & " Analysis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TimerHighlight.Enabled = True
            Exit Sub
        End If
        ' The background test runs once per session (iWarningTemp13) for scan modes 2 and 3 with
        ' background correction, unless iWarningPerm3 suppresses it. A result of 99 cancels the
        ' analysis.
        If iGelProgressFlag = 0 And (iGelScanMode = 2 Or iGelScanMode = 3) And iGelBackCorrection = 1 And iGelNum > 0 And iWarningTemp13 = 0 And iWarningPerm3 = 0 Then
            DSTestBackground()
            iWarningTemp13 = 1
            If iTestBackgroundFlag = 99 Then
                TimerHighlight.Enabled = True
                Exit Sub
            End If
        End If
        ' The position and size checks run only from the Analyze caption at progress 0; a failed
        ' check returns with the highlight timer back on.
        If iGelProgressFlag = 0 And ButtonGelAnalyze.Text = "Analyze" And DSTestSegPositions() = False Then
            TimerHighlight.Enabled = True
            Exit Sub
        End If
        If iGelProgressFlag = 0 And ButtonGelAnalyze.Text = "Analyze" And DSTestSegSizes() = False Then
            TimerHighlight.Enabled = True
            Exit Sub
        End If
        If iGelProgressFlag = 0 And iGelNum = 0 Then
            TimerHighlight.Enabled = True
            Exit Sub
        End If
        ' A close requested earlier is honored here instead of starting a run.
        If iLocalExit = 1 Then
            CloseFormGel()
            Exit Sub
        End If
        ' Selects the first setup grid row when it is visible, then enters the loop that repeats
        ' digitizing in show-loop mode.
        iSegBoxIndex = 1
        iSegBoxIndexOld = 1
        If GridGelSetup.Rows(iSegBoxIndex - 1).Visible = True Then SelectSetupGridRow(iSegBoxIndex)
        TimerHighlight.Enabled = False
        Do

        ' Copies the box count, scan mode, and each box's name, flag, edges and clone position
        ' into the Temp arrays, indexed from 1, before digitizing.
        iTempGelNum = iGelNum
        iTempGelScanMode = iGelScanMode
        Dim i As Integer
        For i = 1 To iGelNum
            cTempSegName(i) = cSegName(i)
            bTempSegName(i) = bSegName(i)
            iTempGelBoxLeft(i) = iGelBoxLeft(i)
            iTempGelBoxRight(i) = iGelBoxRight(i)
            iTempGelBoxTop(i) = iGelBoxTop(i)
            iTempGelBoxBottom(i) = iGelBoxBottom(i)
            iTempGelBoxCloneColumn(i) = iGelBoxCloneColumn(i)
            iTempGelBoxCloneRow(i) = iGelBoxCloneRow(i)
        Next i
        ' Crosshair readouts and the button caption are cleared so no stale values show during the
        ' run.
        LabelGelCrosshairCoor.Visible = False
        LabelGelCrosshairColor.Visible = False
        LinepbGelIMHoriz.Visible = False
        LinepbGelIMVert.Visible = False
        ButtonGelAnalyze.Text = ""
        LabelGelMessageMain.Text = ""
        formMain.MyDelay(100)

        iGelProgressFlag = 10
        If bTutorialFlag = True Then formTutorial.Visible = False
        bNormalizeFlag = False
        iNormalizeIndex = 0
        SetGelFormTitle()
        PBDrawMain()
        Me.Cursor = Cursors.WaitCursor
        GelMenuOff()
        ' Exit is re-enabled right after GelMenuOff, so it is the one menu item usable during
        ' digitizing.
        mnuGelExit.Enabled = True
        ButtonGelMessageMainHelp.Visible = False
        iTempGelViewType = iGelViewType
        If iGelScanMode = 1 Then
            ' Sequence mode 2 builds the left-to-right base order by scanning x from 1 to
            ' iImageWidth and taking the first letter of each segment whose left edge equals x.
            ' Example: box 1 "G1" at x=80 and box 2 "A1" at x=30 give entry 1 = A and entry 2 = G;
            ' boxes sharing a left edge keep their index order.
            If iGelSequenceMode = 2 Then
                Dim j As Integer
                Dim k As Integer
                Dim kCount As Integer
                kCount = 0
                ' Cleared first so letters from an earlier analysis with more boxes are not left
                ' past kCount.
                Array.Clear(cAGCTLeftToRightString, 0, cAGCTLeftToRightString.Length)
                For j = 1 To iImageWidth
                    For k = 1 To iGelNum
                        If j = iGelBoxLeft(k) Then
                            kCount = kCount + 1
                            cAGCTLeftToRightString(kCount) = VB.Left(cSegName(k), 1)
                        End If
                    Next k
                Next j
            End If
            DSDigitizeLanes()
        End If
        If iGelScanMode = 2 Or iGelScanMode = 3 Then
            DSDigitizeSegments()
        End If
        GridGelSetup.ClearSelection()
        Me.Cursor = Cursors.Default
        GelMenuOn()
        ' After digitizing, each segment's label is redrawn and shown, and the menu check state is
        ' refreshed.
        For i = 1 To iGelNum
            DrawSegLabel(i)
            LabelSegBox(i).Visible = True
            bHideSegLabel = False
            GelMenuCheck()
        Next i

        ' In show-loop mode, waits up to five seconds while pumping messages, ending early when
        ' CloseFormGel sets iLocalExit. The VB.Timer >= dTimeValue test also ends the wait if the
        ' seconds-since-midnight counter wraps.
        If iShowLoop = 1 And iLocalExit <> 1 Then
            iGelShowLoopExitFlag = 1
            dTimeValue = VB.Timer
            Do While VB.Timer - dTimeValue <= 5 And VB.Timer >= dTimeValue And iLocalExit <> 1
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            Loop
            iGelShowLoopExitFlag = 0
            ' A close request resets iLocalExit and leaves the loop to show results. Otherwise the
            ' lane density or Y position display is cleared and the digitize pass repeats.
            If iLocalExit = 1 Then
                iLocalExit = 0
                Exit Do
            End If
            If iGelScanMode = 1 Then
                PBDrawMain()
                PanelDensityBottom.Refresh()
                PanelDensityBottom.Visible = False
                Array.Clear(iDensityLaneN, 0, iDensityLaneN.Length)
                Array.Clear(sDensityLaneX, 0, sDensityLaneX.Length)
                Array.Clear(sDensityLaneY, 0, sDensityLaneY.Length)
            End If
            If iGelScanMode = 2 Or iGelScanMode = 3 Then
                DeleteYPositionLinesAll()
            End If
        Else
            Exit Do
        End If

        Loop

        ' Switches back to view 1 before filling results when another view was active.
        If iGelViewType > 1 Then
            mnuGelView1_Click(Nothing, EventArgs.Empty)
            Application.DoEvents()
        End If
        ' Results are filled by the lanes-density or segments routine according to scan mode, then
        ' the grid scrolls to the first row when it has any.
        If iGelScanMode = 1 Then
            DSResultsLanesDensity()
            If GridGelResults.RowCount > 0 Then GridGelResults.FirstDisplayedScrollingRowIndex = 0
        End If
        If iGelScanMode = 2 Or iGelScanMode = 3 Then
            ButtonGelMessageMainHelp.Visible = True
            DSResultsSegments()
            If GridGelResults.RowCount > 0 Then GridGelResults.FirstDisplayedScrollingRowIndex = 0
        End If
        ' Menu check marks are refreshed once more after the results are in place.
        GelMenuCheck()
        Exit Sub
ErrorHandler:  'come here when an error occurs
        cLocation = "formGel: ButtonGelAnalyze_Click"
        GeneralErrorHandler()
    End Sub
#End Region
End Class
