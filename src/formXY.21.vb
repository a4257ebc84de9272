' Fills two grids on the form from shared state: a setup grid listing the points picked on the
' image with their assigned values, and a data grid listing the digitized points. DrawSetupGrid
' blanks the first three columns of the setup rows, then writes the pixel position and value of
' each marker whose row index and position are set, calling DrawSetupGridColor to paint the colour
' swatch cell. DrawDataGrid rebuilds the whole data grid from sXTT and sYTT, while DrawDataGridAdd
' appends only the newest point, so iXYNum must already count it. Both show polar values when
' sPolarVar(7) is 1, passing each point through formSave.ConvertPolar in sPolarVar slots 9 to 12.
' Errors set cLocation to the routine name and go to GeneralErrorHandler.
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    Public Sub DrawSetupGrid()
        On Error GoTo DrawSetupGrid_Error
        ' Row indexes are 1-based, so a total of zero means the grid has no rows to clear or fill.
        If iIconTotalRows = 0 Then Exit Sub

        For i = 1 To iIconTotalRows
            GridXYSetup.Item(0, i - 1).Value = ""
            GridXYSetup.Item(1, i - 1).Value = ""
            GridXYSetup.Item(2, i - 1).Value = ""
            ' Resets the value cell's colour to that of column 0, so a swatch left from an earlier
            ' colour pick disappears.
            GridXYSetup.Item(2, i - 1).Style.BackColor = GridXYSetup.Item(0, i - 1).Style.BackColor
        Next i

        ' A position of (0, 0) counts as not picked. The colour row and the data row both show the
        ' same iXPosColor/iYPosColor point.
        If (iIconColorRow <> 0 Or iIconDataRow <> 0) And (iXPosColor <> 0 Or iYPosColor <> 0) Then
            mnuXYSetDataLineColor.Enabled = True
            DrawSetupGridColor()
            If iIconColorRow <> 0 Then
                GridXYSetup.Item(0, iIconColorRow - 1).Value = CStr(iXPosColor)
                ' Pixel rows count down from the top of the image, but the grid shows them counted
                ' up from the bottom: with iImageHeight 400, a pixel row of 0 shows as 399 and 399
                ' shows as 0.
                GridXYSetup.Item(1, iIconColorRow - 1).Value = CStr(iImageHeight - (iYPosColor + 1))
            End If
            If iIconDataRow <> 0 Then
                GridXYSetup.Item(0, iIconDataRow - 1).Value = CStr(iXPosColor)
                GridXYSetup.Item(1, iIconDataRow - 1).Value = CStr(iImageHeight - (iYPosColor + 1))
            End If
        End If
        ' Writes to iIconGridRow without testing it. In filter mode, the DrawSetupGridColor call
        ' just before sets that row to 2 when it was 0.
        If iXPosColorGrid <> 0 Or iYPosColorGrid <> 0 Then
            DrawSetupGridColor()
            GridXYSetup.Item(0, iIconGridRow - 1).Value = CStr(iXPosColorGrid)
            GridXYSetup.Item(1, iIconGridRow - 1).Value = CStr(iImageHeight - (iYPosColorGrid + 1))
        End If
        If iIconXminRow <> 0 And (iXPosXmin <> 0 Or iYPosXmin <> 0) Then
            GridXYSetup.Item(0, iIconXminRow - 1).Value = CStr(iXPosXmin)
            GridXYSetup.Item(1, iIconXminRow - 1).Value = CStr(iImageHeight - (iYPosXmin + 1))
            ' The value column shows the axis value entered for this marker, kept in
            ' sXValXminTemp.
            GridXYSetup.Item(2, iIconXminRow - 1).Value = CStr(sXValXminTemp)
        End If
        If iIconXmaxRow <> 0 And (iXPosXmax <> 0 Or iYPosXmax <> 0) Then
            GridXYSetup.Item(0, iIconXmaxRow - 1).Value = CStr(iXPosXmax)
            GridXYSetup.Item(1, iIconXmaxRow - 1).Value = CStr(iImageHeight - (iYPosXmax + 1))
            GridXYSetup.Item(2, iIconXmaxRow - 1).Value = CStr(sXValXmaxTemp)
        End If
        If iIconYminRow <> 0 And (iXPosYmin <> 0 Or iYPosYmin <> 0) Then
            GridXYSetup.Item(0, iIconYminRow - 1).Value = CStr(iXPosYmin)
            GridXYSetup.Item(1, iIconYminRow - 1).Value = CStr(iImageHeight - (iYPosYmin + 1))
            GridXYSetup.Item(2, iIconYminRow - 1).Value = CStr(sYValYminTemp)
        End If
        If iIconYmaxRow <> 0 And (iXPosYmax <> 0 Or iYPosYmax <> 0) Then
            GridXYSetup.Item(0, iIconYmaxRow - 1).Value = CStr(iXPosYmax)
            GridXYSetup.Item(1, iIconYmaxRow - 1).Value = CStr(iImageHeight - (iYPosYmax + 1))
            GridXYSetup.Item(2, iIconYmaxRow - 1).Value = CStr(sYValYmaxTemp)
        End If
        If iIconOriginRow <> 0 And (iXPosOrigin <> 0 Or iYPosOrigin <> 0) Then
            GridXYSetup.Item(0, iIconOriginRow - 1).Value = CStr(iXPosOrigin)
            GridXYSetup.Item(1, iIconOriginRow - 1).Value = CStr(iImageHeight - (iYPosOrigin + 1))
            ' The origin always carries the fixed value (0, 0).
            GridXYSetup.Item(2, iIconOriginRow - 1).Value = "(0, 0)"
        End If
        If iIconRTheta1Row <> 0 And (iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0) Then
            GridXYSetup.Item(0, iIconRTheta1Row - 1).Value = CStr(iXPosRTheta1)
            GridXYSetup.Item(1, iIconRTheta1Row - 1).Value = CStr(iImageHeight - (iYPosRTheta1 + 1))
            ' Shows the trimmed radius and angle as a pair, for example "(5, 30)".
            GridXYSetup.Item(2, iIconRTheta1Row - 1).Value = "(" & Trim(sXValRTheta1) & ", " & Trim(sYValRTheta1) & ")"
        End If
        If iIconRTheta2Row <> 0 And (iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0) Then
            GridXYSetup.Item(0, iIconRTheta2Row - 1).Value = CStr(iXPosRTheta2)
            GridXYSetup.Item(1, iIconRTheta2Row - 1).Value = CStr(iImageHeight - (iYPosRTheta2 + 1))
            GridXYSetup.Item(2, iIconRTheta2Row - 1).Value = "(" & Trim(sXValRTheta2) & ", " & Trim(sYValRTheta2) & ")"
        End If
        ' The tilt row has no pixel of its own. It is shown only once both Xmin and Xmax are
        ' placed, and the angle is negated and given two decimals: sThetaDegrees 1.234 shows as
        ' "-1.23".
        If iIconTiltRow <> 0 And (iXPosXmin <> 0 Or iYPosXmin <> 0) And (iXPosXmax <> 0 Or iYPosXmax <> 0) Then
            GridXYSetup.Item(0, iIconTiltRow - 1).Value = "n/a"
            GridXYSetup.Item(1, iIconTiltRow - 1).Value = "n/a"
            GridXYSetup.Item(2, iIconTiltRow - 1).Value = (sThetaDegrees * -1).ToString("0.00")
        End If
        If iIconULimRow <> 0 And (iXPosULim <> 0 Or iYPosULim <> 0) Then
            GridXYSetup.Item(0, iIconULimRow - 1).Value = CStr(iXPosULim)
            GridXYSetup.Item(1, iIconULimRow - 1).Value = CStr(iImageHeight - (iYPosULim + 1))
            GridXYSetup.Item(2, iIconULimRow - 1).Value = "n/a"
        End If
        If iIconLLimRow <> 0 And (iXPosLLim <> 0 Or iYPosLLim <> 0) Then
            GridXYSetup.Item(0, iIconLLimRow - 1).Value = CStr(iXPosLLim)
            GridXYSetup.Item(1, iIconLLimRow - 1).Value = CStr(iImageHeight - (iYPosLLim + 1))
            GridXYSetup.Item(2, iIconLLimRow - 1).Value = "n/a"
        End If
        If iIconFlatRow <> 0 And (iXPosFlat <> 0 Or iYPosFlat <> 0) Then
            GridXYSetup.Item(0, iIconFlatRow - 1).Value = CStr(iXPosFlat)
            GridXYSetup.Item(1, iIconFlatRow - 1).Value = CStr(iImageHeight - (iYPosFlat + 1))
            ' The flat marker's value column shows the line thickness in use.
            GridXYSetup.Item(2, iIconFlatRow - 1).Value = CStr(iLineThickness)
        End If
        If iIconFlatGridRow <> 0 And (iXPosFlatGrid <> 0 Or iYPosFlatGrid <> 0) Then
            GridXYSetup.Item(0, iIconFlatGridRow - 1).Value = CStr(iXPosFlatGrid)
            GridXYSetup.Item(1, iIconFlatGridRow - 1).Value = CStr(iImageHeight - (iYPosFlatGrid + 1))
            ' Shows data and grid line thickness together, for example "3 : 1".
            GridXYSetup.Item(2, iIconFlatGridRow - 1).Value = Trim(iDataLineThickness) & " : " & Trim(iGridLineThickness)
        End If
        If iIconLLeftRow <> 0 And (iXPosLLeft <> 0 Or iYPosLLeft <> 0) Then
            GridXYSetup.Item(0, iIconLLeftRow - 1).Value = CStr(iXPosLLeft)
            GridXYSetup.Item(1, iIconLLeftRow - 1).Value = CStr(iImageHeight - (iYPosLLeft + 1))
            GridXYSetup.Item(2, iIconLLeftRow - 1).Value = "n/a"
        End If
        If iIconURightRow <> 0 And (iXPosURight <> 0 Or iYPosURight <> 0) Then
            GridXYSetup.Item(0, iIconURightRow - 1).Value = CStr(iXPosURight)
            GridXYSetup.Item(1, iIconURightRow - 1).Value = CStr(iImageHeight - (iYPosURight + 1))
            GridXYSetup.Item(2, iIconURightRow - 1).Value = "n/a"
        End If
        If iIconBeginRow <> 0 And (iXPosBegin <> 0 Or iYPosBegin <> 0) Then
            GridXYSetup.Item(0, iIconBeginRow - 1).Value = CStr(iXPosBegin)
            GridXYSetup.Item(1, iIconBeginRow - 1).Value = CStr(iImageHeight - (iYPosBegin + 1))
            GridXYSetup.Item(2, iIconBeginRow - 1).Value = "n/a"
        End If
        If iIconEndRow <> 0 And (iXPosEnd <> 0 Or iYPosEnd <> 0) Then
            GridXYSetup.Item(0, iIconEndRow - 1).Value = CStr(iXPosEnd)
            GridXYSetup.Item(1, iIconEndRow - 1).Value = CStr(iImageHeight - (iYPosEnd + 1))
            GridXYSetup.Item(2, iIconEndRow - 1).Value = "n/a"
        End If
        If iIconDividerRow <> 0 And (iXPosDivider <> 0 Or iYPosDivider <> 0) Then
            GridXYSetup.Item(0, iIconDividerRow - 1).Value = CStr(iXPosDivider)
            GridXYSetup.Item(1, iIconDividerRow - 1).Value = CStr(iImageHeight - (iYPosDivider + 1))
            GridXYSetup.Item(2, iIconDividerRow - 1).Value = "n/a"
        End If


        ' Leaves before the error label so normal flow does not run the handler.
        Exit Sub

DrawSetupGrid_Error:
        cLocation = "formXY: DrawSetupGrid"     'set the local error message
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Colours the value cell (column 2) of the colour rows. iXYColorType chooses how the swatch is
    ''' shown, and iXYColorType 4 repeats the same choice through iXYImageColorType.
    ''' </summary>
    Private Sub DrawSetupGridColor()
        On Error GoTo DrawSetupGridColor_Error
        ' Nothing has been picked, so there is no colour to show.
        If iXPosColor = 0 And iYPosColor = 0 And iXPosColorGrid = 0 And iYPosColorGrid = 0 Then Exit Sub

        ' Types 1 and 3 show the stored RGB unchanged.
        If iXYColorType = 1 Then
            GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(iRGB4A, iRGB5A, iRGB6A)
        End If

        ' Type 2 without filter 2 shows the complement of the stored colour: (10, 200, 255) shows
        ' as (245, 55, 0).
        If iXYColorType = 2 And iXYGridFilter <> 2 Then
            GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(255 - iRGB4A, 255 - iRGB5A, 255 - iRGB6A)
        End If

        If iXYColorType = 2 And iXYGridFilter = 2 Then
            ' In filter mode an unset data row defaults to 1 and an unset grid row to 2. These are
            ' written back to shared state, so later writes in DrawSetupGrid use the same rows.
            If (iIconDataRow = 0) Then iIconDataRow = 1
            If (iIconGridRow = 0) Then iIconGridRow = 2
            ' Positions of zero or below reset the swatch to the column 0 colour. Positive
            ' positions show a grey of 255 minus the filter value, so iFilterDataColor 55 gives
            ' (200, 200, 200).
            If (iXPosColor <= 0) Or (iYPosColor <= 0) Then GridXYSetup.Item(2, iIconDataRow - 1).Style.BackColor = GridXYSetup.Item(0, iIconDataRow - 1).Style.BackColor
            If (iXPosColorGrid <= 0) Or (iYPosColorGrid <= 0) Then GridXYSetup.Item(2, iIconGridRow - 1).Style.BackColor = GridXYSetup.Item(0, iIconGridRow - 1).Style.BackColor
            If iXPosColor > 0 And iYPosColor > 0 Then GridXYSetup.Item(2, iIconDataRow - 1).Style.BackColor = Color.FromArgb(255 - iFilterDataColor, 255 - iFilterDataColor, 255 - iFilterDataColor)
            If iXPosColorGrid > 0 And iYPosColorGrid > 0 Then GridXYSetup.Item(2, iIconGridRow - 1).Style.BackColor = Color.FromArgb(255 - iFilterGridColor, 255 - iFilterGridColor, 255 - iFilterGridColor)
        End If

        If iXYColorType = 3 Then
            GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(iRGB4A, iRGB5A, iRGB6A)
        End If

        ' Image colour mode relabels the colour row's header, then applies the same three cases as
        ' above, chosen by iXYImageColorType.
        If iXYColorType = 4 Then
            If iIconColorRow <> 0 Then
                GridXYSetup.Rows.Item(iIconColorRow - 1).HeaderCell.Value = "Bk Color"
            End If
            If iXYImageColorType = 1 Then
                GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(iRGB4A, iRGB5A, iRGB6A)
            End If

            If iXYImageColorType = 2 And iXYGridFilter <> 2 Then
                GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(255 - iRGB4A, 255 - iRGB5A, 255 - iRGB6A)
            End If

            If iXYImageColorType = 2 And iXYGridFilter = 2 Then
                If (iIconDataRow = 0) Then iIconDataRow = 1
                If (iIconGridRow = 0) Then iIconGridRow = 2
                If (iXPosColor <= 0) Or (iYPosColor <= 0) Then GridXYSetup.Item(2, iIconDataRow - 1).Style.BackColor = GridXYSetup.Item(0, iIconDataRow - 1).Style.BackColor
                If (iXPosColorGrid <= 0) Or (iYPosColorGrid <= 0) Then GridXYSetup.Item(2, iIconGridRow - 1).Style.BackColor = GridXYSetup.Item(0, iIconGridRow - 1).Style.BackColor
                If iXPosColor > 0 And iYPosColor > 0 Then GridXYSetup.Item(2, iIconDataRow - 1).Style.BackColor = Color.FromArgb(255 - iFilterDataColor, 255 - iFilterDataColor, 255 - iFilterDataColor)
                If iXPosColorGrid > 0 And iYPosColorGrid > 0 Then GridXYSetup.Item(2, iIconGridRow - 1).Style.BackColor = Color.FromArgb(255 - iFilterGridColor, 255 - iFilterGridColor, 255 - iFilterGridColor)
            End If

            If iXYImageColorType = 3 Then
                GridXYSetup.Item(2, iIconColorRow - 1).Style.BackColor = Color.FromArgb(iRGB4A, iRGB5A, iRGB6A)
            End If
        End If

        Exit Sub

DrawSetupGridColor_Error:
        cLocation = "formXY: DrawSetupGridColor"     'set the local error message
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Rebuilds the data grid with one row per point. The point arrays are 1-based while grid rows
    ''' are 0-based, hence the i - 1 offsets.
    ''' </summary>
    Public Sub DrawDataGrid()
        On Error GoTo DrawDataGrid_Error

        ' With no points the grid is emptied and the routine stops before touching the last row.
        If iXYNum = 0 Then
            GridXYData.Rows.Clear()
            Exit Sub
        End If

        ' The wait cursor covers the fill loop and is restored only on the normal path.
        Me.Cursor = Cursors.WaitCursor
        GridXYData.Rows.Clear()
        ' Setting RowCount creates all iXYNum rows before they are filled.
        GridXYData.RowCount = iXYNum
        GridXYData.Select()

        For i = 1 To iXYNum
            GridXYData.Rows.Item(i - 1).HeaderCell.Value = CStr(i)

            ' sPolarVar(7) picks the display: 0 shows the Cartesian pair as stored and 1 shows the
            ' converted polar pair. Any other value leaves the cells blank.
            If sPolarVar(7) = 0 Then
                GridXYData.Item(0, i - 1).Value = CStr(sXTT(i))
                GridXYData.Item(1, i - 1).Value = CStr(sYTT(i))
            End If
            If sPolarVar(7) = 1 Then
                ' The point goes in through slots 9 and 10, and the converted pair is read back
                ' from slots 11 and 12 after ConvertPolar returns.
                sPolarVar(9) = sXTT(i)
                sPolarVar(10) = sYTT(i)
                formSave.ConvertPolar()
                GridXYData.Item(0, i - 1).Value = CStr(sPolarVar(11))
                GridXYData.Item(1, i - 1).Value = CStr(sPolarVar(12))
            End If
            ' When iLocalExit is 1 filling stops early, and the rows after the current one stay
            ' blank.
            If iLocalExit = 1 Then Exit For
        Next i
        GridXYData.ClearSelection()

        ' Making the last row current scrolls the grid to the newest point, which is then
        ' selected.
        If iXYNum > 0 Then GridXYData.CurrentCell = GridXYData.Item(0, iXYNum - 1)
        GridXYData.Rows.Item(iXYNum - 1).Selected = True
        Me.Cursor = Cursors.Default

        If Not (GridXYData.Visible) Then GridXYData.Visible = True
        Exit Sub

DrawDataGrid_Error:
        cLocation = "formXY: DrawDataGrid"     'set the local error message
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Appends one row for the newest point. The grid must already hold iXYNum - 1 rows so the
    ''' added row lands at index iXYNum - 1 and gets header iXYNum.
    ''' </summary>
    Private Sub DrawDataGridAdd()
        On Error GoTo DrawDataGridAdd_Error

        GridXYData.Rows.Add()
        GridXYData.Rows.Item(iXYNum - 1).HeaderCell.Value = CStr(iXYNum)

        If sPolarVar(7) = 0 Then
            GridXYData.Item(0, iXYNum - 1).Value = CStr(sXTT(iXYNum))
            GridXYData.Item(1, iXYNum - 1).Value = CStr(sYTT(iXYNum))
        End If
        If sPolarVar(7) = 1 Then
            sPolarVar(9) = sXTT(iXYNum)
            sPolarVar(10) = sYTT(iXYNum)
            formSave.ConvertPolar()
            GridXYData.Item(0, iXYNum - 1).Value = CStr(sPolarVar(11))
            GridXYData.Item(1, iXYNum - 1).Value = CStr(sPolarVar(12))
        End If
        ' Only scan modes 4 and 5 move the current cell to the new row. Other modes just select it
        ' without scrolling.
        If (iXYScanModeType = 4 Or _
            iXYScanModeType = 5) And _
            iXYNum > 0 Then GridXYData.CurrentCell = GridXYData.Item(0, iXYNum - 1)
        GridXYData.Rows.Item(iXYNum - 1).Selected = True

        ' The grid is shown after its first point is added, if it was hidden.
        If Not (GridXYData.Visible) Then GridXYData.Visible = True
        Exit Sub

DrawDataGridAdd_Error:
        cLocation = "formXY: DrawDataGridAdd"     'set the local error message
        GeneralErrorHandler()
    End Sub

End Class
