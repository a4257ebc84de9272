Imports DTI.ImageMan
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which lane box the cursor is over and highlights it. When boxes overlap, the box with
    ''' an edge nearest the cursor wins. If the cursor is over no box, iSegBoxIndex keeps its
    ''' previous value.
    ''' </summary>
    Private Sub SetSegBoxIndex(ByVal myX As Integer, ByVal myY As Integer)
        'Sets the value of module vartiable iSegBoxIndex, the index of the RectangleShapeSegBox that cursor is toggling
        On Error GoTo ErrHandler 'Activate error handler
        Dim i As Integer
        Dim iDiff As Integer
        Dim bFlag As Boolean
        If iGelProgressFlag Then Exit Sub
        If iGelNum <= 0 Then Exit Sub
        bFlag = False
        ' The start value only has to exceed any edge distance inside the image. iDiff is shared
        ' across all boxes, so the nearest edge of any box containing the cursor wins, not the
        ' first box found.
        iDiff = 25000
        For i = 1 To iGelNum
            ' Each of the four edges is tested with a strict less-than, so on a tie the lower box
            ' index keeps the selection. Example: cursor x=105, box 1 spans 100-150 and box 2
            ' spans 90-110; both edges are 5 away, so box 1 stays selected.
            If ((myX >= RectangleShapeSegBox(i).Left) And (myX <= RectangleShapeSegBox(i).Left + RectangleShapeSegBox(i).Width) And _
                (myY >= RectangleShapeSegBox(i).Top) And (myY <= RectangleShapeSegBox(i).Top + RectangleShapeSegBox(i).Height)) Then
                'Cursor is hovering over at least one of the boxes
                If (Math.Abs(myX - RectangleShapeSegBox(i).Left) < iDiff) Then
                    iDiff = Math.Abs(myX - RectangleShapeSegBox(i).Left)
                    iSegBoxIndex = i
                End If
                If (Math.Abs(myX - (RectangleShapeSegBox(i).Left + RectangleShapeSegBox(i).Width)) < iDiff) Then
                    iDiff = Math.Abs(myX - (RectangleShapeSegBox(i).Left + RectangleShapeSegBox(i).Width))
                    iSegBoxIndex = i
                End If
                If (Math.Abs(myY - RectangleShapeSegBox(i).Top) < iDiff) Then
                    iDiff = Math.Abs(myY - RectangleShapeSegBox(i).Top)
                    iSegBoxIndex = i
                End If
                If (Math.Abs(myY - (RectangleShapeSegBox(i).Top + RectangleShapeSegBox(i).Height)) < iDiff) Then
                    iDiff = Math.Abs(myY - (RectangleShapeSegBox(i).Top + RectangleShapeSegBox(i).Height))
                    iSegBoxIndex = i
                End If
                bFlag = True
            End If
        Next i
        If bFlag Then
            ' The new box is highlighted before the old one is cleared. Nothing changes while the
            ' cursor stays on the same box.
            If (iSegBoxIndex <> iSegBoxIndexOld) Then 'User has dragged mouse to a different box
                RectangleShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColorHighlight) 'Highlight new box
                If (iGelScanMode = 3) Then OvalShapeSegBox(iSegBoxIndex).BorderColor = formMain.myQBColor(iGelBoxColorHighlight) 'Highlight new oval
                PBRemoveSegHighlight(iSegBoxIndexOld) 'Remove highlight from old box & oval
                ' Grid rows are zero-based and boxes are one-based, hence the minus 1. Hidden rows
                ' are not selected.
                If GridGelSetup.Rows(iSegBoxIndex - 1).Visible Then SelectSetupGridRow(iSegBoxIndex) 'Select the row corresponding to the new box
                iSegBoxIndexOld = iSegBoxIndex 'Save current Box index as old box index
            End If
            ' Runs on every move over a box, not only when the box changes, so the cursor follows
            ' edge and corner zones within one box.
            SetSegBoxDragType(myX, myY) 'Based on cursor location, set iSegBoxDragType (which rules the cursor shape)
        End If
        ' Leaving all boxes sets the drag type to 0, so DragSegBox neither moves nor resizes
        ' anything until a box is entered again.
        If (bFlag = False) And ((iSegBoxDragType <> 0) Or (PictureBoxGelMain.Cursor = Cursors.Default)) Then 'Cursor is not over any of the boxes
            PictureBoxGelMain.Cursor = Cursors.Default
            iSegBoxDragType = 0
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
' cLocation is set before GeneralErrorHandler so the report names this routine; the sub then ends
' without retrying.
ErrHandler:
        cLocation = "formGel: SetSegBoxIndex"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Sets the cursor and iSegBoxDragType from the cursor's place inside box iSegBoxIndex. 1 is
    ''' the interior (move), 2 left, 3 right, 4 top, 5 bottom, 6 top-left, 7 bottom-left, 8
    ''' top-right, 9 bottom-right. iSegBoxCursorRange is the width of the edge band.
    ''' </summary>
    Private Sub SetSegBoxDragType(ByVal myX As Integer, ByVal myY As Integer)
        On Error GoTo ErrHandler 'Activate error handler
        Dim RS As RectangleShape
        If iGelProgressFlag Then Exit Sub
        RS = RectangleShapeSegBox(iSegBoxIndex)
        ' The edge bands use <= and >= while the interior uses strict comparisons, so a point
        ' exactly iSegBoxCursorRange from an edge counts as edge. Each branch is skipped when its
        ' type is already set, so the cursor is not reassigned.
        If (iSegBoxDragType <> 1) And (myX > RS.Left + iSegBoxCursorRange) And (myX < RS.Left + RS.Width - iSegBoxCursorRange) And _
           (myY > RS.Top + iSegBoxCursorRange) And (myY < RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeAll
            iSegBoxDragType = 1
        ElseIf (iSegBoxDragType <> 2) And (myX <= RS.Left + iSegBoxCursorRange) And (myY > RS.Top + iSegBoxCursorRange) And (myY < RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeWE
            iSegBoxDragType = 2
            ' With horizontal scan and equal lane widths, a side edge acts as a move, so a single
            ' lane's width cannot be changed from its sides.
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeAll
                iSegBoxDragType = 1
            End If
        ElseIf (iSegBoxDragType <> 3) And (myX >= RS.Left + RS.Width - iSegBoxCursorRange) And (myY > RS.Top + iSegBoxCursorRange) And (myY < RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeWE
            iSegBoxDragType = 3
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeAll
                iSegBoxDragType = 1
            End If
        ElseIf (iSegBoxDragType <> 4) And (myX > RS.Left + iSegBoxCursorRange) And (myX < RS.Left + RS.Width - iSegBoxCursorRange) And (myY <= RS.Top + iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNS
            iSegBoxDragType = 4
        ElseIf (iSegBoxDragType <> 5) And (myX > RS.Left + iSegBoxCursorRange) And (myX < RS.Left + RS.Width - iSegBoxCursorRange) And (myY >= RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNS
            iSegBoxDragType = 5
        ElseIf (iSegBoxDragType <> 6) And (myX <= RS.Left + iSegBoxCursorRange) And (myY <= RS.Top + iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNWSE
            iSegBoxDragType = 6
            ' In the same mode, corners are reduced to top or bottom resizes with no horizontal
            ' part.
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeNS
                iSegBoxDragType = 4
            End If
        ElseIf (iSegBoxDragType <> 7) And (myX <= RS.Left + iSegBoxCursorRange) And (myY >= RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNESW
            iSegBoxDragType = 7
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeNS
                iSegBoxDragType = 5
            End If
        ElseIf (iSegBoxDragType <> 8) And (myX >= RS.Left + RS.Width - iSegBoxCursorRange) And (myY <= RS.Top + iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNESW
            iSegBoxDragType = 8
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeNS
                iSegBoxDragType = 4
            End If
        ElseIf (iSegBoxDragType <> 9) And (myX >= RS.Left + RS.Width - iSegBoxCursorRange) And (myY >= RS.Top + RS.Height - iSegBoxCursorRange) Then
            PictureBoxGelMain.Cursor = Cursors.SizeNWSE
            iSegBoxDragType = 9
            If (iGelScanMode = 1) And (iGelLaneWidthMode = 2) Then 'Special cursor rule for horizontal scan with equal lane widths
                PictureBoxGelMain.Cursor = Cursors.SizeNS
                iSegBoxDragType = 5
            End If
        End If
        Exit Sub
ErrHandler:
        cLocation = "formGel: SetSegBoxDragType"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Applies the cursor movement since the last applied step to the selected box, or to all boxes
    ''' when iGelDrawMethod is 2. With method 2, a resize is dropped entirely when TestCloneSizes
    ''' returns False.
    ''' </summary>
    Private Sub DragSegBox(ByVal myIndex As Integer)
        On Error GoTo ErrHandler 'Activate error handler
        Dim dX As Integer 'Horizontal distance cursor has moved
        Dim dY As Integer 'Vertical distance cursor has moved
        Dim j As Integer
        Dim k As Integer
        Dim bDrawFlag As Boolean 'Set to True if redrawing the box & updating text is necesssary
        Dim bUpdateTextFlag As Boolean
        ' imVXTemp and imVYTemp advance only when a step is applied. A rejected step therefore
        ' keeps growing until it becomes valid. Example: left edge at 2 and the cursor moves 5
        ' left, so 2-5 <0 is refused and the box waits until the cursor comes back.
        dX = imVX - imVXTemp 'iMove x from current location
        dY = imVY - imVYTemp 'iMove y from current location
        bDrawFlag = False
        bUpdateTextFlag = False
        If (iGelProgressFlag <> 0) Then Exit Sub
        ' With no drag type and the cursor inside the image, a redraw is still requested.
        If (iSegBoxDragType = 0) And (imVX >= 0) And (imVX <= iImageWidth - 1) And (imVY >= 0) And (imVY <= iImageHeight - 1) Then
            bDrawFlag = True
        End If
        If (iSegBoxDragType = 1) Then 'Move Entire Box
            ' The image bounds are tested only against the selected box, and the same dX is then
            ' used for every box under method 2.
            If (dX <> 0) And (iGelBoxLeft(iSegBoxIndex) + dX >= 0) And (iGelBoxRight(iSegBoxIndex) + dX <= iImageWidth - 1) Then
                imVXTemp = imVX 'Set last horizontal location counter to current x location
                bDrawFlag = True
                If (iGelDrawMethod = 1) Then
                    iGelBoxLeft(iSegBoxIndex) = iGelBoxLeft(iSegBoxIndex) + dX
                    iGelBoxRight(iSegBoxIndex) = iGelBoxRight(iSegBoxIndex) + dX
                End If
                ' Under method 2 all lanes shift together, so their relative spacing is kept.
                If (iGelDrawMethod = 2) Then
                    For j = 1 To iGelNum
                        iGelBoxLeft(j) = iGelBoxLeft(j) + dX
                        iGelBoxRight(j) = iGelBoxRight(j) + dX
                    Next j
                End If
            End If
            If (dY <> 0) And (iGelBoxTop(iSegBoxIndex) + dY >= 0) And (iGelBoxBottom(iSegBoxIndex) + dY <= iImageHeight - 1) Then
                imVYTemp = imVY 'Set last vertical location counter to current y location
                bDrawFlag = True
                If (iGelDrawMethod = 1) Then
                    iGelBoxTop(iSegBoxIndex) = iGelBoxTop(iSegBoxIndex) + dY
                    iGelBoxBottom(iSegBoxIndex) = iGelBoxBottom(iSegBoxIndex) + dY
                End If
                If (iGelDrawMethod = 2) Then
                    For k = 1 To iGelNum
                        iGelBoxTop(k) = iGelBoxTop(k) + dY
                        iGelBoxBottom(k) = iGelBoxBottom(k) + dY
                    Next k
                End If
            End If
        End If
        'Make sure ALL of the segboxes resize no matter what box the cursor initiates the drag from
        If (iSegBoxDragType >= 2) And (iGelDrawMethod = 2) And (TestCloneSizes(dX, dY) = False) Then Exit Sub
        ' Width must stay at least 1 pixel. Example: left 10 and right 20 allow dX up to +9
        ' (20-10-9=1), giving left 19; dX=+10 is refused.
        If (dX <> 0) And ((iSegBoxDragType = 2) Or (iSegBoxDragType = 6) Or (iSegBoxDragType = 7)) And _
           (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex) - dX >= 1) And (iGelBoxLeft(iSegBoxIndex) + dX >= 0) Then 'Resize box on left (west) side
            imVXTemp = imVX 'Set last horizontal location counter to current x location
            bDrawFlag = True
            If (iGelDrawMethod = 1) Then iGelBoxLeft(iSegBoxIndex) = iGelBoxLeft(iSegBoxIndex) + dX
            If (iGelDrawMethod = 2) Then
                For j = 1 To iGelNum
                    iGelBoxLeft(j) = iGelBoxLeft(j) + dX
                Next j
            End If
        End If
        If (dX <> 0) And ((iSegBoxDragType = 3) Or (iSegBoxDragType = 8) Or (iSegBoxDragType = 9)) And _
           (iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex) + dX >= 1) And (iGelBoxRight(iSegBoxIndex) + dX <= iImageWidth - 1) Then 'Resize box on right (east) side
            imVXTemp = imVX 'Set last horizontal location counter to current x location
            bDrawFlag = True
            If (iGelDrawMethod = 1) Then iGelBoxRight(iSegBoxIndex) = iGelBoxRight(iSegBoxIndex) + dX
            If (iGelDrawMethod = 2) Then
                For j = 1 To iGelNum
                    iGelBoxRight(j) = iGelBoxRight(j) + dX
                Next j
            End If
        End If
        ' Corner types fall into both a horizontal and a vertical block, so a diagonal drag
        ' updates both axes in one call.
        If (dY <> 0) And ((iSegBoxDragType = 4) Or (iSegBoxDragType = 6) Or (iSegBoxDragType = 8)) And _
           (iGelBoxBottom(iSegBoxIndex) - iGelBoxTop(iSegBoxIndex) - dY >= 1) And (iGelBoxTop(iSegBoxIndex) + dY >= 0) Then 'Resize box on top (north) side
            imVYTemp = imVY 'Set last vertical location counter to current y location
            bDrawFlag = True
            If (iGelDrawMethod = 1) Then iGelBoxTop(iSegBoxIndex) = iGelBoxTop(iSegBoxIndex) + dY
            If (iGelDrawMethod = 2) Then
                For j = 1 To iGelNum
                    iGelBoxTop(j) = iGelBoxTop(j) + dY
                Next j
            End If
        End If
        If (dY <> 0) And ((iSegBoxDragType = 5) Or (iSegBoxDragType = 7) Or (iSegBoxDragType = 9)) And _
           (iGelBoxBottom(iSegBoxIndex) - iGelBoxTop(iSegBoxIndex) + dY >= 1) And (iGelBoxBottom(iSegBoxIndex) + dY <= iImageHeight - 1) Then 'Resize box on bottom (south) side
            imVYTemp = imVY 'Set last vertical location counter to current y location
            bDrawFlag = True
            If (iGelDrawMethod = 1) Then iGelBoxBottom(iSegBoxIndex) = iGelBoxBottom(iSegBoxIndex) + dY
            If (iGelDrawMethod = 2) Then
                For j = 1 To iGelNum
                    iGelBoxBottom(j) = iGelBoxBottom(j) + dY
                Next j
            End If
        End If
        ' Method 1 redraws only the dragged box. Method 2 redraws every box because all of them
        ' may have changed.
        If (bDrawFlag = True) Then
            If (iGelDrawMethod = 1) Then DrawSegBox(iSegBoxIndex)
            If (iGelDrawMethod = 2) Then DrawSegBoxAll()
        End If
        Exit Sub
ErrHandler:
        cLocation = "formGel: DragSegBox"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' The arrays are one-based; index 0 is never filled here. Create and Delete both loop to
    ''' iGelNum, so iGelNum must not change between them or shapes are left behind or missed.
    ''' </summary>
    Private Sub CreateYPositionLinesAll()
        'Creates LineShape objects that indicate the vertical position of the bands on the segments on the gel
        'These lines will cover the entire image in Horizontal scan mode, half the image in Vertical scan mode
        On Error GoTo ErrHandler 'Activate error handler
        Dim i As Integer
        If (iGelNum = 0) Then Exit Sub
        For i = 1 To iGelNum
            LineShapeSegBox(i) = New LineShape
            LineShapeSegBox(i).Visible = False 'Make invisible
            LineShapeSegBox(i).BorderColor = formMain.myQBColor(iGelBoxColor)
            LineShapeSegBox(i).BorderStyle = Drawing2D.DashStyle.Dash
            LineShapeSegBox(i).Enabled = False 'Must make FALSE to make invisible
            ' The line is drawn only once it is attached to the container.
            LineShapeSegBox(i).Parent = ShapeContainerSegBox
        Next i
        Exit Sub
ErrHandler:
        cLocation = "formGel: CreateYPositionLinesAll"
        GeneralErrorHandler()
    End Sub
    Private Sub DeleteYPositionLinesAll()
        'Deletes LineShape objects that indicate the vertical position of the bands on the segments on the gel
        On Error GoTo ErrHandler 'Activate error handler
        Dim i As Integer
        If iGelNum = 0 Then Exit Sub
        For i = 1 To iGelNum
            ' Removing from the container stops the drawing, and clearing the slot leaves Nothing
            ' so no stale shape is reused.
            ShapeContainerSegBox.Shapes.Remove(LineShapeSegBox(i))
            Array.Clear(LineShapeSegBox, i, 1)
        Next i
        Exit Sub
ErrHandler:
        cLocation = "formGel: DeleteYPositionLinesAll"
        GeneralErrorHandler()
    End Sub
    Private Sub CreateDensityBottomRectangles()
        'Creates RectangleShapes arrayed along left side of the Density PictureBox to indicate lane 1-D quantitation
        On Error GoTo ErrHandler 'Activate error handler
        Dim i As Integer
        If (iGelNum = 0) Then Exit Sub
        For i = 1 To iGelNum
            RectangleShapeDensityBottom(i) = New RectangleShape
            RectangleShapeDensityBottom(i).Visible = False 'Make invisible
            RectangleShapeDensityBottom(i).BorderColor = formMain.myQBColor(iGelBoxColor)
            RectangleShapeDensityBottom(i).BorderStyle = Drawing2D.DashStyle.Solid
            RectangleShapeDensityBottom(i).Enabled = False 'Must make FALSE to make invisible
            RectangleShapeDensityBottom(i).Parent = ShapeContainerDensityBottom
        Next i
        Exit Sub
ErrHandler:
        cLocation = "formGel: CreateDensityBottomRectangles"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Removes only the one rectangle at myIndex; the other lanes keep theirs.
    ''' </summary>
    Private Sub DeleteDensityBottomRectangles(ByVal myIndex As Integer)
        'Deletes RectangleShapes arrayed along left side of the Density PictureBox to indicate lane 1-D quantitation
        On Error GoTo ErrHandler 'Activate error handler
        If iGelNum = 0 Then Exit Sub
        ShapeContainerDensityBottom.Shapes.Remove(RectangleShapeDensityBottom(myIndex))
        Array.Clear(RectangleShapeDensityBottom, myIndex, 1)
        Exit Sub
ErrHandler:
        cLocation = "formGel: DeleteDensityBottomRectangles"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Builds every density overlay for one lane at myIndex, all hidden. They are shown later by
    ''' other code.
    ''' </summary>
    Private Sub CreateDensityShapes(ByVal myIndex As Integer)
        'Creates density shapes and labels to allow display of gel band quantitation and sizing
        On Error GoTo ErrHandler 'Activate error handler
        LineShapeDensityBaseline(myIndex) = New LineShape
        LineShapeDensityBaseline(myIndex).Visible = False 'Make invisible
        LineShapeDensityBaseline(myIndex).BorderStyle = Drawing2D.DashStyle.Solid
        LineShapeDensityBaseline(myIndex).Enabled = False 'Must make FALSE to make invisible
        LineShapeDensityBaseline(myIndex).Parent = ShapeContainerDensity
        LineShapeDensityDragVertical1(myIndex) = New LineShape
        LineShapeDensityDragVertical1(myIndex).Visible = False 'Make invisible
        LineShapeDensityDragVertical1(myIndex).BorderColor = Color.LightGray
        LineShapeDensityDragVertical1(myIndex).BorderStyle = Drawing2D.DashStyle.Dash
        LineShapeDensityDragVertical1(myIndex).Enabled = False 'Must make FALSE to make invisible
        LineShapeDensityDragVertical1(myIndex).Parent = ShapeContainerDensity
        LineShapeDensityDragVertical2(myIndex) = New LineShape
        LineShapeDensityDragVertical2(myIndex).Visible = False 'Make invisible
        LineShapeDensityDragVertical2(myIndex).BorderColor = Color.LightGray
        LineShapeDensityDragVertical2(myIndex).BorderStyle = Drawing2D.DashStyle.Dash
        LineShapeDensityDragVertical2(myIndex).Enabled = False 'Must make FALSE to make invisible
        LineShapeDensityDragVertical2(myIndex).Parent = ShapeContainerDensity
        RectangleShapeDensityDragBox1(myIndex) = New RectangleShape
        RectangleShapeDensityDragBox1(myIndex).Visible = False 'Make invisible
        ' Size, font and back colour are copied from the template controls, so changing the
        ' template changes every lane created after that.
        RectangleShapeDensityDragBox1(myIndex).Size = ArrayRectangleShapeDensityDragBox1.Size
        RectangleShapeDensityDragBox1(myIndex).BorderStyle = Drawing2D.DashStyle.Solid 'Solid line
        RectangleShapeDensityDragBox1(myIndex).FillStyle = FillStyle.Solid 'Solid fill color
        RectangleShapeDensityDragBox1(myIndex).Enabled = False 'Must make FALSE to make invisible
        RectangleShapeDensityDragBox1(myIndex).Parent = ShapeContainerDensity
        RectangleShapeDensityDragBox2(myIndex) = New RectangleShape
        RectangleShapeDensityDragBox2(myIndex).Visible = False 'Make invisible
        RectangleShapeDensityDragBox2(myIndex).Size = ArrayRectangleShapeDensityDragBox2.Size
        RectangleShapeDensityDragBox2(myIndex).BorderStyle = Drawing2D.DashStyle.Solid 'Solid line
        RectangleShapeDensityDragBox2(myIndex).FillStyle = FillStyle.Solid 'Solid fill color
        RectangleShapeDensityDragBox2(myIndex).Enabled = False 'Must make FALSE to make invisible
        RectangleShapeDensityDragBox2(myIndex).Parent = ShapeContainerDensity
        LabelDensityPeakName(myIndex) = New Label
        LabelDensityPeakName(myIndex).Visible = False 'Make non-visible
        LabelDensityPeakName(myIndex).AutoSize = True
        LabelDensityPeakName(myIndex).Font = ArrayLabelDensityPeakName.Font
        LabelDensityPeakName(myIndex).BackColor = ArrayLabelDensityPeakName.BackColor
        ' Labels sit on picture boxes, not on a shape container, so they are hidden with Visible
        ' alone.
        LabelDensityPeakName(myIndex).Parent = PictureBoxDensityPeakLabels
        LabelDensityPeakArea(myIndex) = New Label
        LabelDensityPeakArea(myIndex).Visible = False 'Make non-visible
        LabelDensityPeakArea(myIndex).AutoSize = True
        LabelDensityPeakArea(myIndex).Font = ArrayLabelDensityPeakArea.Font
        LabelDensityPeakArea(myIndex).BackColor = ArrayLabelDensityPeakArea.BackColor
        LabelDensityPeakArea(myIndex).Parent = PictureBoxDensityAreaLabels
        'Add Side shapes for 1-D Densitometry plot
        RectangleShapeDensitySide(myIndex) = New RectangleShape
        RectangleShapeDensitySide(myIndex).Visible = False 'Make invisible
        RectangleShapeDensitySide(myIndex).BorderStyle = Drawing2D.DashStyle.Solid
        RectangleShapeDensitySide(myIndex).Enabled = False 'Must make FALSE to make invisible
        RectangleShapeDensitySide(myIndex).Parent = ShapeContainerDensitySide
        LabelDensitySide(myIndex) = New Label
        LabelDensitySide(myIndex).Visible = False 'Make non-visible
        LabelDensitySide(myIndex).AutoSize = True
        LabelDensitySide(myIndex).Font = ArrayLabelDensitySide.Font
        LabelDensitySide(myIndex).BackColor = ArrayLabelDensitySide.BackColor
        LabelDensitySide(myIndex).Parent = PictureBoxDensitySide
        Exit Sub
ErrHandler:
        cLocation = "formGel: CreateDensityMainShapes"
        GeneralErrorHandler()
    End Sub

End Class
