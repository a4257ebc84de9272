#Region "Imports"
Imports System.Math
#End Region

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

                                                'select and drag an existing segbox.

    Private a As String

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Starts drawing, cloning, measuring, background marking or marker dragging, depending on the
    ''' current mode. Only the left button acts.
    ''' </summary>
    Private Sub PictureBoxGelMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelMain.MouseDown
        Dim i, l, m, n, o, p, aa, bb As Integer
        On Error GoTo L0
        bSegBoxKeyDownFlag = False


        ' Presses are ignored while busy or before the panel size is known. A zero width would
        ' leave the scale ratio undefined.
        If Me.Cursor = Cursors.WaitCursor Or iPanelWidth = 0 Or bSkipMouse = True Then Exit Sub

        If e.X > iPanelWidth Then Exit Sub
        If e.X < 0 Then Exit Sub
        If e.Y > iPanelHeight Then Exit Sub
        If e.Y < 0 Then Exit Sub

        'Added these three lines below 1.02.20.09
        If bDistanceMeasureFlag = False And bSetBackgroundFlag = False And ButtonGelAnalyze.Enabled = False And bHSBColorDefineFlag = False Then Exit Sub

        'If there exists a selected segbox then restrict inclusion drawing
        'by disabling the pbox when the cursor is inside a previously drawn seg box

        'L1 2.09
        If iGelNum > 0 And iSegBoxIndex > 0 Then
            ' A press inside the selected box's label is ignored, so working on the label never
            ' starts a new box.
            If iGelProgressFlag = 0 And e.X >= LabelSegBox(iSegBoxIndex).Left And e.X <= LabelSegBox(iSegBoxIndex).Left + LabelSegBox(iSegBoxIndex).Width Then
                If e.Y >= LabelSegBox(iSegBoxIndex).Top And e.Y <= LabelSegBox(iSegBoxIndex).Top + LabelSegBox(iSegBoxIndex).Height Then Exit Sub
            End If
        End If

        'This code will define the iMouseButton variable so only the left mouse button
        'will work within the MouseDown and MouseMove code

        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        'L1 2.09
        'If the left mouse button is pressed on the picture box while progressflag = 0 
        '(the gel image has not been completely analyzed) then proceed with the following...
        If iGelProgressFlag = 0 And iMouseButton = 1 Then

            'if the scan definition is by sequence (A-C-G-T) then allow the
            'user to draw a maximum of 4 lanes on the gel image before 
            'displaying a message and disabling the ability to draw more
            'boxes.
            If iSegBoxDragType = 0 And iGelScanMode = 1 And iGelSequenceMode = 2 Then
                ' Sequence mode has a fixed limit of 4 lanes, checked before the general maximum.
                If iGelNum >= 4 Then
                    MessageBox.Show("The maximum number of Lanes in Sequence Mode (A-C-G-T) is 4.", "Sequence Mode Lane Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    PanelGelMain.Focus()
                    Exit Sub
                End If
            End If

            'if the number of lanes, segs or dots exceeds the max value then exit.
            If iSegBoxDragType = 0 And iGelNum >= iGelMaxNum Then
                MessageBox.Show("The maximum number of " & cGelModeText4 & " is " & iGelMaxNum & ".", cGelModeText3 & " Limit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                PanelGelMain.Focus()
                Exit Sub
            End If

            'If the Gel Drawing Method is Clone Drawing mode, display a message
            ' and ask the user whether they want to switch to Standard Drawing mode.
            If iSegBoxDragType = 0 And iGelDrawMethod = 2 And iGelNum > 0 Then
                iMessageButton = MessageBox.Show("The current " & cGelModeText1 & " Drawing Method is Clone Drawing Mode.  Additional " & cGelModeText4 & " cannot be drawn while in Clone Drawing Mode." & vbCrLf & vbCrLf & _
                       "To draw additional " & cGelModeText4 & ", the Drawing Method must be switched to Standard Drawing Mode or all " & cGelModeText4 & " must be deleted before drawing additional " & cGelModeText4 & "." & vbCrLf & vbCrLf & _
                       "Do you want to switch to Standard Drawing Mode?", "Switch Drawing Method", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If iMessageButton = vbOK Then
                    iGelDrawMethod = 1
                    GelMenuCheck()
                    SetToolbarControlValues()
                End If
                PanelGelMain.Focus()
                Exit Sub
            End If

            'if left mouse button is depressed and the other conditions are met, allow
            'the user to define the boundaries of a new box by selecting the
            'lower left corner with the mouse at the start of the new image gel seg box
            Me.bSegBoxMouseDown = True
            'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
            'in width and height to the image
            If iPanelWidth = iImageWidth Then
                ' When panel and image have the same size, the panel offset is used as the image
                ' coordinate with no scaling.
                imVX = e.X - iShiftPixelX
            Else
                ' The panel offset is scaled into image pixels by the panel-to-image ratio,
                ' computed in floating point. For example, a panel 500 wide showing an image 1000
                ' wide, with e.X = 120 and iShiftPixelX = 20, gives (120 - 20) * 2 = 200.
                imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
            End If

            If iPanelHeight = iImageHeight Then
                imVY = e.Y - iShiftPixelY
            Else
                imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
            End If

            'Reset the selected seg box left, right, top and bottom boundary values
            'to interfere with drawing a new seg box with the same position values as
            'the selected box.
            If iSegBoxIndex > 0 And iSegBoxDragType > 1 Then
                ' Drag types 2 to 9 pin the start point to the grabbed edge rather than the click
                ' point. Types 2, 6 and 7 take the left edge and types 3, 8 and 9 the right. Types
                ' 4, 6 and 8 take the top and types 5, 7 and 9 the bottom. So 6 to 9 are corners,
                ' and the opposite edge follows the cursor.
                If iSegBoxDragType = 2 Or iSegBoxDragType = 6 Or iSegBoxDragType = 7 Then imVX = iGelBoxLeft(iSegBoxIndex)
                If iSegBoxDragType = 3 Or iSegBoxDragType = 8 Or iSegBoxDragType = 9 Then imVX = iGelBoxRight(iSegBoxIndex)
                If iSegBoxDragType = 4 Or iSegBoxDragType = 6 Or iSegBoxDragType = 8 Then imVY = iGelBoxTop(iSegBoxIndex)
                If iSegBoxDragType = 5 Or iSegBoxDragType = 7 Or iSegBoxDragType = 9 Then imVY = iGelBoxBottom(iSegBoxIndex)
            End If

            ' The anchor point stays fixed for the whole drag, and MouseMove measures the box
            ' against it.
            imVXTemp = imVX
            imVYTemp = imVY

            iSegBoxCursorX = e.X
            iSegBoxCursorY = e.Y

            'Added a separate call to IMMoveWithCrossHair above to correct the issue of
            'a pixel remaining behind when switching between analysis modes.
            If ButtonGelAnalyze.Enabled = False Then
                IMMoveWithCrosshair()
                Exit Sub
            End If

            IMMoveWithCrosshair()

            'This code generates a 'duplicate' drawing effect by first
            'identifying the current clone number position and dimensions
            'then creating a series of new segboxes with names and coordinates
            'defined based on the current clone number dimensions.

            If iSegBoxDragType = 0 Then

                ' The old selection loses its highlight before any new box is created.
                PBRemoveSegHighlight(iSegBoxIndexOld)

                'Standard Drawing Method
                If iGelDrawMethod = 1 Then
                    CreateNewSegBox(iGelNum + 1, iSegBoxCursorX, iSegBoxCursorY, 0, 0)
                    ' Column and row 0 mark a box drawn in standard mode, outside any clone grid.
                    iGelBoxCloneColumn(iGelNum + 1) = 0
                    iGelBoxCloneRow(iGelNum + 1) = 0
                End If

                'Clone Drawing Method, Lane Scan Mode
                If iGelDrawMethod = 2 And iGelScanMode = 1 Then
                    ' Clone boxes are created from index 1. This only runs with no boxes present,
                    ' because clone mode with iGelNum > 0 exits above.
                    For l = 1 To iGelCloneLaneNumber
                        CreateNewSegBox(l, iSegBoxCursorX, iSegBoxCursorY, (l - 1) * iGelCloneLaneHoriz, 0)
                        bSegName(l) = True
                        ' The lane label is the column number followed by Chr(183). Segment and
                        ' dot labels are column, Chr(183), row.
                        cSegName(l) = Trim(l) & Chr(183)
                        LabelSegBox(l).Text = cSegName(l)
                        iGelBoxCloneColumn(l) = l
                        iGelBoxCloneRow(l) = 1
                    Next
                End If

                'Clone Drawing Method, Segmented Scan Mode
                If iGelDrawMethod = 2 And iGelScanMode = 2 Then
                    aa = 0
                    For m = 1 To iGelCloneSegRowNumber
                        For n = 1 To iGelCloneSegColNumber
                            aa = aa + 1
                            ' The box index aa counts across each row before moving down, so box
                            ' numbers run row-major from 1.
                            CreateNewSegBox(aa, iSegBoxCursorX, iSegBoxCursorY, _
                                            (n - 1) * iGelCloneSegHoriz, (m - 1) * iGelCloneSegVert)
                            bSegName(aa) = True
                            cSegName(aa) = Trim(n) & Chr(183) & Trim(m)
                            LabelSegBox(aa).Text = cSegName(aa)
                            iGelBoxCloneColumn(aa) = n
                            iGelBoxCloneRow(aa) = m
                        Next
                    Next
                End If

                'Clone Drawing Method, Dot Scan Mode
                If iGelDrawMethod = 2 And iGelScanMode = 3 Then
                    bb = 0
                    For o = 1 To iGelCloneDotRowNumber
                        For p = 1 To iGelCloneDotColNumber
                            bb = bb + 1
                            CreateNewSegBox(bb, iSegBoxCursorX, iSegBoxCursorY, _
                                            (p - 1) * iGelCloneDotHoriz, (o - 1) * iGelCloneDotVert)
                            bSegName(bb) = True
                            cSegName(bb) = Trim(p) & Chr(183) & Trim(o)
                            LabelSegBox(bb).Text = cSegName(bb)
                            iGelBoxCloneColumn(bb) = p
                            iGelBoxCloneRow(bb) = o
                        Next
                    Next
                End If
            End If

            'Bring the current selected seg box to the top of the stack to that
            'the user may better move the box with the mouse for precise positioning
            If iSegBoxIndex > 0 Then
                RectangleShapeSegBox(iSegBoxIndex).BringToFront()
                If iGelScanMode = 3 Then OvalShapeSegBox(iSegBoxIndex).BringToFront()
                LabelSegBox(iSegBoxIndex).BringToFront()
            End If

            ' The scroll timer is stopped on press. bDragMouseDown lets MouseMove pan while the
            ' button is held.
            TimerScrollGel.Enabled = False
            iScrollDirection = 0
            bDragMouseDown = True
        End If

        'L1 2.09
        'if the left mouse button is pressed on the picture box while performing a distance measure
        'then the following code applies.
        If bDistanceMeasureFlag = True And iMouseButton = 1 Then

            bSegBoxMouseDown = True
            'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
            'in width and height to the image
            If iPanelWidth = iImageWidth Then
                imVX = e.X - iShiftPixelX
            Else
                imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                imVY = e.Y - iShiftPixelY
            Else
                imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
            End If

            imVXTemp = imVX
            imVYTemp = imVY

            iSegBoxCursorX = e.X
            iSegBoxCursorY = e.Y

            IMMoveWithCrosshair()
            ' The old distance line is hidden and the readouts reset. A click without moving
            ' therefore leaves no line.
            LineShapeDistance.Visible = False

            LabelDistanceXValue.Text = "0"
            LabelDistanceYValue.Text = "0"
            LabelDistanceZValue.Text = "0"

            TimerScrollGel.Enabled = False
            iScrollDirection = 0
            bDragMouseDown = True

        End If

        'L1 2.09
        'if the left mouse button is pressed on the picture box while performing a sample  prep
        'then the following code applies.
        If bSetBackgroundFlag = True And iMouseButton = 1 Then

            bSegBoxMouseDown = True
            'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
            'in width and height to the image
            If iPanelWidth = iImageWidth Then
                imVX = e.X - iShiftPixelX
            Else
                imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                imVY = e.Y - iShiftPixelY
            Else
                imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
            End If

            imVXTemp = imVX
            imVYTemp = imVY

            iSegBoxCursorX = e.X
            iSegBoxCursorY = e.Y

            IMMoveWithCrosshair()
            ' The previous background box is hidden until the first move after this press.
            RectangleShapeBackground.Visible = False

            TimerScrollGel.Enabled = False
            iScrollDirection = 0
            bDragMouseDown = True

        End If

        'if progressflag = 30 then allow the user to drag the points for the segment marker line into 
        'the correct locations along the image gel file lanes
        If iGelProgressFlag = 30 And iMouseButton = 1 Then
            ' A marker is picked when the press lies within its X1 to X2 span and within one pixel
            ' of its Y1. The loop does not stop at a match, so the last matching marker wins.
            iDragYPositionIndex = 0
            For i = 1 To (iGelNum)
                If e.X >= (LineShapeSegBox(i).X1) And (e.X <= LineShapeSegBox(i).X2) Then
                    If e.Y = LineShapeSegBox(i).Y1 Or _
                    e.Y = LineShapeSegBox(i).Y1 + 1 Or _
                    e.Y = LineShapeSegBox(i).Y1 - 1 Then iDragYPositionIndex = i : LineShapeSegBox(i).BorderWidth = 2 : LineShapeSegBox(i).BringToFront()
                End If
            Next
        End If

        Exit Sub
' Errors are routed here with the handler name recorded in cLocation.
L0:
        cLocation = "formGel: PictureBoxGelMain_MouseDown"
        GeneralErrorHandler()
    End Sub


    Private Sub PictureBoxGelMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxGelMain.MouseEnter
        ' The panel takes focus as soon as the cursor enters, so keyboard input reaches it without
        ' a click.
        PanelGelMain.Focus()
    End Sub

    Private Sub PictureBoxGelMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxGelMain.MouseLeave
        ' Leaving the picture stops any edge panning.
        TimerScrollGel.Enabled = False
    End Sub

    ''' <summary>
    ''' Updates the box, distance line, background box or marker under a left drag, and updates
    ''' selection on hover.
    ''' </summary>
    Private Sub PictureBoxGelMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelMain.MouseMove
        Dim i, l, m, n, aa, bb As Integer
        On Error GoTo L0
        If Me.Cursor = Cursors.WaitCursor Or iPanelWidth = 0 Or bSkipMouse = True Or iLocalExit = 1 Then Exit Sub

        ' After a key press, moves are ignored until the next MouseDown clears the flag.
        If bSegBoxKeyDownFlag = True Then Exit Sub

        'This code will define the iMouseButton variable so only the left mouse button
        'will work within the MouseDown and MouseMove code
        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        'If the current mode is not Drag/Drop (the user is drawing a new box
        'or zooming in on the screen), then exit sub
        If bDistanceMeasureFlag = False And bSetBackgroundFlag = False And ButtonGelAnalyze.Enabled = False Then Exit Sub

        'L1 2.09
        If iGelProgressFlag = 0 And iMouseButton = 0 And iWarningTemp15 = 99 Then
            iWarningTemp15 = 1
            MessageBox.Show("Optical Intensity Warning!" & vbCrLf & vbCrLf & "A logarithmic saturation level of 254 (measured pixel value) has been detected. Any measured pixel values above 254 will not be differentiated due to exponential changes in concentration resulting from very small changes in the optical intensity." & vbCrLf & vbCrLf & "You may want to Exit the analysis screen and try one of the following options..." & vbCrLf & vbCrLf & "   - Analyze this sample using the Linear Optical Intensity mode." & vbCrLf & "   - Scan the sample at a lower intensity level." & vbCrLf & "   - Use a more dilute sample gel.", "Logarithmic Optical Intensity", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If bSkipMove = True Then Exit Sub

        'L1 2.09
        'If the left mouse button is moved on the picture box (mode is set to drawing condition)
        'while the Gel Progressflag = 0 (while drawing a new gel seg box or marker line)
        'then proceed with the following
        If iGelProgressFlag = 0 Then

            'Is the user holding down the mouse button with the cursor outside the boundaries of the picture box?
            'If so then begin panning the image in the direction of the cursor
            If bDragMouseDown = True Then
                ' Panning runs before the bounds checks, so dragging past the panel edge still
                ' scrolls the image.
                PBScrollDragSegBox(e.X, e.Y)
            End If

            'if cursor is over the picture then proceed
            If e.X < 0 Then Exit Sub
            If e.X > iPanelWidth Then Exit Sub
            If e.Y < 0 Then Exit Sub
            If e.Y > iPanelHeight Then Exit Sub

            'The picture box is in draw mode but no seg box has been selected so 
            'check whether the cursor is inside a segbox.  if so then set the 
            'segbox index = the segbox number
            If bSegBoxMouseDown = False And iGelNum > 0 Then
                SetSegBoxIndex(e.X, e.Y)
                Exit Sub
            End If

            If bSegBoxMouseDown = True And iSegBoxDragType = 0 Then

                If iSegBoxIndex > 0 Then
                    'Added this if/then block so that the code contained within only gets called when the
                    'cursor is actually moved.  It was causing Segbox coordinates to be reassigned when
                    'the user double clicked on a segbox and the segbox was drug a couple of pixels.  This 
                    'was causing the segbox coorinates to be misaligned.  I believe this condition is caused
                    'when the automatic click code is executed justing segboxes inadvertently.
                    If Abs(e.X - iSegBoxCursorX) >= 1 And Abs(e.Y - iSegBoxCursorY) >= 1 Then
                        If bGridRowSkip = True Then
                            bGridRowSkip = False
                            If iGelDrawMethod = 1 Then
                                ' Grid rows are zero-based and box numbers start at 1.
                                GridGelSetup.Rows(iSegBoxIndex - 1).Visible = True
                                SelectSetupGridRow(iSegBoxIndex)
                            End If
                            ' In clone mode every box's row is revealed, since all boxes were
                            ' created together.
                            If iGelDrawMethod = 2 Then
                                For i = 1 To iGelNum
                                    GridGelSetup.Rows(i - 1).Visible = True
                                    SelectSetupGridRow(i)
                                Next
                            End If
                        End If
                    End If
                End If
            End If

            'L1 2.09
            'if the left mouse button is actually depressed then proceed.
            'if iSegBoxDragType > 0 then the user is dragging an existing seg box
            If bDragMouseDown = True Then
                'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
                'in width and height to the image
                If iPanelWidth = iImageWidth Then
                    imVX = e.X - iShiftPixelX
                Else
                    imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
                End If
                If iPanelHeight = iImageHeight Then
                    imVY = e.Y - iShiftPixelY
                Else
                    imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
                End If

                If Not bSkipMove Then
                    IMMoveWithCrosshair()
                End If

                If bSegBoxMouseDown = True And iSegBoxDragType = 0 Then

                    'Define the new segbox boundary dimensions

                    If imVX - imVXTemp >= 0 Then
                        iGelBoxLeft(iSegBoxIndex) = imVXTemp
                        iGelBoxRight(iSegBoxIndex) = imVX
                    End If
                    If imVX - imVXTemp < 0 Then
                        iGelBoxLeft(iSegBoxIndex) = imVX
                        iGelBoxRight(iSegBoxIndex) = imVXTemp
                    End If
                    If imVY - imVYTemp >= 0 Then
                        iGelBoxTop(iSegBoxIndex) = imVYTemp
                        iGelBoxBottom(iSegBoxIndex) = imVY
                    End If
                    If imVY - imVYTemp < 0 Then
                        iGelBoxTop(iSegBoxIndex) = imVY
                        iGelBoxBottom(iSegBoxIndex) = imVYTemp
                    End If

                    'This code generates a 'duplicate' drawing effect by first
                    'identifying the current clone number position and dimensions
                    'then creating a series of new segboxes with names and coordinates
                    'defined based on the current clone number dimensions.

                    'Clone Drawing Method, Lane Scan Mode
                    If iGelDrawMethod = 2 And iGelScanMode = 1 Then

                        For l = 1 To iGelNum
                            'redefine the position of this segbox relative to the default number
                            'of horizontal lanes requested by the user for this clone draw
                            '2/2/2007 reworked this for loop to eliminate the need for offset variable (q) which
                            'was causing the clone number function to calculate the correct position for the first segbox
                            'but incorrect positions for each additional clone as a result of the vertical offset value being
                            'derived twice...once by the offset calculation within the for loop and once by the change iGelBoxTop
                            'and iGelBoxBottom values of the new segboxes.  The offset variable (q) has been eliminated from
                            'the code below.
                            iGelBoxLeft(l) = iGelBoxLeft(iSegBoxIndex) + ((l - 1) * iGelCloneLaneHoriz)
                            iGelBoxTop(l) = iGelBoxTop(iSegBoxIndex)
                            iGelBoxRight(l) = iGelBoxRight(iSegBoxIndex) + ((l - 1) * iGelCloneLaneHoriz)
                            iGelBoxBottom(l) = iGelBoxBottom(iSegBoxIndex)
                        Next
                    End If

                    'Clone Drawing Method, Segmented Scan Mode
                    If iGelDrawMethod = 2 And iGelScanMode = 2 Then
                        For m = 1 To iGelCloneSegRowNumber
                            For n = 1 To iGelCloneSegColNumber
                                ' This index is row-major and must match the order used to create
                                ' the boxes in MouseDown. For example, with 4 columns, row 2
                                ' column 3 is box 7.
                                aa = n + ((m - 1) * iGelCloneSegColNumber)
                                'redefine the positions of these segboxes relative to the default number
                                'of horizontal and vertical segments requested by the user for this clone draw
                                iGelBoxLeft(aa) = iGelBoxLeft(iSegBoxIndex) + ((n - 1) * iGelCloneSegHoriz)
                                iGelBoxTop(aa) = iGelBoxTop(iSegBoxIndex) + ((m - 1) * iGelCloneSegVert)
                                iGelBoxRight(aa) = iGelBoxRight(iSegBoxIndex) + ((n - 1) * iGelCloneSegHoriz)
                                iGelBoxBottom(aa) = iGelBoxBottom(iSegBoxIndex) + ((m - 1) * iGelCloneSegVert)
                            Next
                        Next
                    End If

                    'Clone Drawing Method, Dot Scan Mode
                    If iGelDrawMethod = 2 And iGelScanMode = 3 Then
                        For m = 1 To iGelCloneDotRowNumber
                            For n = 1 To iGelCloneDotColNumber
                                bb = n + ((m - 1) * iGelCloneDotColNumber)
                                'redefine the positions of the new dots relative to the default number
                                'of horizontal and vertical dots requested by the user for this clone draw
                                iGelBoxLeft(bb) = iGelBoxLeft(iSegBoxIndex) + ((n - 1) * iGelCloneDotHoriz)
                                iGelBoxTop(bb) = iGelBoxTop(iSegBoxIndex) + ((m - 1) * iGelCloneDotVert)
                                iGelBoxRight(bb) = iGelBoxRight(iSegBoxIndex) + ((n - 1) * iGelCloneDotHoriz)
                                iGelBoxBottom(bb) = iGelBoxBottom(iSegBoxIndex) + ((m - 1) * iGelCloneDotVert)
                            Next
                        Next
                    End If

                End If

                If iGelNum > 0 And iSegBoxIndex > 0 Then
                    ' DragSegBox redraws the selected box from the updated bounds.
                    DragSegBox(iSegBoxIndex)
                End If

            End If
        End If

        'L1 2.09
        'if the left mouse button is actually depressed and a distance is being measured
        'then proceed.
        'iSegBoxDragType must be 0 when distance mode is engaged.
        If bDistanceMeasureFlag = True And iMouseButton = 1 Then

            'Is the user holding down the mouse button with the cursor outside the boundaries of the picture box?
            'If so then begin panning the image in the direction of the cursor
            If bDragMouseDown = True Then
                PBScrollDragSegBox(e.X, e.Y)
            End If

            'if cursor is over the picture then proceed
            If e.X < 0 Then Exit Sub
            If e.X > iPanelWidth Then Exit Sub
            If e.Y < 0 Then Exit Sub
            If e.Y > iPanelHeight Then Exit Sub

            If bDragMouseDown = True Then
                'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
                'in width and height to the image
                If iPanelWidth = iImageWidth Then
                    imVX = e.X - iShiftPixelX
                Else
                    imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
                End If
                If iPanelHeight = iImageHeight Then
                    imVY = e.Y - iShiftPixelY
                Else
                    imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
                End If

                If Not bSkipMove Then
                    IMMoveWithCrosshair()
                End If

                If bSegBoxMouseDown = True Then
                    ' The line is shown on the first move after the press and brought above the
                    ' boxes.
                    If LineShapeDistance.Visible = False Then
                        LineShapeDistance.Visible = True
                        LineShapeDistance.BringToFront()
                    End If
                    DrawDistanceLine()
                End If
            End If
        End If

        'L1 2.09
        'if the left mouse button is actually depressed and a sample preparation is being performed
        'then proceed.
        'iSegBoxDragType must be 0 when sample prep mode is engaged.
        If bSetBackgroundFlag = True And iMouseButton = 1 Then

            'Is the user holding down the mouse button with the cursor outside the boundaries of the picture box?
            'If so then begin panning the image in the direction of the cursor
            If bDragMouseDown = True Then
                PBScrollDragSegBox(e.X, e.Y)
            End If

            'if cursor is over the picture then proceed
            If e.X < 0 Then Exit Sub
            If e.X > iPanelWidth Then Exit Sub
            If e.Y < 0 Then Exit Sub
            If e.Y > iPanelHeight Then Exit Sub

            If bDragMouseDown = True Then
                'Added this if statement instead of the code below to eliminate miscalculation when the panel is equal
                'in width and height to the image
                If iPanelWidth = iImageWidth Then
                    imVX = e.X - iShiftPixelX
                Else
                    imVX = (e.X - iShiftPixelX) * (iImageWidth / iPanelWidth)
                End If
                If iPanelHeight = iImageHeight Then
                    imVY = e.Y - iShiftPixelY
                Else
                    imVY = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
                End If

                If Not bSkipMove Then
                    IMMoveWithCrosshair()
                End If

                If bSegBoxMouseDown = True Then

                    ' The far corner is kept in image coordinates. The start corner remains in
                    ' imVXTemp and imVYTemp.
                    iSetBackgroundRight = imVX
                    iSetBackgroundBottom = imVY

                    If RectangleShapeBackground.Visible = False Then
                        RectangleShapeBackground.Visible = True
                        RectangleShapeBackground.BringToFront()
                    End If

                    DrawBackgroundBox()

                End If
            End If
        End If

        'L1 2.09
        'if mode is in edit decimal place entry then allow the user to move markers laterally
        'without locking the y position to the panel height limit.
        If iGelProgressFlag = 30 And iMouseButton = 1 Then

            If iDragYPositionIndex > 0 Then

                ' A marker follows the cursor only while the cursor stays within its box's
                ' vertical span.
                If e.Y >= RectangleShapeSegBox(iDragYPositionIndex).Top And _
                    e.Y <= RectangleShapeSegBox(iDragYPositionIndex).Top + RectangleShapeSegBox(iDragYPositionIndex).Height Then

                    PBScrollDragSegBox(e.X, e.Y)

                    ' The marker line is in panel coordinates, but the stored position is in image
                    ' coordinates.
                    LineShapeSegBox(iDragYPositionIndex).Y1 = e.Y
                    LineShapeSegBox(iDragYPositionIndex).Y2 = e.Y

                    If iGelScanDirection = 1 Then
                        If iPanelHeight = iImageHeight Then
                            sSegYPosition(iDragYPositionIndex) = e.Y - iShiftPixelY
                        Else
                            sSegYPosition(iDragYPositionIndex) = (e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight)
                        End If
                    End If

                    If iGelScanDirection = 2 Then
                        If iPanelHeight = iImageHeight Then
                            sSegYPosition(iDragYPositionIndex) = iImageHeight - (e.Y - iShiftPixelY)
                        Else
                            ' Scan direction 2 measures from the bottom of the image. For example,
                            ' an image height of 1000 with a panel height of 500, e.Y = 300 and no
                            ' shift gives 1000 - 600 = 400.
                            sSegYPosition(iDragYPositionIndex) = iImageHeight - CInt((e.Y - iShiftPixelY) * (iImageHeight / iPanelHeight))
                        End If
                    End If

                    ' The position is written to the marker's results row as a whole number.
                    GridGelResults(iResultsColumnYPosition, iDragYPositionIndex - 1).Value = sSegYPosition(iDragYPositionIndex).ToString("0")

                End If
            End If
        End If

        Exit Sub
L0:
        cLocation = "formGel: PictureBoxGelMain_MouseMove"
        GeneralErrorHandler()
    End Sub

End Class
