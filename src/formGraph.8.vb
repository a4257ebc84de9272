' Handles editing and viewing actions on the graph window: inserting and deleting data points,
' undoing deletions, choosing how points are drawn, flipping axis directions and setting the
' scale. Points live in the parallel 1-based arrays sXTT and sYTT, with iXYNum of them in use.
' Insert and delete shift both arrays together and then adjust the left and right cursor indices
' iLCP and iRCP, set bSavePrompt, and repaint both the picture box and the grid. Mouse presses on
' the picture box feed back into these handlers through shared flags, so click-to-insert runs as
' two calls of the same handler. Row changes in the data grid also move the active cursor. Errors
' go to GeneralErrorHandler, with cLocation naming the handler.
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one point at the active cursor. Mode 1 takes the point from a dialog. Mode 2 needs two
    ''' calls: the first arms click-to-insert and returns, and the MouseDown handler calls this
    ''' again with the clicked pixel, which is converted to data units here.
    ''' </summary>
    Private Sub ButtonGraphInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphInsert.Click, LabelGraphInsert.Click

        On Error GoTo ButtonGraphInsertError

        Dim i As Integer
        Dim j As Integer
        ' Static, so the status text saved on the first call in mode 2 is still held on the second
        ' call, which puts it back.
        Static cButtonbarMessageTemp As String = LabelGraphMessage.Text

        ' Insertion is refused at iXYMaxNum points, because the shift below writes one slot past
        ' the current count.
        If iXYNum >= iXYMaxNum Then
            MessageBox.Show("Data Memory Full." _
                & vbCrLf & _
                vbCrLf & _
                "Data points must be deleted before adding additional data.", _
                "Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If iGraphInsertMode = 1 Then
            With formXYMessages
                ' The dialog is sized to the panel plus the window frame plus a 4 pixel margin,
                ' with the panel placed at 3,3. cMessagePage is set before ShowDialog because it
                ' picks the dialog page.
                .PanelGraphInsertEdit.Size = New Size(182, 190)
                .Width = .PanelGraphInsertEdit.Width + iClientFixedSingleWidth + 4
                .Height = .PanelGraphInsertEdit.Height + iClientFixedSingleHeight + 4
                .PanelGraphInsertEdit.Left = 3
                .PanelGraphInsertEdit.Top = 3

                cMessagePage = "GraphInsert"

                .ShowDialog()
                .Dispose()

                Application.DoEvents()

                GraphMenuCheck()

                ' A return flag of 0 means the dialog was cancelled. Otherwise
                ' sGraphMessageValueX1 and sGraphMessageValueY1 hold the point used below.
                If iMessageReturnFlag1 = 0 Then
                    Exit Sub
                End If
            End With
        End If

        If iGraphInsertMode = 2 Then
            ' First call: the mouse coordinates are zeroed so the second call can tell a recorded
            ' click from an exit without one. The buttons and toolbar stay disabled while waiting.
            If iInsertFlag = 0 Then
                iInsertMouseX = 0
                iInsertMouseY = 0
                PanelGraphButtonsMain.Enabled = False
                PanelGraphButtonsGrid.Enabled = False
                PanelGraphButtonsCursor.Enabled = False
                tbrGraph.Enabled = False
                cButtonbarMessageTemp = LabelGraphMessage.Text
                LabelGraphMessage.Text = "Click on graph where you want to insert the data point" _
                & vbCrLf & "(Press Esc to Exit Insert Mode)"
                iInsertFlag = 1
                GridGraphData.Focus()
                Exit Sub
            End If

            If iInsertFlag = 1 Then
                ' Pixel-to-data conversion. X counts from the inner edge iFrame1 across a usable
                ' width of ClientSize.Width minus iFrame2. For example, with width 420, iFrame1 10
                ' and iFrame2 20, a click at 210 gives (210-10)/400 = 0.5, halfway from Xmin to
                ' Xmax. Y uses Height minus the pixel row because screen rows grow downward.
                If iInsertMouseX > 0 Or iInsertMouseY > 0 Then

                    ' Scale types 1 and 2 use linear X, and types 3 and 4 use log X. Y is linear
                    ' for types 1 and 3 and log for types 2 and 4.
                    If iGraphScaleType = 1 Or iGraphScaleType = 2 Then
                        sGraphMessageValueX1 = (iInsertMouseX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2) * (sGraphXmax - sGraphXmin) + sGraphXmin
                    End If
                    If iGraphScaleType = 3 Or iGraphScaleType = 4 Then
                        ' Interpolates on the logarithms and then exponentiates. With Xmin 1, Xmax
                        ' 100 and fraction 0.5, this gives exp(0.5·ln 100) = 10, so both bounds
                        ' must be positive.
                        sGraphMessageValueX1 = Math.Exp((iInsertMouseX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2) * (Math.Log(sGraphXmax) - Math.Log(sGraphXmin)) + Math.Log(sGraphXmin))
                    End If
                    If iGraphScaleType = 1 Or iGraphScaleType = 3 Then
                        sGraphMessageValueY1 = (PictureBoxGraphMain.ClientSize.Height - iInsertMouseY - iFrame1) / (PictureBoxGraphMain.ClientSize.Height - iFrame2) * (sGraphYmax - sGraphYmin) + sGraphYmin
                    End If
                    If iGraphScaleType = 2 Or iGraphScaleType = 4 Then
                        sGraphMessageValueY1 = Math.Exp((PictureBoxGraphMain.ClientSize.Height - iInsertMouseY - iFrame1) / (PictureBoxGraphMain.ClientSize.Height - iFrame2) * (Math.Log(sGraphYmax) - Math.Log(sGraphYmin)) + Math.Log(sGraphYmin))
                    End If
                End If
                ' The second call always leaves insert mode and restores the controls and message,
                ' whether or not a point is added.
                PanelGraphButtonsMain.Enabled = True
                PanelGraphButtonsGrid.Enabled = True
                PanelGraphButtonsCursor.Enabled = True
                tbrGraph.Enabled = True
                LabelGraphMessage.Text = cButtonbarMessageTemp
                iInsertFlag = 0
                ' If both coordinates are still zero, no click was recorded, so nothing is
                ' inserted.
                If iInsertMouseX = 0 And iInsertMouseY = 0 Then
                    GridGraphData.Focus()
                    Exit Sub
                End If
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        ' j is 1 when the new X lies at or past the cursor's X in the current direction (>= for
        ' low to high, <= for high to low), so the point goes after the cursor. Otherwise j is 0,
        ' the point takes the cursor's slot, and the old point moves right. The loop walks
        ' downward so each point is copied before its slot is overwritten.
        If iGraphCursor = 1 Then
            iXYNum += 1
            If (iGraphDirectionX = 1 And sGraphMessageValueX1 >= sXTT(iLCP)) Or (iGraphDirectionX = 2 And sGraphMessageValueX1 <= sXTT(iLCP)) Then j = 1
            If (iGraphDirectionX = 1 And sGraphMessageValueX1 < sXTT(iLCP)) Or (iGraphDirectionX = 2 And sGraphMessageValueX1 > sXTT(iLCP)) Then j = 0
            For i = iXYNum - 1 To iLCP + j Step -1
                sXTT(i + 1) = sXTT(i)
                sYTT(i + 1) = sYTT(i)
            Next i
            ' Example: 5 points, iLCP 2, iRCP 4, low to high, new X above X(2). Then j is 1,
            ' points 3..5 move to 4..6, the new point lands at 3 with the left cursor on it, and
            ' iRCP becomes 5, which is still the same point.
            iLCP += j
            iRCP += 1
            iRCPP += 1
            sXTT(iLCP) = sGraphMessageValueX1
            sYTT(iLCP) = sGraphMessageValueY1
        End If

        ' Same steps for the right cursor. iLCP is left unchanged because the insert slot is at or
        ' after iRCP.
        If iGraphCursor = 2 Then
            iXYNum += 1
            If (iGraphDirectionX = 1 And sGraphMessageValueX1 >= sXTT(iRCP)) Or (iGraphDirectionX = 2 And sGraphMessageValueX1 <= sXTT(iRCP)) Then j = 1
            If (iGraphDirectionX = 1 And sGraphMessageValueX1 < sXTT(iRCP)) Or (iGraphDirectionX = 2 And sGraphMessageValueX1 > sXTT(iRCP)) Then j = 0
            For i = iXYNum - 1 To iRCP + j Step -1
                sXTT(i + 1) = sXTT(i)
                sYTT(i + 1) = sYTT(i)
            Next i
            iLCP += 0
            iRCP += j
            iRCPP += 1
            sXTT(iRCP) = sGraphMessageValueX1
            sYTT(iRCP) = sGraphMessageValueY1
        End If

        Me.Cursor = Cursors.Default

        bSavePrompt = True
        PBDrawGraphMain()
        DrawGraphDataGrid()

        ' In high-to-low direction sGraphXmin holds the larger edge value, so the out-of-range
        ' tests are reversed. A point outside the scale is still kept; only a notice is shown.
        If (iGraphDirectionX = 1 And (sGraphMessageValueX1 < sGraphXmin Or sGraphMessageValueX1 > sGraphXmax)) Or _
                (iGraphDirectionX = 2 And (sGraphMessageValueX1 > sGraphXmin Or sGraphMessageValueX1 < sGraphXmax)) Or _
                (iGraphDirectionY = 1 And (sGraphMessageValueY1 < sGraphYmin Or sGraphMessageValueY1 > sGraphYmax)) Or _
                (iGraphDirectionY = 2 And (sGraphMessageValueY1 > sGraphYmin Or sGraphMessageValueY1 < sGraphYmax)) Then
            MessageBox.Show("The new data point is beyond the current graph scale." _
            & vbCrLf & _
            vbCrLf & _
            "Select Set Scale from the Option Menu to view additional data point.", _
            "Scale", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        GridGraphData.Focus()

        Exit Sub

ButtonGraphInsertError:

        ' The cursor is reset here because the error may come after WaitCursor was set.
        Me.Cursor = Cursors.Arrow

        cLocation = "formGraph: ButtonGraphInsert_Click"

        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Deletes the point under the active cursor, shifts later points down one and repairs the
    ''' cursor indices. At least 3 points are needed, so 2 always remain.
    ''' </summary>
    Private Sub ButtonGraphDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGraphDelete.Click, LabelGraphDelete.Click

        On Error GoTo ButtonGraphDeleteError

        Dim i As Integer
        Dim j As Integer
        Dim iDeleteN As Integer

        If iXYNum <= 2 Then
            MessageBox.Show("The Graph must contain at least 2 data points." _
            & vbCrLf & _
            vbCrLf & _
            "Delete Point Canceled!", "Delete Point", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If iGraphCursor = 1 Then
            iDeleteN = iLCP
            ' GSStoreUndoValues receives the index before the shift overwrites that slot.
            GSStoreUndoValues(iLCP)
            For i = iLCP To iXYNum - 1
                sXTT(i) = sXTT(i + 1)
                sYTT(i) = sYTT(i + 1)
            Next i
            iXYNum = iXYNum - 1
        End If

        If iGraphCursor = 2 Then
            iDeleteN = iRCP
            GSStoreUndoValues(iRCP)
            For i = iRCP To iXYNum - 1
                sXTT(i) = sXTT(i + 1)
                sYTT(i) = sYTT(i + 1)
            Next i
            iXYNum = iXYNum - 1
        End If

        ' A left cursor at or after the deleted slot, or a right cursor after it, moves down one.
        ' Both are then clamped to 1..iXYNum. If they meet, the right cursor moves up when there
        ' is room; otherwise the left moves down. Example: 3 points, iLCP 1, iRCP 2, delete at the
        ' left. iLCP becomes 0 and iRCP 1, the clamp makes iLCP 1, and since they are equal iRCP
        ' becomes 2.
        If iDeleteN <= iLCP Then
            iLCP = iLCP - 1
        End If
        If iDeleteN < iRCP Then
            iRCP = iRCP - 1
        End If
        If iLCP < 1 Then
            iLCP = 1
        End If
        If iRCP > iXYNum Then
            iRCP = iXYNum
        End If

        If iRCP <= iLCP Then
            If iRCP < iXYNum Then
                iRCP = iLCP + 1
            Else
                iLCP = iRCP - 1
            End If
        End If

        bSavePrompt = True
        PBDrawGraphMain()
        DrawGraphDataGrid()
        GridGraphData.Focus()

        Exit Sub

ButtonGraphDeleteError:

        cLocation = "formGraph: ButtonGraphDelete_Click"

        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' The first active mode takes the press, in this order: erase, insert, edit, then the one-shot
    ''' iCountGraph capture. Otherwise the press moves the active cursor to the clicked X.
    ''' </summary>
    Private Sub PictureBoxGraphMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGraphMain.MouseDown

        On Error GoTo PictureBoxGraphMainError

        ' iMouseButton records the button as 0 for none, 1 for left and 2 for right.
        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        If iEraseFlag = 1 Then
            GSEraseData()
            Exit Sub
        End If

        If iInsertFlag = 1 Then
            iInsertMouseX = e.X
            iInsertMouseY = e.Y
            ' Re-enters the insert handler as its second call, now holding the click position.
            ButtonGraphInsert_Click(Nothing, System.EventArgs.Empty)
            Exit Sub
        End If

        If iEditFlag = 1 Then
            iEditMouseX = e.X
            iEditMouseY = e.Y
            ButtonGraphEdit_Click(Nothing, System.EventArgs.Empty)
            Exit Sub
        End If

        ' iCountGraph is one-shot: it is cleared on the first press, and the press position is
        ' kept in iGraphTXA and iGraphTYA.
        If iCountGraph = 1 Then
            iCountGraph = 0
            iGraphTXA = e.X
            iGraphTYA = e.Y
            Exit Sub
        End If

        PBMoveCursorMouse((e.X))

        Exit Sub

PictureBoxGraphMainError:

        cLocation = "formGraph: PictureBoxGraphMain_MouseDown"

        GeneralErrorHandler()

    End Sub

    Private Sub PictureBoxGraphMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGraphMain.MouseMove

        On Error GoTo PictureBoxGraphMainError

        If e.Button = Windows.Forms.MouseButtons.None Then iMouseButton = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then iMouseButton = 1
        If e.Button = Windows.Forms.MouseButtons.Right Then iMouseButton = 2

        If iEraseFlag = 1 Then
            ' Centres the eraser shape on the pointer. Child index 0 is the front of the z-order,
            ' so BringToFront is called only when something is above the shape.
            ShapeGraphEraserBox.Left = e.X - CInt(ShapeGraphEraserBox.Width / 2)
            ShapeGraphEraserBox.Top = e.Y - CInt(ShapeGraphEraserBox.Height / 2)
            If ShapeGraphEraserBox.Parent.Controls.GetChildIndex(ShapeGraphEraserBox) <> 0 Then ShapeGraphEraserBox.BringToFront()
            Exit Sub
        End If

        Exit Sub

PictureBoxGraphMainError:

        cLocation = "formGraph: PictureBoxGraphMain_MouseMove"

        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Moves the active cursor to the row entered in the grid. Rows that would cross the other
    ''' cursor, or that lie outside iLCPP..iRCPP, are refused.
    ''' </summary>
    Private Sub GridGraphData_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridGraphData.CellEnter

        On Error GoTo GridGraphDataError

        Dim i As Integer

        If iGraphSkipFlag = 1 Or iAreaFlag = 1 Then Exit Sub

        ' Grid rows are 0-based and point indices are 1-based, so row 0 is point 1.
        i = GridGraphData.CurrentRow.Index + 1

        ' The left cursor must stay strictly below the right in array index, and the right
        ' strictly above the left. Landing on the other cursor's row is refused too.
        If (iGraphCursor = 1 And i >= iRCP) Or (iGraphCursor = 2 And i <= iLCP) Then
            ' TestSortStatus runs before iGraphSortXFlag is read. Going by the messages, 1 means
            ' low to high, 2 high to low and 3 unsorted.
            TestSortStatus()
            If iGraphCursor = 1 Then
                cMessage = "The Left Cursor cannot cross the Right Cursor in array order."
            End If
            If iGraphCursor = 2 Then
                cMessage = "The Right Cursor cannot cross the Left Cursor in array order."
            End If
            ' When the sort order matches the X direction, only the hint to switch cursors is
            ' added. A mismatch or unsorted data adds sorting advice instead.
            If (iGraphDirectionX = 1 And iGraphSortXFlag = 1) Or (iGraphDirectionX = 2 And iGraphSortXFlag = 2) Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                "Switch Cursor to access that data point."
            End If
            If iGraphDirectionX = 1 And iGraphSortXFlag = 2 Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                "The current X Direction is Low to High and the data are sorted High to Low, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            If iGraphDirectionX = 2 And iGraphSortXFlag = 1 Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                "The current X Direction is High to Low and the data are sorted Low to High, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            If iGraphSortXFlag = 3 Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                "The X axis data are not currently sorted, which may result in difficulties moving the graphic cursors. The X Axis data can be sorted by selecting the Sort Data button."
            End If
            MessageBox.Show(cMessage, "Graphic Cursors (Grid)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TimerSkipGraph.Enabled = True
            Exit Sub
        ElseIf (iGraphCursor = 1 And i < iLCPP) Or (iGraphCursor = 2 And i > iRCPP) Then
            If iGraphCursor = 1 Then
                cMessage = "The Left Cursor cannot move beyond the edge of the graph." & vbCrLf & vbCrLf & "Adjust Graph Scale to access this data point."
            End If
            If iGraphCursor = 2 Then
                cMessage = "The Right Cursor cannot move beyond the edge of the graph." & vbCrLf & vbCrLf & "Adjust Graph Scale to access this data point."
            End If
            MessageBox.Show(cMessage, "Graphic Cursors (Grid)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TimerSkipGraph.Enabled = True
            Exit Sub
        End If

        ' Only the cursor is redrawn here, not the whole graph.
        If iGraphCursor = 1 And i <> iLCP Then
            iLCP = i
            PBDrawCursor()
        End If

        If iGraphCursor = 2 And i <> iRCP Then
            iRCP = i
            PBDrawCursor()
        End If

        Exit Sub

GridGraphDataError:

        cLocation = "formGraph: GridGraphData_CellEnter"

        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' iGraphUndoIndex is the top of a stack of deleted points, each saved as index, X and Y; 0
    ''' means the stack is empty. The most recent deletion is restored first: points from its index
    ''' upward move up one, walking down from the last point, then the saved values fill the gap and
    ''' the entry is popped.
    ''' </summary>
    Private Sub mnuGraphUndoMostRecentPointDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphUndoMostRecentPointDelete.Click, tbrGraphUndoMostRecentPointDelete.Click

        On Error GoTo mnuGraphUndoMostRecentPointDeleteError

        Dim i As Integer

        If iGraphUndoIndex = 0 Then
            Exit Sub
        End If

        For i = iXYNum To iGraphUndoN(iGraphUndoIndex) Step -1
            sXTT(i + 1) = sXTT(i)
            sYTT(i + 1) = sYTT(i)
        Next i

        sXTT(iGraphUndoN(iGraphUndoIndex)) = sGraphUndoX(iGraphUndoIndex)
        sYTT(iGraphUndoN(iGraphUndoIndex)) = sGraphUndoY(iGraphUndoIndex)
        iXYNum = iXYNum + 1
        iGraphUndoIndex = iGraphUndoIndex - 1

        ' Once the stack is empty, both undo controls are disabled.
        If iGraphUndoIndex = 0 Then
            mnuGraphUndoMostRecentPointDelete.Enabled = False
            tbrGraphUndoMostRecentPointDelete.Enabled = False
        End If

        ' Undo does not change iLCP or iRCP itself; it sets iCursorResetFlag before the redraw.
        iCursorResetFlag = 1
        PBDrawGraphMain()
        DrawGraphDataGrid()
        GridGraphData.Focus()

        Exit Sub

mnuGraphUndoMostRecentPointDeleteError:

        cLocation = "formGraph: mnuGraphUndoMostRecentPointDelete_Click"

        GeneralErrorHandler()

    End Sub

    Private Sub mnuGraphDrawPoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphDrawPoints.Click, tbrGraphDrawPoints.Click
        ' iGraphType 1 draws points, 2 draws lines and 3 draws both. Each of these handlers runs
        ' GraphMenuCheck before redrawing.
        iGraphType = 1
        GraphMenuCheck()
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphDrawLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphDrawLines.Click, tbrGraphDrawLines.Click
        iGraphType = 2
        GraphMenuCheck()
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphDrawPointsAndLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphDrawPointsAndLines.Click, tbrGraphDrawPointsAndLines.Click
        iGraphType = 3
        GraphMenuCheck()
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphCursorLC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphLC.Click, mnusubGraphCursorLC.Click
        PBLCOn()
        GridGraphData.Focus()
    End Sub

    Private Sub mnuGraphCursorRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphRC.Click, mnusubGraphCursorRC.Click
        PBRCOn()
        GridGraphData.Focus()
    End Sub

    Private Sub mnuGraphXLowToHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGraphXLowToHigh.Click
        ' After a direction change the bounds are recomputed with GSDetermineMinMax(0) before
        ' redrawing. In high-to-low direction the min fields hold the larger edge.
        iGraphDirectionX = 1
        GraphMenuCheck()
        GSDetermineMinMax(0)
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphXHighToLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGraphXHighToLow.Click
        iGraphDirectionX = 2
        GraphMenuCheck()
        GSDetermineMinMax(0)
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphYLowToHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGraphYLowToHigh.Click
        iGraphDirectionY = 1
        GraphMenuCheck()
        GSDetermineMinMax(0)
        PBDrawGraphMain()
    End Sub

    Private Sub mnuGraphYHighToLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubGraphYHighToLow.Click
        iGraphDirectionY = 2
        GraphMenuCheck()
        GSDetermineMinMax(0)
        PBDrawGraphMain()
    End Sub

    ''' <summary>
    ''' The scale dialog opens prefilled with the current bounds. A return flag of 0 cancels, 1
    ''' takes the four values the dialog returns, and 2 recomputes the bounds with
    ''' GSDetermineMinMax(0).
    ''' </summary>
    Private Sub mnuGraphScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphScale.Click, tbrGraphScale.Click

        On Error GoTo mnuGraphScaleError

        With formXYMessages
            .PanelGraphScale.Size = New Size(231, 285)
            .Width = .PanelGraphScale.Width + iClientFixedSingleWidth + 4
            .Height = .PanelGraphScale.Height + iClientFixedSingleHeight + 4
            .PanelGraphScale.Left = 3
            .PanelGraphScale.Top = 3

            cMessagePage = "GraphScale"

            ' Each Single bound is shown through implicit conversion to the TextBox string.
            .TextBoxScale1.Text = sGraphXmin
            .TextBoxScale2.Text = sGraphXmax
            .TextBoxScale3.Text = sGraphYmin
            .TextBoxScale4.Text = sGraphYmax

            .ShowDialog()
            .Dispose()

            Application.DoEvents()

            GraphMenuCheck()

            If iMessageReturnFlag1 = 0 Then
                Exit Sub
            ElseIf iMessageReturnFlag1 = 1 Then
                sGraphXmin = sGraphMessageValueX1
                sGraphXmax = sGraphMessageValueX2
                sGraphYmin = sGraphMessageValueY1
                sGraphYmax = sGraphMessageValueY2
            ElseIf iMessageReturnFlag1 = 2 Then
                GSDetermineMinMax(0)
            End If

            PBDrawGraphMain()
            GridGraphData.Focus()

        End With

        Exit Sub

mnuGraphScaleError:

        cLocation = "formGraph: mnuGraphScale_Click"

        GeneralErrorHandler()

    End Sub

End Class
