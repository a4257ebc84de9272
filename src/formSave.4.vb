' Two grids on formSave are handled here: an (x,y) grid filled by pasting tab-separated clipboard
' text and then stored into the sXTT/sYTT arrays, and a per-segment gel grid whose columns are
' switched on and off by checkboxes. PasteXYData is a two-press action driven by
' ButtonViewXYCopy's caption: "Paste" fills and checks the grid and, on success, relabels the
' button "Accept"; the next press copies the grid into the arrays. ShowViewGel sets up the gel
' panel for the mode in cSavePage, restores checkbox states from the iGelColumn* flags, makes the
' panel visible and calls ShowGelColumns, which writes the checkbox states back to those flags and
' to column visibility. CheckBoxChanged routes every checkbox toggle to ShowGelColumns, which does
' nothing while PanelViewGel is hidden.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing


Partial Public Class formSave
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Two-stage handler keyed on the button caption: the "Accept" branch stores grid values that
    ''' an earlier "Paste" press already validated, and the "Paste" branch refills the grid from the
    ''' clipboard and switches the caption to "Accept" only when every row passes its checks.
    ''' </summary>
    Private Sub PasteXYData()

        ' Any runtime error jumps to PasteXYDataError, which restores both cursors before
        ' reporting, so the wait cursor never stays on after a failure.
        On Error GoTo PasteXYDataError

        If ButtonViewXYCopy.Text = "Accept" Then

            Me.Cursor = Cursors.WaitCursor
            DataGridViewXY.Cursor = Cursors.WaitCursor

            ' Old values are cleared before the grid is copied in, so no points from an earlier
            ' data set survive past the new count.
            ClearXYData()

            ' The arrays are 1-based while grid rows are 0-based, so grid row n-1 lands at index
            ' n; a 3-row grid fills sXTT(1) to sXTT(3) and sets iXYNum to 3.
            iXYNum = DataGridViewXY.RowCount

            Dim n As Integer
            For n = 1 To iXYNum
                sXTT(n) = myCSng(DataGridViewXY(0, n - 1).Value)
                sYTT(n) = myCSng(DataGridViewXY(1, n - 1).Value)

            Next n

            ' Flags the data as changed so a save prompt can follow.
            bSavePrompt = True

            Me.Cursor = Cursors.Default
            DataGridViewXY.Cursor = Cursors.Default

            ' The cancel button's handler is called directly, with no sender, once the points are
            ' stored.
            ButtonViewCancel_Click(Nothing, System.EventArgs.Empty)

        End If


        If ButtonViewXYCopy.Text = "Paste" Then

            Me.Cursor = Cursors.WaitCursor
            DataGridViewXY.Cursor = Cursors.WaitCursor

            ' Rows split on either CR or LF, and RemoveEmptyEntries drops the empty piece between
            ' CR and LF as well as blank lines. Columns split on tab only and keep empty cells.
            Dim iRowSplits() As Char = New Char() {ControlChars.Cr, ControlChars.Lf}
            Dim iColSplits() As Char = New Char() {ControlChars.Tab}

            Dim ClpbrdData As IDataObject = Clipboard.GetDataObject()
            ' GetData returns Nothing when no text format is on the clipboard; the Split below
            ' then raises an error that lands in PasteXYDataError, whose message says the
            ' clipboard should hold text.
            Dim s As String = ClpbrdData.GetData(DataFormats.Text)
            Dim iRows() As String = s.Split(iRowSplits, StringSplitOptions.RemoveEmptyEntries)

            ' Both offsets stay zero, so pasting always starts at the top-left cell; they only
            ' shift the row and column indexes used below.
            Dim iRow As Integer = 0
            Dim iCol As Integer = 0

            ' The grid is emptied and then grown to one row per clipboard line; for example, 5
            ' non-empty lines give Rows.Add(5).
            DataGridViewXY.Rows.Clear()
            If DataGridViewXY.Rows.Count < iRow + iRows.Length Then
                ' If there are more rows in the clipboard than
                ' in the grid view, add more rows to the grid view
                DataGridViewXY.Rows.Add(iRow + iRows.Length - _
                    DataGridViewXY.Rows.Count)
            End If

            ' Caps the grid at iXYMaxNum rows before any cell is written, so the loop below never
            ' addresses a row beyond the cap.
            If DataGridViewXY.RowCount > iXYMaxNum Then
                DataGridViewXY.RowCount = iXYMaxNum
            End If

            DataGridViewXY.ClearSelection()

            Dim r As Integer
            r = 0
            While r < iRows.Length
                Dim iCols() As String = _
                    iRows(r).Split(iColSplits)
                Dim c As Integer
                ' Clipboard columns beyond the grid's last column are dropped; on a two-column
                ' grid, "1<TAB>2<TAB>3" keeps only 1 and 2.
                For c = 0 To iCols.Length - 1
                    ' If there are more columns in the clipboard
                    ' than in the grid view, skip......
                    If DataGridViewXY.ColumnCount - 1 < iCol + c Then
                        Continue For
                    End If
                    DataGridViewXY.Rows(iRow + r). _
                        Cells(iCol + c).Value = iCols(c)
                Next c
                ' r is advanced before the header is set, so the row at index r-1 gets the 1-based
                ' label r.
                r = r + 1
                DataGridViewXY.Rows(r - 1).HeaderCell.Value = CStr(r)

                ' The limit is tested after each stored row, so at most iXYMaxNum rows are filled
                ' before the loop stops with a warning.
                If r >= iXYMaxNum Then
                    MessageBox.Show("Maximum number of (x,y) data points is " & iXYMaxNum & _
                        ". Paste operation truncated.", "Maximum Data Points", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit While
                End If

            End While ' While r < iRows.Length

            ' r stays 0 only when the clipboard text had no non-empty lines; the grid is then left
            ' empty and the caption unchanged.
            If r = 0 Then
                Me.Cursor = Cursors.Default
                DataGridViewXY.Cursor = Cursors.Default
                MessageBox.Show("No (x,y) data present in clipboard.", "No Data Present", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If


            ' Each pasted row must hold numeric text in both column 0 and column 1. The first
            ' failure clears the grid and leaves the sub with the caption still "Paste", so
            ' nothing reaches the arrays.
            If r > 0 Then

                Dim iRowCnt As Integer
                For iRowCnt = 1 To r

                    If Not IsNumeric(DataGridViewXY(0, iRowCnt - 1).Value) Or _
                   Not IsNumeric(DataGridViewXY(1, iRowCnt - 1).Value) Then

                        Me.Cursor = Cursors.Default
                        DataGridViewXY.Cursor = Cursors.Default
                        MessageBox.Show("Clipboard data contains non-numeric data..." & vbCrLf & vbCrLf & _
                                        "Row: " & iRowCnt & vbCrLf & _
                                        DataGridViewXY(0, iRowCnt - 1).Value & _
                                        "   |   " & _
                                        DataGridViewXY(1, iRowCnt - 1).Value & vbCrLf & vbCrLf & _
                                        "Paste operation Canceled!", "Non-Numeric Data", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        DataGridViewXY.Rows.Clear()
                        Exit Sub
                    End If

                    Dim i As Integer

                    ' Every character of the x cell is checked against the system's decimal style:
                    ' iNumberFormat 0 rejects any comma and 1 rejects any period. For example,
                    ' "1,5" is refused under format 0, and so is a thousands separator such as
                    ' "1,000". Mid is 1-based, matching i running from 1 to Len.
                    For i = 1 To Len(DataGridViewXY(0, iRowCnt - 1).Value)
                        If (iNumberFormat = 0 And Mid(DataGridViewXY(0, iRowCnt - 1).Value, i, 1) = ",") Or _
                                 (iNumberFormat = 1 And Mid(DataGridViewXY(0, iRowCnt - 1).Value, i, 1) = ".") Then
                            Me.Cursor = Cursors.Default
                            DataGridViewXY.Cursor = Cursors.Default
                            If iNumberFormat = 0 Then
                                MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)" & vbCrLf & vbCrLf & _
                                                "Unable to paste data containing commas (,)" & vbCrLf & _
                                                "Row: " & iRowCnt & _
                                                "   |   " & _
                                                DataGridViewXY(0, iRowCnt - 1).Value & vbCrLf & vbCrLf & _
                                                "Paste operation Canceled!", "Number Format Error", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                            If iNumberFormat = 1 Then
                                MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)" & vbCrLf & vbCrLf & _
                                                "Unable to paste data containing periods (.)" & vbCrLf & _
                                                "Row: " & iRowCnt & _
                                                "   |   " & _
                                                DataGridViewXY(0, iRowCnt - 1).Value & vbCrLf & vbCrLf & _
                                                "Paste operation Canceled!", "Number Format Error", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If

                            DataGridViewXY.Rows.Clear()
                            Exit Sub
                        End If
                    Next

                    ' The same separator check is applied to the y cell (column 1), with the same
                    ' clear-and-exit on a match.
                    For i = 1 To Len(DataGridViewXY(1, iRowCnt - 1).Value)
                        If (iNumberFormat = 0 And Mid(DataGridViewXY(1, iRowCnt - 1).Value, i, 1) = ",") Or _
                                 (iNumberFormat = 1 And Mid(DataGridViewXY(1, iRowCnt - 1).Value, i, 1) = ".") Then
                            Me.Cursor = Cursors.Default
                            DataGridViewXY.Cursor = Cursors.Default
                            If iNumberFormat = 0 Then
                                MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)" & vbCrLf & vbCrLf & _
                                                "Unable to paste data containing commas (,)" & vbCrLf & _
                                                "Row: " & iRowCnt & _
                                                 "   |   " & _
                                                DataGridViewXY(1, iRowCnt - 1).Value & vbCrLf & vbCrLf & _
                                                "Paste operation Canceled!", "Number Format Error", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                            If iNumberFormat = 1 Then
                                MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)" & vbCrLf & vbCrLf & _
                                                "Unable to paste data containing periods (.)" & vbCrLf & _
                                                "Row: " & iRowCnt & _
                                                "   |   " & _
                                                DataGridViewXY(1, iRowCnt - 1).Value & vbCrLf & vbCrLf & _
                                                "Paste operation Canceled!", "Number Format Error", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                            DataGridViewXY.Rows.Clear()
                            Exit Sub
                        End If
                    Next

                Next iRowCnt

                Me.Cursor = Cursors.Default
                DataGridViewXY.Cursor = Cursors.Default

                ' Reached only when every row has passed both checks; the next press of the button
                ' runs the "Accept" branch above.
                ButtonViewXYCopy.Text = "Accept"

            End If

        End If

        Exit Sub

' Cursors are reset first, then a message built from Err.Description and cLocation is shown.
' Err.Clear resets the error state after the report.
PasteXYDataError:
        cLocation = "formSave: PasteXYData"
        Me.Cursor = Cursors.Default
        DataGridViewXY.Cursor = Cursors.Default
        If Err.Number <> 0 Then
            cMessage = "Data format not recognized... the clipboard should only contain text data." _
                + vbCrLf + vbCrLf + "A general error of type..." + vbCrLf + "   ' " _
                + Err.Description + "'" + vbCrLf + vbCrLf + "occurred in module... " _
                + vbCrLf + "   '" + cLocation + "'" + vbCrLf + vbCrLf + vbCrLf _
                + "Please contact customer support if this error persists:" + vbCrLf _
                + vbCrLf + "Example Software, Inc." + vbCrLf _
                + "Tel: 1-555-010-0100 (U.S.A)" + vbCrLf + "E-mail: info@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Prepares and fills the gel grid for one of four modes in cSavePage (ViewGel, CopyGel,
    ''' SaveGel, PrintGel), one row per segment from the 1-based segment arrays, plus an optional
    ''' sequence row at the end.
    ''' </summary>
    Private Sub ShowViewGel()

        Dim iSeg As Integer

        On Error GoTo ShowViewGelError

        ' Escape maps to the cancel button in every mode; the Enter target is chosen by mode just
        ' below.
        CancelButton = ButtonViewGelCancel
        DataGridViewGel.TopLeftHeaderCell.Value = "Segment"

        If cSavePage = "ViewGel" Then
            Me.AcceptButton = ButtonViewGelCancel
        End If

        If cSavePage = "CopyGel" Or cSavePage = "SaveGel" Or cSavePage = "PrintGel" Then
            Me.AcceptButton = ButtonViewGelCopy
        End If

        ' Set-up the form header

        If cSavePage = "ViewGel" Then
            ' The view-only mode disables clipboard copy and single-selects, hides the copy
            ' button, and moves the cancel button, relabelled "Close", into its place.
            Me.Text = "View gel Data Values"
            DataGridViewGel.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
            DataGridViewGel.MultiSelect = False
            ButtonViewGelCancel.Text = "Close"
            ButtonViewGelCancel.Top = ButtonViewGelCopy.Top
            ButtonViewGelCopy.Visible = False
        End If
        If cSavePage = "CopyGel" Then
            Me.Text = "Copy gel Data to Clipboard"
            ' Only the copy mode allows multi-select and copies cells together with their header
            ' text.
            DataGridViewGel.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            DataGridViewGel.MultiSelect = True
        End If
        If cSavePage = "SaveGel" Then
            Me.Text = "Save gel Data"
            DataGridViewGel.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
            DataGridViewGel.MultiSelect = False
            ' Save and print modes reuse the copy button under a new caption, and enable it
            ' explicitly.
            ButtonViewGelCopy.Text = "Save"
            ButtonViewGelCopy.Enabled = True
        End If
        If cSavePage = "PrintGel" Then
            Me.Text = "Print gel Data"
            DataGridViewGel.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
            DataGridViewGel.MultiSelect = False
            ButtonViewGelCopy.Text = "Print"
            ButtonViewGelCopy.Enabled = True
        End If


        ' Checkbox states are restored from the saved flags. Each assignment raises
        ' CheckedChanged, but ShowGelColumns returns at once while PanelViewGel is still hidden,
        ' so the columns are applied once, after the panel is shown.
        If iGelColumnPixelTotal = 1 Then
            CheckBoxPixelTotal.Checked = True
        End If
        If iGelColumnConcentration = 1 Then
            CheckBoxConcentration.Checked = True
        End If
        If iGelColumnYPosition = 1 Then
            CheckBoxYPosition.Checked = True
        End If
        If iGelColumnRelMobility = 1 Then
            CheckBoxRelMobility.Checked = True
        End If
        If iGelColumnMolWeight = 1 Then
            CheckBoxMolWeight.Checked = True
        End If
        If iGelColumnPixelTotalPct = 1 Then
            CheckBoxPixelTotalPct.Checked = True
        End If
        If iGelColumnSegSize = 1 Then
            CheckBoxSegSize.Checked = True
        End If
        If iGelColumnSegSizePct = 1 Then
            CheckBoxSegSizePct.Checked = True
        End If
        If iGelColumnMaximumPixel = 1 Then
            CheckBoxMaximumPixel.Checked = True
        End If
        If iGelColumnAveragePixel = 1 Then
            CheckBoxAveragePixel.Checked = True
        End If

        ' The panel must be visible before ShowGelColumns is called, or its early-exit guard skips
        ' all column updates.
        PanelViewGel.Visible = True

        ShowGelColumns()

        Me.Cursor = Cursors.WaitCursor
        DataGridViewGel.Cursor = Cursors.WaitCursor

        ' When a sequence string is present, one extra row is reserved after the segments to hold
        ' it.
        If cSequenceString = "" Then
            DataGridViewGel.RowCount = iGelNum
        Else
            DataGridViewGel.RowCount = iGelNum + 1
        End If

        DataGridViewGel.Select()

        For iSeg = 1 To iGelNum
            ' DoEvents lets pending window messages run between rows while the wait cursor is
            ' shown.
            Application.DoEvents()

            ' Grid rows are 0-based and segment arrays 1-based, so segment iSeg fills row iSeg-1.
            DataGridViewGel.Rows(iSeg - 1).HeaderCell.Value = cSegName(iSeg)

            ' bNormalizeFlag picks the source for PixelTotal: adjusted totals in general format,
            ' or normalized totals rounded to two decimals.
            If bNormalizeFlag = False Then
                DataGridViewGel("PixelTotal", iSeg - 1).Value = sSegPixelTotalAdj(iSeg).ToString("G")
            End If

            If bNormalizeFlag = True Then
                DataGridViewGel("PixelTotal", iSeg - 1).Value = sSegPixelTotalNorm(iSeg).ToString("0.00")
            End If

            ' A flag of 1 marks the concentration with a trailing "*"; any flag other than 0 or 1
            ' leaves the cell unset by this loop. The molecular weight below follows the same
            ' rule.
            If iSegConcentrationFlag(iSeg) = 0 Then
                DataGridViewGel("Concentration", iSeg - 1).Value = sSegConcentration(iSeg).ToString("G")
            End If
            If iSegConcentrationFlag(iSeg) = 1 Then
                DataGridViewGel("Concentration", iSeg - 1).Value = sSegConcentration(iSeg).ToString("G") & "*"
            End If

            DataGridViewGel("YPosition", iSeg - 1).Value = sSegYPosition(iSeg).ToString("0")

            ' A zero mobility is shown as "0" by the general format instead of "0.0000"; all
            ' non-zero values use four decimals.
            If sSegRelMobility(iSeg) = 0 Then
                DataGridViewGel("RelMobility", iSeg - 1).Value = sSegRelMobility(iSeg).ToString("G")
            End If
            If sSegRelMobility(iSeg) <> 0 Then
                DataGridViewGel("RelMobility", iSeg - 1).Value = sSegRelMobility(iSeg).ToString("0.0000")
            End If

            If iSegMolWeightFlag(iSeg) = 0 Then
                DataGridViewGel("MolWeight", iSeg - 1).Value = sSegMolWeight(iSeg).ToString("G")
            End If
            If iSegMolWeightFlag(iSeg) = 1 Then
                DataGridViewGel("MolWeight", iSeg - 1).Value = sSegMolWeight(iSeg).ToString("G") & "*"
            End If

            DataGridViewGel("PixelTotalPct", iSeg - 1).Value = sSegPixelTotalPct(iSeg).ToString("0.00")

            DataGridViewGel("SegSize", iSeg - 1).Value = sSegSize(iSeg).ToString("0")

            DataGridViewGel("SegSizePct", iSeg - 1).Value = sSegSizePct(iSeg).ToString("0.00")

            DataGridViewGel("MaximumPixel", iSeg - 1).Value = sSegMaximumPixel(iSeg).ToString("0")

            DataGridViewGel("AveragePixel", iSeg - 1).Value = sSegAveragePixel(iSeg).ToString("0.00")

            ' iLocalExit is checked after each row; a value of 1 stops filling early, leaving the
            ' later rows empty.
            If iLocalExit = 1 Then
                Exit For
            End If

        Next

        ' The sequence text goes into the PixelTotal column of the extra row at index iGelNum, the
        ' row just after the last segment.
        If cSequenceString <> "" Then
            DataGridViewGel.Rows(iGelNum).HeaderCell.Value = "(Sequence)"
            DataGridViewGel("PixelTotal", iGelNum).Value = cSequenceString
        End If

        Me.Cursor = Cursors.Default
        DataGridViewGel.Cursor = Cursors.Default

        ' Header width is sized to the displayed segment names after all headers are set.
        DataGridViewGel.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders

        DataGridViewGel.ClearSelection()

        Exit Sub

ShowViewGelError:

        ' Records the location before calling the shared error handler.
        cLocation = "formSave: ShowViewGel"
        GeneralErrorHandler()

    End Sub


    ''' <summary>
    ''' Mirrors each of the ten checkboxes into its iGelColumn* flag (1 when checked, 0 otherwise)
    ''' and into the matching column's Visible property. The flags outlive the panel, so the next
    ''' ShowViewGel restores the same column choice. Column names here must match the names
    ''' ShowViewGel uses to fill cells.
    ''' </summary>
    Private Sub ShowGelColumns()

        On Error GoTo ShowGelColumnsError

        ' Returns while the panel is hidden, which makes the CheckedChanged events raised during
        ' ShowViewGel's setup do nothing.
        If PanelViewGel.Visible = False Then
            Exit Sub
        End If

        If CheckBoxPixelTotal.Checked = True Then
            iGelColumnPixelTotal = 1
            DataGridViewGel.Columns("PixelTotal").Visible = True
        Else
            iGelColumnPixelTotal = 0
            DataGridViewGel.Columns("PixelTotal").Visible = False
        End If

        If CheckBoxConcentration.Checked = True Then
            iGelColumnConcentration = 1
            DataGridViewGel.Columns("Concentration").Visible = True
        Else
            iGelColumnConcentration = 0
            DataGridViewGel.Columns("Concentration").Visible = False
        End If

        If CheckBoxYPosition.Checked = True Then
            iGelColumnYPosition = 1
            DataGridViewGel.Columns("YPosition").Visible = True
        Else
            iGelColumnYPosition = 0
            DataGridViewGel.Columns("YPosition").Visible = False
        End If

        If CheckBoxRelMobility.Checked = True Then
            iGelColumnRelMobility = 1
            DataGridViewGel.Columns("RelMobility").Visible = True
        Else
            iGelColumnRelMobility = 0
            DataGridViewGel.Columns("RelMobility").Visible = False
        End If

        If CheckBoxMolWeight.Checked = True Then
            iGelColumnMolWeight = 1
            DataGridViewGel.Columns("MolWeight").Visible = True
        Else
            iGelColumnMolWeight = 0
            DataGridViewGel.Columns("MolWeight").Visible = False
        End If

        If CheckBoxPixelTotalPct.Checked = True Then
            iGelColumnPixelTotalPct = 1
            DataGridViewGel.Columns("PixelTotalPct").Visible = True
        Else
            iGelColumnPixelTotalPct = 0
            DataGridViewGel.Columns("PixelTotalPct").Visible = False
        End If

        If CheckBoxSegSize.Checked = True Then
            iGelColumnSegSize = 1
            DataGridViewGel.Columns("SegSize").Visible = True
        Else
            iGelColumnSegSize = 0
            DataGridViewGel.Columns("SegSize").Visible = False
        End If

        If CheckBoxSegSizePct.Checked = True Then
            iGelColumnSegSizePct = 1
            DataGridViewGel.Columns("SegSizePct").Visible = True
        Else
            iGelColumnSegSizePct = 0
            DataGridViewGel.Columns("SegSizePct").Visible = False
        End If

        If CheckBoxMaximumPixel.Checked = True Then
            iGelColumnMaximumPixel = 1
            DataGridViewGel.Columns("MaximumPixel").Visible = True
        Else
            iGelColumnMaximumPixel = 0
            DataGridViewGel.Columns("MaximumPixel").Visible = False
        End If

        If CheckBoxAveragePixel.Checked = True Then
            iGelColumnAveragePixel = 1
            DataGridViewGel.Columns("AveragePixel").Visible = True
        Else
            iGelColumnAveragePixel = 0
            DataGridViewGel.Columns("AveragePixel").Visible = False
        End If

        Exit Sub
ShowGelColumnsError:

        ' Records the location before calling the shared error handler.
        cLocation = "formSave: ShowGelColumns"
        GeneralErrorHandler()

    End Sub


    ''' <summary>
    ''' Shared handler for all ten column checkboxes; any toggle re-applies every column's
    ''' visibility and flag, not just the one that changed.
    ''' </summary>
    Private Sub CheckBoxChanged( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckBoxAveragePixel.CheckedChanged, _
    CheckBoxMaximumPixel.CheckedChanged, CheckBoxSegSizePct.CheckedChanged, _
    CheckBoxSegSize.CheckedChanged, CheckBoxPixelTotalPct.CheckedChanged, _
    CheckBoxMolWeight.CheckedChanged, CheckBoxRelMobility.CheckedChanged, _
    CheckBoxYPosition.CheckedChanged, CheckBoxConcentration.CheckedChanged, _
    CheckBoxPixelTotal.CheckedChanged

        ShowGelColumns()

    End Sub


End Class
