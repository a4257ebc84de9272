' Handles the segment-value dialog and mouse editing of peak baselines on the density plot.
' EditSegmentValues passes a row to formGelMessages through shared fields, shows it modally and,
' unless it is cancelled, reselects the grid row and redraws the segment boxes. On the density
' plot, a press picks a baseline end or side-box edge and stores it in cDensityDragVar as the peak
' index followed by "1" or "2". Left-button moves then slide that end between its neighbours, and
' mouse-up restores every peak's colours and clears the selection. While bDensityResolveFlag is
' set, the main box's press and move, and the release on either box, go to the DSDensityResolve
' routines instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class formGel
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the row is in 1..iGelNum and the progress state is 0, or 30 with
    ''' sequence mode 1. Data reaches the dialog only through cMessagePage and the iMessageSendFlag
    ''' fields, and comes back in iMessageReturnFlag1, where 0 means cancelled.
    ''' </summary>
    Private Sub EditSegmentValues(ByVal myIntegerRow As Integer, ByVal myIntegerColumn As Integer)

        'edits values for each segment
        On Error GoTo ErrorHandler

        If iGelProgressFlag = 0 Then 'all others
            If myIntegerRow > 0 And myIntegerRow <= iGelNum Then
                Dim iSegBoxFlag As Integer
                ' The box index is saved before the modal dialog runs, and that index, not the
                ' row, is what gets reselected and redrawn afterwards.
                iSegBoxFlag = iSegBoxIndex

                ' For any iGelDrawMethod other than 1 or 2, the panel keeps whatever size it last
                ' had.
                If iGelDrawMethod = 1 Then 'identify: draw one only
                    formGelMessages.PanelGelEditSegValues.Size = New Size(204, 240)
                End If
                If iGelDrawMethod = 2 Then 'identify: draw all
                    formGelMessages.PanelGelEditSegValues.Size = New Size(204, 292)
                End If

                ' Sizes the dialog to wrap the panel: a 204-wide panel gives a width of 204 +
                ' iClientFixedSingleWidth + 4, and placing the panel at 3,3 leaves a small border
                ' around it.
                formGelMessages.Width = formGelMessages.PanelGelEditSegValues.Width + iClientFixedSingleWidth + 4
                formGelMessages.Height = formGelMessages.PanelGelEditSegValues.Height + iClientFixedSingleHeight + 4

                formGelMessages.PanelGelEditSegValues.Left = 3
                formGelMessages.PanelGelEditSegValues.Top = 3

                cMessagePage = "GelEditSegValues"
                iMessageSendFlag1 = myIntegerRow
                iMessageSendFlag2 = myIntegerColumn

                ' ShowDialog blocks until the dialog closes; DoEvents then lets pending window
                ' messages run before the grid and boxes are redrawn.
                formGelMessages.ShowDialog()
                formGelMessages.Dispose()
                System.Windows.Forms.Application.DoEvents()

                If iMessageReturnFlag1 = 0 Then Exit Sub 'handle cancel
                SelectSetupGridRow(iSegBoxFlag)
                If iGelDrawMethod = 1 Then DrawSegBox(iSegBoxFlag)
                If iGelDrawMethod = 2 Then DrawSegBoxAll()
            End If
        End If

        ' In the extract step the dialog gets only the row and a shorter panel 107 high, and the
        ' row itself is the box that is reselected and redrawn; iMessageSendFlag2 is not written
        ' here.
        If iGelProgressFlag = 30 And iGelSequenceMode = 1 Then 'extract
            If myIntegerRow > 0 And myIntegerRow <= iGelNum Then
                Dim iSegBoxFlag As Integer
                iSegBoxFlag = myIntegerRow

                formGelMessages.PanelGelEditSegValues.Size = New Size(204, 107)

                formGelMessages.Width = formGelMessages.PanelGelEditSegValues.Width + iClientFixedSingleWidth + 4
                formGelMessages.Height = formGelMessages.PanelGelEditSegValues.Height + iClientFixedSingleHeight + 4

                formGelMessages.PanelGelEditSegValues.Left = 3
                formGelMessages.PanelGelEditSegValues.Top = 3

                cMessagePage = "GelEditSegValues"
                iMessageSendFlag1 = myIntegerRow

                formGelMessages.ShowDialog()
                formGelMessages.Dispose()
                System.Windows.Forms.Application.DoEvents()

                If iMessageReturnFlag1 = 0 Then Exit Sub
                SelectSetupGridRow(iSegBoxFlag)
                If iGelDrawMethod = 1 Then DrawSegBox(iSegBoxFlag)
                If iGelDrawMethod = 2 Then DrawSegBoxAll()
            End If
        End If

        Exit Sub


ErrorHandler:
        ' Records where the error happened so GeneralErrorHandler can report it.
        cLocation = "formGel: EditSegmentValues"
        GeneralErrorHandler()
        Exit Sub
    End Sub
    Private Sub PictureBoxDensityMain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxDensityMain.MouseDown

        On Error GoTo ErrorHandler

        Dim i, j As Integer

        Dim myLngColor As Color

        Dim iBaselineCompareX As Integer
        Dim iBaselineCompareY As Integer

        ' While the quantify button shows the continue image, presses on the plot are ignored; the
        ' other plot handlers use the same test.
        If ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then Exit Sub

        ' Only none, left and right are mapped, so any other button leaves iMouseButton at its
        ' previous value.
        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        If bDensityResolveFlag Then
            ' A press on a Gaussian peak box (disabled) is taken where it was made.
            e = MouseEventWhereMade(PictureBoxDensityMain, e)
            DSDensityResolveMouseDown(e.X, e.Y, iMouseButton)
            Exit Sub
        End If

        myLngColor = formMain.myQBColor(iGelProfileColor3)

        ' In click-capture mode a left press turns flag 1 into 2 and a right press into 3, and the
        ' point is kept in iTXA/iTYA; no drag starts.
        If iDensityClickFlag = 1 Then
            If iMouseButton = 1 Then iDensityClickFlag = 2
            If iMouseButton = 2 Then iDensityClickFlag = 3
            iTXA = e.X
            iTYA = e.Y
            Exit Sub
        End If

        cDensityDragVar = ""

        ' Each endpoint is a hit if it lies within 5 px on both axes, and each hit shrinks the
        ' limits to its own distance. A later endpoint must then be at least as close on both
        ' axes: after a hit at dx 3, dy 4, one at dx 2, dy 5 is rejected.
        iBaselineCompareX = 5
        iBaselineCompareY = 5
        For i = 1 To iPeakCount
            ' A start point is taken only from a click at or right of it, and an end point only
            ' from one at or left of it, so the grab is on the line's own side.
            If Math.Abs(e.X - LineShapeDensityBaseline(i).X1) <= iBaselineCompareX And Math.Abs(e.Y - LineShapeDensityBaseline(i).Y1) <= iBaselineCompareY And e.X >= LineShapeDensityBaseline(i).X1 Then
                iBaselineCompareX = Math.Abs(e.X - LineShapeDensityBaseline(i).X1)
                iBaselineCompareY = Math.Abs(e.Y - LineShapeDensityBaseline(i).Y1)
                ' The drag code is the peak index followed by the end digit, so the end of peak 12
                ' is "122".
                cDensityDragVar = Trim(CStr(i)) & "1"
            End If
            If Math.Abs(e.X - LineShapeDensityBaseline(i).X2) <= iBaselineCompareX And Math.Abs(e.Y - LineShapeDensityBaseline(i).Y2) <= iBaselineCompareY And e.X <= LineShapeDensityBaseline(i).X2 Then
                iBaselineCompareX = Math.Abs(e.X - LineShapeDensityBaseline(i).X2)
                iBaselineCompareY = Math.Abs(e.Y - LineShapeDensityBaseline(i).Y2)
                cDensityDragVar = Trim(CStr(i)) & "2"
            End If
        Next i

        If cDensityDragVar <> "" Then

            ' Dropping the last character gives the peak index back, so "122" gives 12.
            j = myCInt(VB.Left(cDensityDragVar, Len(cDensityDragVar) - 1))

            ' The picked peak is drawn in iGelProfileColor3 with dark-gray guide lines until
            ' MouseUp restores its colours.
            LineShapeDensityBaseline(j).BorderColor = myLngColor

            RectangleShapeDensityDragBox1(j).BorderColor = myLngColor
            RectangleShapeDensityDragBox2(j).BorderColor = myLngColor
            RectangleShapeDensityDragBox1(j).FillColor = myLngColor
            RectangleShapeDensityDragBox2(j).FillColor = myLngColor

            LineShapeDensityDragVertical1(j).BorderColor = Color.DarkGray
            LineShapeDensityDragVertical2(j).BorderColor = Color.DarkGray

            RectangleShapeDensitySide(j).BorderColor = myLngColor

            LabelDensityPeakName(j).ForeColor = myLngColor

            LabelDensityPeakArea(j).ForeColor = myLngColor

            LabelDensitySide(j).ForeColor = myLngColor

        End If

        Exit Sub


ErrorHandler:
        cLocation = "formGel: PictureBoxDensityMain_MouseDown"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    Private Sub PictureBoxDensityMain_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxDensityMain.MouseMove

        'adjusts movement

        On Error GoTo ErrorHandler

        Dim i As Integer

        ' And binds before Or, so this runs only when a drag is active or resolve mode is on, and
        ' never while the continue image is shown.
        If cDensityDragVar = "" And bDensityResolveFlag = False Or ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        If bDensityResolveFlag Then
            DSDensityResolveMouseMove(e.X, e.Y, iMouseButton)
            Exit Sub
        End If

        ' Only a left-button move drags an endpoint; a right-button move changes nothing.
        If iMouseButton = 1 Then

            i = myCInt(VB.Left(cDensityDragVar, Len(cDensityDragVar) - 1))

            If VB.Right(cDensityDragVar, 1) = "1" Then
                If i = 1 Then
                    ' Pixel to data x is CInt((px - iDensityGraphMarginX) / iDensityGraphWidth *
                    ' sGelXdif + sGelXmin), so with margin 10, width 200, Xdif 100 and Xmin 0,
                    ' pixel 110 gives 50. The start must stay left of the end both in pixels and
                    ' after rounding, so the two ends never share a data x.
                    If e.X < LineShapeDensityBaseline(i).X2 And CInt((e.X - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) < CInt((LineShapeDensityBaseline(i).X2 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) Then
                        LineShapeDensityBaseline(i).X1 = e.X
                        LineShapeDensityBaseline(i).Y1 = e.Y
                        DSDensityLineAdjust(i)
                    End If
                End If
                If i <> 1 Then
                    ' For later peaks the start also may not pass left of the previous peak's end,
                    ' though it may sit exactly on it, so neighbouring baselines do not overlap.
                    If e.X >= LineShapeDensityBaseline(i - 1).X2 And CInt((e.X - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) < CInt((LineShapeDensityBaseline(i).X2 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) And e.X < LineShapeDensityBaseline(i).X2 Then
                        LineShapeDensityBaseline(i).X1 = e.X
                        LineShapeDensityBaseline(i).Y1 = e.Y
                        DSDensityLineAdjust(i)
                    End If
                End If
            End If

            ' The end point is the mirror case: it stays right of its own start and, except on the
            ' last peak, never passes the next peak's start.
            If VB.Right(cDensityDragVar, 1) = "2" Then
                If i = iPeakCount Then
                    If e.X > LineShapeDensityBaseline(i).X1 And CInt((e.X - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) > CInt((LineShapeDensityBaseline(i).X1 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) Then
                        LineShapeDensityBaseline(i).X2 = e.X
                        LineShapeDensityBaseline(i).Y2 = e.Y
                        DSDensityLineAdjust(i)
                    End If
                End If
                If i <> iPeakCount Then
                    If e.X > LineShapeDensityBaseline(i).X1 And CInt((e.X - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) > CInt((LineShapeDensityBaseline(i).X1 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin) And e.X <= LineShapeDensityBaseline(i + 1).X1 Then
                        LineShapeDensityBaseline(i).X2 = e.X
                        LineShapeDensityBaseline(i).Y2 = e.Y
                        DSDensityLineAdjust(i)
                    End If
                End If
            End If

            ' Shows both endpoints in data units, with y flipped because pixel rows grow downward.
            ' This runs on every left-button move, even when the move was rejected and the line
            ' stayed where it was.
            ButtonGelAnalyze.Text = "(" & Trim(CStr(CInt((LineShapeDensityBaseline(i).X1 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin))) & ", " & Trim(CStr(CInt((iDensityGraphHeight - (LineShapeDensityBaseline(i).Y1 - iDensityGraphMarginY)) / iDensityGraphHeight * sGelYdif + sGelYmin))) & ") - (" & Trim(CStr(CInt((LineShapeDensityBaseline(i).X2 - iDensityGraphMarginX) / iDensityGraphWidth * sGelXdif + sGelXmin))) & ", " & Trim(CStr(CInt((iDensityGraphHeight - (LineShapeDensityBaseline(i).Y2 - iDensityGraphMarginY)) / iDensityGraphHeight * sGelYdif + sGelYmin))) & ")"
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PictureBoxDensityMain_MouseMove"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Shared by both boxes; ends any drag by restoring every peak's colours, not just the picked
    ''' one.
    ''' </summary>
    Private Sub PictureBoxDensityMain_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxDensityMain.MouseUp, PictureBoxDensitySide.MouseUp
        On Error GoTo ErrorHandler

        Dim i As Integer

        Dim myLngColor As Color

        If cDensityDragVar = "" And bDensityResolveFlag = False Or ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then Exit Sub

        If bDensityResolveFlag Then
            DSDensityResolveMouseUp(e.X, e.Y, iMouseButton)
            Exit Sub
        End If

        For i = 1 To iPeakCount

            ' Odd peaks get iGelProfileColor and even peaks iGelProfileColor2, so adjacent peaks
            ' stay distinguishable; peak 3 gets the first colour.
            If i Mod 2 = 1 Then myLngColor = formMain.myQBColor(iGelProfileColor)
            If i Mod 2 = 0 Then myLngColor = formMain.myQBColor(iGelProfileColor2)

            LineShapeDensityBaseline(i).BorderColor = myLngColor

            RectangleShapeDensityDragBox1(i).BorderColor = myLngColor
            RectangleShapeDensityDragBox2(i).BorderColor = myLngColor
            RectangleShapeDensityDragBox1(i).FillColor = myLngColor
            RectangleShapeDensityDragBox2(i).FillColor = myLngColor

            LineShapeDensityDragVertical1(i).BorderColor = Color.LightGray
            LineShapeDensityDragVertical2(i).BorderColor = Color.LightGray

            RectangleShapeDensitySide(i).BorderColor = myLngColor

            LabelDensityPeakName(i).ForeColor = myLngColor
            LabelDensityPeakArea(i).ForeColor = myLngColor
            LabelDensitySide(i).ForeColor = myLngColor
        Next i

        ' With the drag code cleared, moves exit early until the next press picks a new endpoint.
        cDensityDragVar = ""

        ' The caption goes back to the lane name of the current segment box, replacing the
        ' coordinates shown while dragging.
        ButtonGelAnalyze.Text = "Lane:" & cSegName(iSegBoxIndex)

        Exit Sub


ErrorHandler:
        cLocation = "formGel: PictureBoxDensityMain_MouseUp"
        GeneralErrorHandler()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Picks the top or bottom edge of a peak's side rectangle. Unlike the main-box handler, it
    ''' neither checks bDensityResolveFlag nor sets iMouseButton.
    ''' </summary>
    Private Sub PictureBoxDensitySide_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxDensitySide.MouseDown
        On Error GoTo ErrorHandler

        Dim myLngColor As Color

        Dim i, j As Integer

        If ButtonDensityQuantify.Image Is ImageDensityContinue.Image Then Exit Sub

        myLngColor = formMain.myQBColor(iGelProfileColor3)

        cDensityDragVar = ""

        For j = 1 To iPeakCount
            ' A top-edge hit must be within 3 px and satisfy Top <= y < Top + Height; a
            ' bottom-edge hit must be within 3 px and satisfy Top < y <= Top + Height. There is no
            ' nearest choice, so later matches overwrite earlier ones. On a short rectangle the
            ' bottom test wins: with Top 100 and Height 5, y 102 passes both tests and gives "2".
            If Math.Abs(e.Y - RectangleShapeDensitySide(j).Top) <= 3 And e.Y >= RectangleShapeDensitySide(j).Top And e.Y < (RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height) Then
                cDensityDragVar = Trim(CStr(j)) & "1"
            End If
            If Math.Abs(e.Y - (RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height)) <= 3 And e.Y <= (RectangleShapeDensitySide(j).Top + RectangleShapeDensitySide(j).Height) And e.Y > (RectangleShapeDensitySide(j).Top) Then
                cDensityDragVar = Trim(CStr(j)) & "2"
            End If
        Next j

        If cDensityDragVar <> "" Then

            ' Decodes the index and highlights the peak exactly as a press on the main plot does.
            i = myCInt(VB.Left(cDensityDragVar, Len(cDensityDragVar) - 1))

            LineShapeDensityBaseline(i).BorderColor = myLngColor

            RectangleShapeDensityDragBox1(i).BorderColor = myLngColor
            RectangleShapeDensityDragBox2(i).BorderColor = myLngColor
            RectangleShapeDensityDragBox1(i).FillColor = myLngColor
            RectangleShapeDensityDragBox2(i).FillColor = myLngColor

            LineShapeDensityDragVertical1(i).BorderColor = Color.DarkGray
            LineShapeDensityDragVertical2(i).BorderColor = Color.DarkGray

            RectangleShapeDensitySide(i).BorderColor = myLngColor

            LabelDensityPeakName(i).ForeColor = myLngColor

            LabelDensityPeakArea(i).ForeColor = myLngColor

            LabelDensitySide(i).ForeColor = myLngColor

        End If

        Exit Sub


ErrorHandler:
        cLocation = "formGel: PictureBoxDensitySide_MouseDown"
        GeneralErrorHandler()
        Exit Sub

    End Sub

End Class
