' Handlers on the graph form for resampling the data to an evenly spaced X grid, setting screen
' colours, sizing the eraser/shifter box and keeping a small temporary list of picked points.
' Resampling reads the working arrays sXTT/sYTT, writes the new points past the last original
' point and copies them down only if the user accepts. The dialogs share the single formXYMessages
' form: each handler sizes one panel, sets cMessagePage to pick it, shows it modally and reads
' shared globals back once it closes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resamples the curve to NewNum points starting at the dialog's X1 and spaced by its step,
    ''' using either cubic spline or linear interpolation of the current points. The data must be
    ''' sorted low to high first. If the X direction was high to low (iTempNum = 2), that order is
    ''' put back on every exit path after the sort.
    ''' </summary>
    Private Sub mnuGraphAdjust_Click(sender As Object, e As EventArgs) Handles mnuGraphAdjust.Click, LabelGraphAdjust.Click, tbrGraphAdjust.Click, ButtonGraphAdjust.Click
        Dim NewValue, NewValue3 As Integer
        Dim NewNum As Integer
        Dim i, j, k, Z, iTempNum As Integer
        Dim y As Single
        Dim a2, b2, c2 As Single
        Dim sYY() As Single
        Dim sYY2() As Single
        Dim sY2() As Single
        Dim sSS2() As Single
        Dim sSS() As Single
        Dim sRR() As Single
        Dim sQQ() As Single
        Dim sPP() As Single
        Dim iTemp, iRR, iPP, iVV, iUU, iQQ As Integer
        Dim cMemo1 As String

        On Error GoTo ERROR_HANDLER

        cMemo1 = LabelGraphMessage.Text
        iTemp = iGraphType
        iTempNum = iGraphDirectionX
        ' Identical X values would make an interval width zero and the interpolation divide by it,
        ' so the handler stops here.
        Call GSDetermineSameX(1)
        If bIdenticalXFlag = True Then
            Exit Sub
        End If


        Call TestSortStatus()
        If iGraphDirectionX <> 1 Or iGraphSortXFlag <> 1 Then
            If iGraphDirectionX = 1 And iGraphSortXFlag <> 1 Then
                iMessageButton = MessageBox.Show("The X axis data are not currently sorted Low to High, and must be sorted Low to High in order to Adjust the X Spacing." & vbNewLine & vbNewLine & "Do you want to Sort the X data Low to High?", "Data Sorting", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Else
                iMessageButton = MessageBox.Show("The X axis data must be sorted Low to High and the X Direction must be Low to High in order to Adjust the X Spacing." & vbNewLine & vbNewLine & "Do you want to Sort the X data Low to High and temporarily switch the X Direction to Low to High?", "X Direction", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

            End If
            If iMessageButton = DialogResult.Cancel Then
                Exit Sub
            End If
            ' The sort may itself flag identical X values, which is checked again just below.
            Call GSSortXData(1, 1)
        End If

        If bIdenticalXFlag = True Then
            If iTempNum = 2 Then
                Call GSSortXData(2, 0)
            End If
            Exit Sub
        End If

        formXYMessages.PanelGraphAdjust.Size = New System.Drawing.Size(225, 345)
        formXYMessages.Width = (formXYMessages.PanelGraphAdjust.Width + iClientFixedSingleWidth + 4)
        formXYMessages.Height = (formXYMessages.PanelGraphAdjust.Height + iClientFixedSingleHeight + 4)
        formXYMessages.PanelGraphAdjust.Left = 3
        formXYMessages.PanelGraphAdjust.Top = 3
        cMessagePage = "GraphAdjust"

        ' Fills sGraphXmin/sGraphXmax, which seed both the default range and the step.
        Call GSDetermineMinMax(0)

        formXYMessages.LabelGraphAdjust2.Text = sGraphXmin
        formXYMessages.TextBoxAdjust1.Text = sGraphXmin

        formXYMessages.LabelGraphAdjust5.Text = sGraphXmax
        formXYMessages.TextBoxAdjust2.Text = sGraphXmax

        formXYMessages.TextBoxAdjust4.Text = "1000"
        ' Default step for 1000 points over the full range: for Xmin 0 and Xmax 999 it is 999 /
        ' 999 = 1.
        formXYMessages.TextBoxAdjust3.Text = (sGraphXmax - sGraphXmin) / (myCInt(formXYMessages.TextBoxAdjust4.Text) - 1)
        If iGraphInterpolation = 1 Then formXYMessages.RadioButtonGraphAdjust1.Checked = True
        If iGraphInterpolation = 2 Then formXYMessages.RadioButtonGraphAdjust2.Checked = True

        If iGraphPriority = 1 Then formXYMessages.RadioButtonGraphAdjust3.Checked = True
        If iGraphPriority = 2 Then formXYMessages.RadioButtonGraphAdjust4.Checked = True

        formXYMessages.ComboBoxGraphAdjust.SelectedIndex = iGraphMessageRounding
        ' Priority 1 lets the user type the step and priority 2 the point count; the other box is
        ' disabled.
        If iGraphPriority = 1 Then
            formXYMessages.TextBoxAdjust3.Enabled = True
            formXYMessages.TextBoxAdjust4.Enabled = False
        End If
        If iGraphPriority = 2 Then
            formXYMessages.TextBoxAdjust3.Enabled = False
            formXYMessages.TextBoxAdjust4.Enabled = True
        End If
        formXYMessages.ShowDialog()
        formXYMessages.Dispose()
        Application.DoEvents()

        Call GraphMenuCheck()

        ' A zero return flag means the dialog was dismissed without accepting.
        If iMessageReturnFlag1 = 0 Then
            If iTempNum = 2 Then
                Call GSSortXData(2, 0)
            End If
            Exit Sub
        End If

        a2 = sGraphMessageValueX1
        b2 = sGraphMessageValueX2
        c2 = sGraphMessageValueStep
        NewNum = iGraphMessageValueNum
        ' Old count plus new count plus one marks the end of the tail that is cleared after a replace.
        NewValue3 = iXYNum + NewNum + 1

        LabelGraphMessage.Text = "Drawing Original Data..."
        ' Graph type 1 is forced for one redraw of the original data, and the saved type is then
        ' restored.
        iGraphType = 1
        Call PBDrawGraphMain()

        iGraphType = iTemp
        iGraphSkipFlag = 1

        PictureBoxGraphLC.Visible = False
        PictureBoxGraphRC.Visible = False

        Me.Cursor = Cursors.WaitCursor
        ' New points go to sXTT/sYTT(NewValue + n) = iXYNum + 1 + n, so slot iXYNum + 1 stays
        ' between the old and new data.
        NewValue = iXYNum + 1
        ' Starting one step below X1 lets each loop add the step before using y, so the first new
        ' point lands exactly on X1.
        y = a2 - c2
        i = 1
        j = 1
        GridGraphData.Rows.Clear()
        GridGraphData.RowCount = NewNum
        GridGraphData.Select()


        If iGraphInterpolation = 1 Then

            ReDim sPP(iXYNum + 1)
            ReDim sQQ(iXYNum + 1)
            ReDim sRR(iXYNum + 1)
            ReDim sSS(iXYNum + 1)
            ReDim sSS2(iXYNum + 1)
            ReDim sYY(iXYNum + 1)
            ReDim sY2(iXYNum + 1)
            ReDim sYY2(iXYNum + 1)


            LabelGraphMessage.Text = "Cubic Spline Fit Data..."

            ' Interval widths h(i) = x(i+1) - x(i) for each of the iXYNum - 1 intervals.
            For iPP = 1 To iXYNum - 1
                sPP(iPP) = sXTT(iPP + 1) - sXTT(iPP)
            Next iPP

            For iQQ = 2 To iXYNum - 1
                ' Right-hand side of the spline system, 3 * ((y(i+1) - y(i)) / h(i) - (y(i) -
                ' y(i-1)) / h(i-1)), written over the common denominator h(i-1) * h(i).
                sQQ(iQQ) = 3 * (sYTT(iQQ + 1) * sPP(iQQ - 1) - sYTT(iQQ) * (sXTT(iQQ + 1) - sXTT(iQQ - 1)) + (sYTT(iQQ - 1)) * sPP(iQQ)) / (sPP(iQQ - 1) * sPP(iQQ))
            Next iQQ

            sRR(0) = 1
            sSS(0) = 0
            sSS2(0) = 0
            ' Forward elimination of the tridiagonal system: sRR holds the reduced diagonal, sSS
            ' the scaled upper term and sSS2 the reduced right-hand side. Index 1 is never set and
            ' stays zero from ReDim, so the first knot gets a zero curvature coefficient.
            For iRR = 2 To iXYNum - 1
                sRR(iRR) = 2 * (sXTT(iRR + 1) - sXTT(iRR - 1)) - sPP(iRR - 1) * sSS(iRR - 1)
                sSS(iRR) = sPP(iRR) / sRR(iRR)
                sSS2(iRR) = (sQQ(iRR) - sPP(iRR - 1) * sSS2(iRR - 1)) / sRR(iRR)
            Next iRR

            ' A zero coefficient at the last knot ends the curve with zero curvature, a natural
            ' spline end.
            sRR(iXYNum) = 1
            sSS2(iXYNum) = 0
            sY2(iXYNum) = 0
            ' Back substitution yields sY2 (the quadratic coefficient c at each knot). From it
            ' come sYY, the slope b = dy/h - h(c(i+1) + 2c(i))/3, and sYY2, the cubic term d =
            ' (c(i+1) - c(i)) / (3h).
            For iUU = (iXYNum - 1) To 1 Step -1
                sY2(iUU) = sSS2(iUU) - sSS(iUU) * sY2(iUU + 1)
                sYY(iUU) = (sYTT(iUU + 1) - sYTT(iUU)) / sPP(iUU) - (sPP(iUU) * (sY2(iUU + 1) + 2 * sY2(iUU))) / 3
                sYY2(iUU) = (sY2(iUU + 1) - sY2(iUU)) / (3 * sPP(iUU))
            Next iUU

            ' Each new x is located in the interval x(k) <= y <= x(k+1). If no interval matches, k
            ' keeps its value from the previous point.
            For iVV = 1 To NewNum
                y = y + c2
                For Z = j To iXYNum - 1
                    If y >= sXTT(Z) And y <= sXTT(Z + 1) Then
                        k = Z
                        Exit For
                    End If
                Next Z
                sXTT(NewValue + iVV) = y
                ' The point is evaluated as y(k) + b*dx + c*dx^2 + d*dx^3, where dx = y - x(k).
                sYTT(NewValue + iVV) = sYTT(k) + sYY(k) * (y - sXTT(k)) + sY2(k) * (y - sXTT(k)) ^ 2 + sYY2(k) * (y - sXTT(k)) ^ 3

                ' Rounding is applied to X only after Y has been computed from the unrounded X.
                If iGraphMessageRounding > 0 Then sXTT(NewValue + iVV) = Math.Round(sXTT(NewValue + iVV), iGraphMessageRounding)

                GridGraphData.Rows.Item(iVV - 1).HeaderCell.Value = CStr(iVV)
                GridGraphData.Item(0, iVV - 1).Value = CStr(sXTT(NewValue + iVV))
                GridGraphData.Item(1, iVV - 1).Value = CStr(sYTT(NewValue + iVV))

                iXP = GSGetXP(sXTT(NewValue + iVV))
                iYP = GSGetYP(sYTT(NewValue + iVV))
                ' Only points inside the plot area, at least iFrame1 pixels from every edge, get a
                ' highlight marker.
                If iXP >= iFrame1 And iXP <= (PictureBoxGraphMain.ClientSize.Width - iFrame1) And iYP >= iFrame1 And iYP <= (PictureBoxGraphMain.ClientSize.Height - iFrame1) Then Call PBDrawGraphPointHighlight()
                ' The new x values rise, so the next search starts two intervals before the last
                ' match instead of at 1.
                If k > 3 Then
                    j = k - 2
                End If
            Next iVV

        End If

        If iGraphInterpolation = 2 Then
            LabelGraphMessage.Text = "Linear Fit Data..."
            For i = 1 To NewNum
                y = y + c2
                For Z = j To iXYNum - 1
                    If y >= sXTT(Z) And y <= sXTT(Z + 1) Then
                        k = Z
                        Exit For
                    End If
                Next Z
                sXTT(NewValue + i) = y
                ' Straight line between the bracketing points: for x(k) = 2, x(k+1) = 4, y(k) =
                ' 10, y(k+1) = 20 and y = 3, the result is 0.5 * 10 + 10 = 15.
                sYTT(NewValue + i) = ((y - sXTT(k)) / (sXTT(k + 1) - sXTT(k))) * (sYTT(k + 1) - sYTT(k)) + sYTT(k)

                If iGraphMessageRounding > 0 Then sXTT(NewValue + i) = Math.Round(sXTT(NewValue + i), iGraphMessageRounding)

                GridGraphData.Rows.Item(i - 1).HeaderCell.Value = CStr(i)
                GridGraphData.Item(0, i - 1).Value = CStr(sXTT(NewValue + i))
                GridGraphData.Item(1, i - 1).Value = CStr(sYTT(NewValue + i))

                iXP = GSGetXP(sXTT(NewValue + i))
                iYP = GSGetYP(sYTT(NewValue + i))
                If iXP >= iFrame1 And iXP <= (PictureBoxGraphMain.ClientSize.Width - iFrame1) And iYP >= iFrame1 And iYP <= (PictureBoxGraphMain.ClientSize.Height - iFrame1) Then Call PBDrawGraphPointHighlight()
                If k > 3 Then
                    j = k - 2
                End If
            Next i
        End If

        GridGraphData.ClearSelection()
        Me.Cursor = Cursors.Default

        LabelGraphMessage.Text = cMemo1

        ' Until the user says yes, the resampled points exist only above the original count and in
        ' the grid.
        iMessageButton = MessageBox.Show("Replace original data with new data?", "Replace Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If iMessageButton = DialogResult.Yes Then
            LabelGraphMessage.Text = "Replacing Data..."
            ' Moves the new block from iXYNum + 2 onward down to index 1. For 10 old and 5 new
            ' points it copies 12..16 to 1..5 and then zeroes 6..16, where 16 = NewValue3.
            For i = 1 To NewNum
                sXTT(i) = sXTT(i + iXYNum + 1)
                sYTT(i) = sYTT(i + iXYNum + 1)
            Next i
            iXYNum = NewNum
            bSavePrompt = True
            For NewValue = iXYNum + 1 To NewValue3
                sXTT(NewValue) = 0.0#
                sYTT(NewValue) = 0.0#
            Next NewValue

        End If

        ' The original high-to-low order is restored whether or not the data was replaced.
        If iTempNum = 2 Then
            Call GSSortXData(2, 0)
        End If

        iGraphSkipFlag = 0
        LabelGraphMessage.Text = cMemo1
        PictureBoxGraphLC.Visible = True
        PictureBoxGraphRC.Visible = True

        ' The redraw and grid rebuild here run only when the direction was not switched back
        ' above.
        If iTempNum <> 2 Then
            Call GSDetermineMinMax(0)
            Call PBDrawGraphMain()
            DrawGraphDataGrid()
        End If
        GridGraphData.Focus()
        Exit Sub

ERROR_HANDLER:
        ' cLocation tells the shared error handler which routine failed.
        cLocation = "formGraph: mnuGraphAdjust_Click"
        Call GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' After the colour dialog closes, the chosen colour indexes are mapped through myQBColor onto
    ''' the plot background and both cursor boxes. The pens are then set before the redraw, so the
    ''' new colours are used at once.
    ''' </summary>
    Private Sub mnuGraphSetScreenColors_Click(sender As Object, e As EventArgs) Handles mnuGraphSetGraphColors.Click, tbrGraphSetGraphColors.Click
        On Error GoTo ERROR_HANDLER

        formXYMessages.PanelGraphSetColors.Size = New System.Drawing.Size(523, 400)
        formXYMessages.Width = (formXYMessages.PanelGraphSetColors.Width + iClientFixedSingleWidth + 4)
        formXYMessages.Height = (formXYMessages.PanelGraphSetColors.Height + iClientFixedSingleHeight + 4)
        formXYMessages.PanelGraphSetColors.Left = 3
        formXYMessages.PanelGraphSetColors.Top = 3
        cMessagePage = "GraphSetColors"
        formXYMessages.ShowDialog()
        formXYMessages.Dispose()
        Application.DoEvents()

        PanelGraphMain.BackColor = formMain.myQBColor(iGraphBackColor)
        PictureBoxGraphMain.BackColor = formMain.myQBColor(iGraphBackColor)
        PictureBoxGraphLC.BackColor = formMain.myQBColor(iGraphCursorColor)
        PictureBoxGraphRC.BackColor = formMain.myQBColor(iGraphCursorColor)

        Call PBSetGraphPenColors()
        Call PBDrawGraphMain()
        Call PBSetSmoothingMode()

        Exit Sub

ERROR_HANDLER:
        cLocation = "formGraph: mnuGraphSetScreenColors"
        Call GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Preset sizes keep the eraser square. The same size is pushed to this form's eraser box and
    ''' to both the eraser and shift boxes on formXY, so all three stay equal.
    ''' </summary>
    Private Sub mnuGraphEraser5_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraser5.Click
        iEraserSizeW = 5
        iEraserSizeH = 5

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        Call GraphMenuCheck()

    End Sub

    Private Sub mnuGraphEraser10_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraser10.Click
        iEraserSizeW = 10
        iEraserSizeH = 10

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        Call GraphMenuCheck()

    End Sub

    Private Sub mnuGraphEraser25_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraser25.Click
        iEraserSizeW = 25
        iEraserSizeH = 25

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        Call GraphMenuCheck()

    End Sub

    Private Sub mnuGraphEraser50_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraser50.Click
        iEraserSizeW = 50
        iEraserSizeH = 50

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        Call GraphMenuCheck()

    End Sub

    Private Sub mnuGraphEraser100_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraser100.Click
        iEraserSizeW = 100
        iEraserSizeH = 100

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)
        Call GraphMenuCheck()

    End Sub

    ''' <summary>
    ''' Takes width and height in two prompts, each limited to 1 up to the plot's client size in
    ''' pixels. A blank entry cancels. Nothing is changed until both values pass, so cancelling at
    ''' the height prompt keeps the old width too.
    ''' </summary>
    Private Sub mnuGraphEraserCustom_Click(sender As Object, e As EventArgs) Handles mnusubGraphEraserCustom.Click
        Dim i, j As Integer
        cInput = InputBox("Enter the Width (1 - " & PictureBoxGraphMain.ClientSize.Width & " pixels)...", "Data Eraser and Data Shifter Width", iEraserSizeW)
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > PictureBoxGraphMain.ClientSize.Width Then
            MessageBox.Show("Width must be between 1 and " & PictureBoxGraphMain.ClientSize.Width & ".", "Data Eraser and Data Shifter Width", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        i = myCInt(cInput)

        cInput = InputBox("Enter the Height (1 - " & PictureBoxGraphMain.ClientSize.Height & " pixels)...", "Data Eraser and Data Shifter Height", iEraserSizeH)
        If Trim(cInput) = "" Then
            Exit Sub
        End If
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > PictureBoxGraphMain.ClientSize.Height Then
            MessageBox.Show("Height must be between 1 and " & PictureBoxGraphMain.ClientSize.Height & ".", "Data Eraser and Data Shifter Height", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        j = myCInt(cInput)

        iEraserSizeW = i
        iEraserSizeH = j

        ShapeGraphEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeEraserBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        formXY.ShapeShiftBox.Size = New System.Drawing.Size(iEraserSizeW, iEraserSizeH)

        Call GraphMenuCheck()

    End Sub

    ''' <summary>
    ''' Insert mode 1 is selected by this item and mode 2 by the mouse item below. GraphMenuCheck
    ''' runs after each change.
    ''' </summary>
    Private Sub mnuGraphKeyboard_Click(sender As Object, e As EventArgs) Handles mnusubGraphKeyboard.Click
        iGraphInsertMode = 1
        Call GraphMenuCheck()
    End Sub

    Private Sub mnuGraphMouse_Click(sender As Object, e As EventArgs) Handles mnusubGraphMouse.Click
        iGraphInsertMode = 2
        Call GraphMenuCheck()
    End Sub

    ''' <summary>
    ''' Appends the point under the active cursor (left index iLCP when iGraphCursor is 1, right
    ''' index iRCP when it is 2) to the temporary list. Nothing is added while iAreaFlag is 1.
    ''' </summary>
    Private Sub mnuGraphAddCurrentDataPoint_Click(sender As Object, e As EventArgs) Handles mnusubGraphAddCurrentDataPoint.Click

        If iAreaFlag = 1 Then
            Exit Sub
        End If

        ' The temporary list holds at most 1000 points, and the count is only raised when there is
        ' room.
        If iNumTemp >= 1000 Then
            MessageBox.Show("Temporary Data Full. Clear temporary data to store additional values", "Temporary Data Memory Full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        iNumTemp = iNumTemp + 1

        If iGraphCursor = 1 Then
            sGraphFileX(iNumTemp) = sXTT(iLCP)
            sGraphFileY(iNumTemp) = sYTT(iLCP)
        End If
        If iGraphCursor = 2 Then
            sGraphFileX(iNumTemp) = sXTT(iRCP)
            sGraphFileY(iNumTemp) = sYTT(iRCP)
        End If

    End Sub

    ''' <summary>
    ''' Zeroes the whole of both arrays, not only the used slots, and resets the count so the next
    ''' point goes to index 1.
    ''' </summary>
    Private Sub mnuGraphClearTemporaryData_Click(sender As Object, e As EventArgs) Handles mnusubGraphClearTemporaryData.Click
        Array.Clear(sGraphFileX, 0, sGraphFileX.Length)
        Array.Clear(sGraphFileY, 0, sGraphFileY.Length)
        iNumTemp = 0

    End Sub

    ''' <summary>
    ''' Fills the hidden temporary grid from the list and copies all of its cells to the clipboard
    ''' as one block.
    ''' </summary>
    Private Sub mnuGraphCopyTemporaryData_Click(sender As Object, e As EventArgs) Handles mnusubGraphCopyTemporaryData.Click

        On Error GoTo ERROR_HANDLER

        Dim i As Integer

        If iNumTemp = 0 Then
            MessageBox.Show("No temporary data present.", "No Temporary Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        GridGraphDataTemp.Rows.Clear()
        GridGraphDataTemp.RowCount = iNumTemp

        For i = 1 To iNumTemp
            GridGraphDataTemp.Rows.Item(i - 1).HeaderCell.Value = CStr(i)
            ' An X of -99999 marks an area entry, whose value is held in Y, so the row is labelled
            ' "Area:" instead of showing the marker.
            If sGraphFileX(i) = -99999 Then
                GridGraphDataTemp.Item(0, i - 1).Value = "Area:"
                GridGraphDataTemp.Item(1, i - 1).Value = CStr(sGraphFileY(i))
            Else
                GridGraphDataTemp.Item(0, i - 1).Value = CStr(sGraphFileX(i))
                GridGraphDataTemp.Item(1, i - 1).Value = CStr(sGraphFileY(i))
            End If
            ' If iLocalExit is 1, filling stops early and only the rows written so far carry
            ' values.
            If iLocalExit = 1 Then
                Exit For
            End If
        Next i

        ' GetClipboardContent takes only selected cells, so the grid is selected in full just
        ' before the copy and cleared afterwards.
        GridGraphDataTemp.SelectAll()

        Clipboard.Clear()

        Clipboard.SetDataObject(GridGraphDataTemp.GetClipboardContent())

        GridGraphDataTemp.ClearSelection()

        Me.Cursor = Cursors.Default

        MessageBox.Show("The current temporary data values have been Copied to the Clipboard, and can now be Pasted into another program (spreadsheet, word processor, etc.).", "Copy Temporary Data", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

ERROR_HANDLER:
        cLocation = "formGraph: mnuGraphSaveTemporaryFile_Click"
        Call GeneralErrorHandler()
    End Sub

End Class
