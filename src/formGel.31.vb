Partial Public Class formGel

    'Largest RGB channel value and largest HSB saturation/brightness value
    Private Const rgbMax As Integer = 255
    Private Const hsbMax As Integer = 100
    'Screen width, used to centre the setup dialogs
    Private ScreenX As Integer = Screen.PrimaryScreen.Bounds.Width

    ''' <summary>
    ''' Main image views (iGelViewType). The zoom values are the multipliers of the fitted size;
    ''' 100 shows the image at 100% and -1 stretches it to fit the panel.
    ''' </summary>
    Private Enum eGelView
        GelView100 = 1
        GelView200 = 2
        GelView400 = 4
        GelView800 = 8
        GelViewActual = 100
        GelView50 = -1
    End Enum

    ''' <summary>
    ''' Progress stage (iGelProgressFlag) at which the drawing stage's main message is in place.
    ''' </summary>
    Private Enum eGelTutorial
        GelMainMessageFinished = 0
    End Enum

    ''' <summary>
    ''' Shows the scan direction arrow beside the mode picture: lanes only, down for top to bottom
    ''' (iGelScanDirection 1) and up for bottom to top (2).
    ''' </summary>
    Private Sub DrawDirectionalArrow()
        On Error GoTo ErrorHandler

        PictureBoxGelModeArrow.Visible = False
        If iGelScanMode <> 1 Then Exit Sub

        If iGelScanDirection = 1 Then
            PictureBoxGelModeArrow.BackgroundImage = My.Resources.gelArrowDown
            ToolTipGel.SetToolTip(PictureBoxGelModeArrow, "Scan Direction: Top to Bottom")
        End If
        If iGelScanDirection = 2 Then
            PictureBoxGelModeArrow.BackgroundImage = My.Resources.gelArrowUp
            ToolTipGel.SetToolTip(PictureBoxGelModeArrow, "Scan Direction: Bottom to Top")
        End If
        PictureBoxGelModeArrow.Visible = (iGelScanDirection = 1 Or iGelScanDirection = 2)

        Exit Sub
ErrorHandler:
        cLocation = "formGel: DrawDirectionalArrow"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Puts the tutorial window in the lower right corner of the main image panel, kept on the
    ''' screen, so it covers neither the setup grid nor the messages.
    ''' </summary>
    Private Sub DSSetFormTutorialLocation()
        On Error GoTo ErrorHandler

        If formTutorial Is Nothing OrElse formTutorial.IsDisposed Then Exit Sub

        Dim rectScreen As Rectangle = Screen.FromControl(Me).WorkingArea
        Dim ptCorner As Point = Me.PointToScreen(New Point(PanelGelMain.Right - formTutorial.Width, PanelGelMain.Bottom - formTutorial.Height))

        If ptCorner.X + formTutorial.Width > rectScreen.Right Then ptCorner.X = rectScreen.Right - formTutorial.Width
        If ptCorner.Y + formTutorial.Height > rectScreen.Bottom Then ptCorner.Y = rectScreen.Bottom - formTutorial.Height
        If ptCorner.X < rectScreen.Left Then ptCorner.X = rectScreen.Left
        If ptCorner.Y < rectScreen.Top Then ptCorner.Y = rectScreen.Top
        formTutorial.Location = ptCorner

        Exit Sub
ErrorHandler:
        cLocation = "formGel: DSSetFormTutorialLocation"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Names box i's label and places it by iGelLabelPositions: 1 inside the top left corner of
    ''' the box, 2 left of the box, 3 right of the box; then fills row i of the setup grid.
    ''' </summary>
    Private Sub DrawSegLabel(ByVal i As Integer)
        On Error GoTo ErrorHandler

        If i < 1 Or i > iGelNum Then Exit Sub
        If RectangleShapeSegBox(i) Is Nothing Or LabelSegBox(i) Is Nothing Then Exit Sub

        LabelSegBox(i).Text = cSegName(i)
        Select Case iGelLabelPositions
            Case 2
                LabelSegBox(i).Left = RectangleShapeSegBox(i).Left - LabelSegBox(i).Width - 2
            Case 3
                LabelSegBox(i).Left = RectangleShapeSegBox(i).Left + RectangleShapeSegBox(i).Width + 3
            Case Else
                LabelSegBox(i).Left = RectangleShapeSegBox(i).Left + 2
        End Select
        LabelSegBox(i).Top = RectangleShapeSegBox(i).Top + 2

        DrawSetupGridRow(i)

        Exit Sub
ErrorHandler:
        cLocation = "formGel: DrawSegLabel"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Fills every row of the setup grid, one row per box.
    ''' </summary>
    Private Sub DrawSetupGridAll()
        Dim i As Integer
        For i = 1 To iGelNum
            DrawSetupGridRow(i)
        Next i
    End Sub

    ''' <summary>
    ''' Row i - 1 of the setup grid: the box name in the row header, then its left, top, width and
    ''' height in image pixels (the four values EditSegmentValues edits).
    ''' </summary>
    Private Sub DrawSetupGridRow(ByVal i As Integer)
        If i < 1 Or i > GridGelSetup.RowCount Then Exit Sub
        GridGelSetup.Rows(i - 1).HeaderCell.Value = cSegName(i)
        GridGelSetup.Item(0, i - 1).Value = CStr(iGelBoxLeft(i))
        GridGelSetup.Item(1, i - 1).Value = CStr(iGelBoxTop(i))
        GridGelSetup.Item(2, i - 1).Value = CStr(iGelBoxRight(i) - iGelBoxLeft(i))
        GridGelSetup.Item(3, i - 1).Value = CStr(iGelBoxBottom(i) - iGelBoxTop(i))
    End Sub

    ''' <summary>
    ''' While a box is dragged, scrolls the main image (TimerScrollGel) in the direction the pointer
    ''' (iX, iY on PictureBoxGelMain) has left the visible part of PanelGelMain; stops it inside.
    ''' </summary>
    Private Sub PBScrollDragSegBox(ByVal iX As Integer, ByVal iY As Integer)
        Dim iPanelX As Integer = iX + PictureBoxGelMain.Left
        Dim iPanelY As Integer = iY + PictureBoxGelMain.Top

        iScrollDirection = 0
        If PanelGelMain.HorizontalScroll.Visible Then
            If iPanelX < 0 Then iScrollDirection = 1
            If iPanelX > PanelGelMain.ClientSize.Width Then iScrollDirection = 2
        End If
        If PanelGelMain.VerticalScroll.Visible Then
            If iPanelY < 0 Then iScrollDirection = 3
            If iPanelY > PanelGelMain.ClientSize.Height Then iScrollDirection = 4
        End If
        TimerScrollGel.Enabled = (iScrollDirection <> 0)
    End Sub

    ''' <summary>
    ''' The results message for the current calibration curve (iGelCalibrationCurveFlag 0 none,
    ''' 1 concentration, 2 molecular weight).
    ''' </summary>
    Private Sub ShowResultsMessage()
        If iGelCalibrationCurveFlag = 1 Or iGelCalibrationCurveFlag = 2 Then
            LabelGelMessageResults.Text = IIf(iGelCalibrationCurveFlag = 1, "Concentration", "Molecular Weight") & " Calibration Curve" & vbCrLf & vbCrLf & _
                "Calibration values entered in the Results grid are marked with an asterisk (*)." & vbCrLf & vbCrLf & _
                "Press Esc or select the " & IIf(iGelCalibrationCurveFlag = 1, "Concentration", "Molecular Weight") & " button again to return to the Results."
        Else
            LabelGelMessageResults.Text = cGelModeText3 & " Results" & vbCrLf & vbCrLf & _
                "Double click a Concentration or Molecular Weight value to enter a calibration value." & vbCrLf & vbCrLf & _
                "Save the results with the Save buttons, or select Back to return to the " & cGelModeText4 & "."
        End If
    End Sub

    ''' <summary>
    ''' Copy Current: a new box of the same size as the selected box, beside it on the right (on
    ''' the left when it would leave the image), built as CreateNewSegBox builds boxes.
    ''' </summary>
    Private Sub mnuGelCopySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGelCopySegment.Click, tbrGelCopySegment.Click
        On Error GoTo ErrorHandler

        Dim iSource As Integer = iSegBoxIndex
        Dim iWidth, iHeight, iNewLeft, iNew As Integer

        If iGelProgressFlag <> 0 Or iSource < 1 Or iSource > iGelNum Then Exit Sub
        If iGelDrawMethod = 2 Then
            MessageBox.Show("The current " & cGelModeText1 & " Drawing Method is Clone Drawing Mode. " & cGelModeText4 & " can only be copied in Standard Drawing Mode.", "Copy Current " & cGelModeText1, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If (iGelScanMode = 1 And iGelSequenceMode = 2 And iGelNum >= 4) Or iGelNum >= iGelMaxNum Then
            MessageBox.Show("The maximum number of " & cGelModeText4 & " is " & IIf(iGelScanMode = 1 And iGelSequenceMode = 2, 4, iGelMaxNum) & ".", cGelModeText3 & " Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        iWidth = iGelBoxRight(iSource) - iGelBoxLeft(iSource)
        iHeight = iGelBoxBottom(iSource) - iGelBoxTop(iSource)
        iNewLeft = iGelBoxRight(iSource) + 2
        If iNewLeft + iWidth >= iImageWidth Then iNewLeft = iGelBoxLeft(iSource) - iWidth - 2
        If iNewLeft < 0 Then iNewLeft = iGelBoxLeft(iSource)

        PBRemoveSegHighlight(iSegBoxIndexOld)
        CreateNewSegBox(iGelNum + 1, 0, 0, iNewLeft - imVX, iGelBoxTop(iSource) - imVY)
        iNew = iGelNum
        iGelBoxRight(iNew) = iGelBoxLeft(iNew) + iWidth
        iGelBoxBottom(iNew) = iGelBoxTop(iNew) + iHeight
        iGelBoxCloneColumn(iNew) = 0
        iGelBoxCloneRow(iNew) = 0

        DrawSegBox(iNew)
        If bHideSegLabel = False Then LabelSegBox(iNew).Visible = True
        GridGelSetup.Rows(iNew - 1).Visible = True
        bGridRowSkip = False
        iSegBoxIndexOld = iNew
        SelectSetupGridRow(iNew)
        If iGelScanMode = 1 And iGelSequenceMode = 2 Then SelectSequenceName(iNew)
        GelMenuCheck()

        Exit Sub
ErrorHandler:
        cLocation = "formGel: mnuGelCopySegment_Click"
        GeneralErrorHandler()
    End Sub

End Class
