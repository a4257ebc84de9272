' Handles keyboard input for the gel image form: Escape and Enter keys either end a measuring mode
' or signal a waiting step through shared flags, and arrow keys nudge the image cursor while a
' drag is in progress. Each move updates the shared cursor position imVX/imVY within the image
' bounds and then redraws whatever is being dragged, which is a segment box and its cloned lanes
' or grid, the distance line, or the background rectangle. Errors are routed to the shared general
' error handler with this location recorded.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: busy and skip checks, Escape/Enter mode handling, then three
    ''' arrow-key blocks for box dragging, distance measuring and background selection. Plain arrows
    ''' move one pixel and Ctrl+arrows move ten.
    ''' </summary>
    Private Sub formGel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any runtime error jumps to the handler at the end, which records this method's name
        ' before calling the general handler.
        On Error GoTo ErrorHandler
        ' Keys are ignored while the form shows the wait cursor.
        If Me.Cursor Is Cursors.WaitCursor = True Then Exit Sub
        If bSkipMove = True Then
            Exit Sub
        End If
        ' Escape while measuring distance calls the distance tool's menu handler and stops, so no
        ' arrow handling follows.
        If bDistanceMeasureFlag = True And e.KeyCode = Keys.Escape = True Then
            mnuGelDistanceMeasuringTool_Click(Nothing, System.EventArgs.Empty)
            Exit Sub
        End If
        ' In background-correction mode 6, both Escape and Enter set iKKFlag to 1 while a
        ' background box is being set.
        If iGelBackCorrection = 6 And bSetBackgroundFlag = True And (e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter) Then
            iKKFlag = 1
            Exit Sub
        End If
        ' At progress stage 20, Escape stores the Escape key code in iKKFlag, which keeps it apart
        ' from the value 1 that Enter stores below.
        If iGelProgressFlag = 20 And e.KeyCode = Keys.Escape = True Then
            iKKFlag = Keys.Escape
            Exit Sub
        End If
        If iGelProgressFlag = 20 And e.KeyCode = Keys.Enter = True Then
            iKKFlag = 1
            Exit Sub
        End If
        ' Escape during a calibration curve step clears the curve flag, shows the results and
        ' redraws, but it does not exit, so the arrow handling below still runs.
        If iGelProgressFlag = 30 And (iGelCalibrationCurveFlag = 1 Or iGelCalibrationCurveFlag = 2) And e.KeyCode = Keys.Escape = True Then
            iGelCalibrationCurveFlag = 0
            ShowResultsMessage()
            PBDrawMain()
        End If
        ' These offsets stay zero unless an arrow key matches, and a zero pair means nothing
        ' moves.
        Dim iKeyX As Integer = 0
        Dim iKeyY As Integer = 0
        If iGelProgressFlag = 0 And bDragMouseDown = True Then
            If e.Control = False And e.KeyCode = Keys.Left = True Then iKeyX = -1
            If e.Control = True And e.KeyCode = Keys.Left = True Then iKeyX = -10
            If e.Control = False And e.KeyCode = Keys.Right = True Then iKeyX = 1
            If e.Control = True And e.KeyCode = Keys.Right = True Then iKeyX = 10
            If e.Control = False And e.KeyCode = Keys.Up = True Then iKeyY = -1
            If e.Control = True And e.KeyCode = Keys.Up = True Then iKeyY = -10
            If e.Control = False And e.KeyCode = Keys.Down = True Then iKeyY = 1
            If e.Control = True And e.KeyCode = Keys.Down = True Then iKeyY = 10
            ' Drag types 2 and 3 allow only horizontal movement, and drag types 4 and 5 allow only
            ' vertical movement.
            If iSegBoxDragType = 2 Or iSegBoxDragType = 3 Then
                iKeyY = 0
            End If
            If iSegBoxDragType = 4 Or iSegBoxDragType = 5 Then
                iKeyX = 0
            End If
            ' A step that would leave the image is dropped, not clamped: with imVX = 5, Ctrl+Left
            ' gives -5, so the cursor stays where it is.
            If (iKeyX <> 0 Or iKeyY <> 0) And imVX + iKeyX >= 0 And imVX + iKeyX <= iImageWidth - 1 And imVY + iKeyY >= 0 And imVY + iKeyY <= iImageHeight - 1 Then
                ' This marks the current move as coming from the keyboard rather than the mouse.
                bSegBoxKeyDownFlag = True
                imVX = imVX + iKeyX
                imVY = imVY + iKeyY
                If bSkipMove = False Then
                    IMMoveWithCrosshair()
                End If
                ' When drawing a new box (drag type 0), imVXTemp/imVYTemp hold the anchor corner,
                ' and the edges are ordered so that left <= right and top <= bottom. For example,
                ' anchor X 100 and cursor X 80 give left 80 and right 100.
                If bSegBoxMouseDown = True And iSegBoxDragType = 0 Then
                    If imVX - imVXTemp >= 0 Then
                        iGelBoxLeft(iSegBoxIndex) = imVXTemp
                        iGelBoxRight(iSegBoxIndex) = imVX
                    ElseIf imVX - imVXTemp < 0 Then
                        iGelBoxLeft(iSegBoxIndex) = imVX
                        iGelBoxRight(iSegBoxIndex) = imVXTemp
                    End If
                    If imVY - imVYTemp >= 0 Then
                        iGelBoxTop(iSegBoxIndex) = imVYTemp
                        iGelBoxBottom(iSegBoxIndex) = imVY
                    ElseIf imVY - imVYTemp < 0 Then
                        iGelBoxTop(iSegBoxIndex) = imVY
                        iGelBoxBottom(iSegBoxIndex) = imVYTemp
                    End If
                    Dim i, j As Integer
                    Dim iRow, iCol, k, l As Integer
                    ' In lane mode the edited box is copied across the lanes. Lane i is shifted by
                    ' (i - 1) * iGelCloneLaneHoriz, so with a spacing of 50, lane 3 starts 100
                    ' pixels to the right.
                    If iGelDrawMethod = 2 And iGelScanMode = 1 Then
                        For i = 1 To iGelNum
                            iGelBoxLeft(i) = iGelBoxLeft(iSegBoxIndex) + (i - 1) * iGelCloneLaneHoriz
                            iGelBoxTop(i) = iGelBoxTop(iSegBoxIndex)
                            iGelBoxRight(i) = iGelBoxRight(iSegBoxIndex) + (i - 1) * iGelCloneLaneHoriz
                            iGelBoxBottom(i) = iGelBoxBottom(iSegBoxIndex)
                        Next i
                    End If
                    ' In segment-grid mode the boxes are numbered row by row, i = iCol + (iRow -
                    ' 1) * column count. With 3 columns, row 2 column 1 is box 4, shifted one
                    ' vertical step down.
                    If iGelDrawMethod = 2 And iGelScanMode = 2 Then
                        For iRow = 1 To iGelCloneSegRowNumber
                            For iCol = 1 To iGelCloneSegColNumber
                                i = iCol + (iRow - 1) * iGelCloneSegColNumber
                                iGelBoxLeft(i) = iGelBoxLeft(iSegBoxIndex) + (iCol - 1) * iGelCloneSegHoriz
                                iGelBoxTop(i) = iGelBoxTop(iSegBoxIndex) + (iRow - 1) * iGelCloneSegVert
                                iGelBoxRight(i) = iGelBoxRight(iSegBoxIndex) + (iCol - 1) * iGelCloneSegHoriz
                                iGelBoxBottom(i) = iGelBoxBottom(iSegBoxIndex) + (iRow - 1) * iGelCloneSegVert
                            Next iCol
                        Next iRow
                    End If
                    ' Dot-grid mode uses the same row-major numbering and offsets, but with the
                    ' dot grid's own counts and spacing.
                    If iGelDrawMethod = 2 And iGelScanMode = 3 Then
                        For k = 1 To iGelCloneDotRowNumber
                            For l = 1 To iGelCloneDotColNumber
                                j = l + (k - 1) * iGelCloneDotColNumber
                                iGelBoxLeft(j) = iGelBoxLeft(iSegBoxIndex) + (l - 1) * iGelCloneDotHoriz
                                iGelBoxTop(j) = iGelBoxTop(iSegBoxIndex) + (k - 1) * iGelCloneDotVert
                                iGelBoxRight(j) = iGelBoxRight(iSegBoxIndex) + (l - 1) * iGelCloneDotHoriz
                                iGelBoxBottom(j) = iGelBoxBottom(iSegBoxIndex) + (k - 1) * iGelCloneDotVert
                            Next l
                        Next k
                    End If
                End If
                ' The box redraw runs only when boxes exist and one is selected.
                If iGelNum > 0 And iSegBoxIndex > 0 Then
                    DragSegBox(iSegBoxIndex)
                End If
            End If
        End If
        ' Distance measuring repeats the arrow stepping and bounds check without any axis lock,
        ' then shows and redraws the measuring line while the mouse button is held.
        If bDistanceMeasureFlag = True And bDragMouseDown = True Then
            If e.Control = False And e.KeyCode = Keys.Left = True Then iKeyX = -1
            If e.Control = True And e.KeyCode = Keys.Left = True Then iKeyX = -10
            If e.Control = False And e.KeyCode = Keys.Right = True Then iKeyX = 1
            If e.Control = True And e.KeyCode = Keys.Right = True Then iKeyX = 10
            If e.Control = False And e.KeyCode = Keys.Up = True Then iKeyY = -1
            If e.Control = True And e.KeyCode = Keys.Up = True Then iKeyY = -10
            If e.Control = False And e.KeyCode = Keys.Down = True Then iKeyY = 1
            If e.Control = True And e.KeyCode = Keys.Down = True Then iKeyY = 10
            If (iKeyX <> 0 Or iKeyY <> 0) And imVX + iKeyX >= 0 And imVX + iKeyX <= iImageWidth - 1 And imVY + iKeyY >= 0 And imVY + iKeyY <= iImageHeight - 1 Then
                bSegBoxKeyDownFlag = True
                imVX = imVX + iKeyX
                imVY = imVY + iKeyY
                If bSkipMove = False Then
                    IMMoveWithCrosshair()
                End If
                If bSegBoxMouseDown = True Then
                    If LineShapeDistance.Visible = False Then
                        LineShapeDistance.Visible = True
                        LineShapeDistance.BringToFront()
                    End If
                    DrawDistanceLine()
                End If
            End If
        End If
        ' In background selection, the cursor sets the rectangle's right and bottom edges. The
        ' rectangle is made visible and brought to the front before it is redrawn.
        If bSetBackgroundFlag = True And bDragMouseDown = True Then
            If e.Control = False And e.KeyCode = Keys.Left = True Then iKeyX = -1
            If e.Control = True And e.KeyCode = Keys.Left = True Then iKeyX = -10
            If e.Control = False And e.KeyCode = Keys.Right = True Then iKeyX = 1
            If e.Control = True And e.KeyCode = Keys.Right = True Then iKeyX = 10
            If e.Control = False And e.KeyCode = Keys.Up = True Then iKeyY = -1
            If e.Control = True And e.KeyCode = Keys.Up = True Then iKeyY = -10
            If e.Control = False And e.KeyCode = Keys.Down = True Then iKeyY = 1
            If e.Control = True And e.KeyCode = Keys.Down = True Then iKeyY = 10
            If (iKeyX <> 0 Or iKeyY <> 0) And imVX + iKeyX >= 0 And imVX + iKeyX <= iImageWidth - 1 And imVY + iKeyY >= 0 And imVY + iKeyY <= iImageHeight - 1 Then
                bSegBoxKeyDownFlag = True
                imVX = imVX + iKeyX
                imVY = imVY + iKeyY
                If bSkipMove = False Then
                    IMMoveWithCrosshair()
                End If
                If bSegBoxMouseDown = True Then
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
        ' This exit keeps normal execution from falling into the error handler.
        Exit Sub
ErrorHandler:
        cLocation = "formGel: formGel_KeyDown"
        GeneralErrorHandler()
    End Sub

End Class
