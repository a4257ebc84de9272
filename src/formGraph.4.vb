' Moves the graph's left and right cursors by keyboard step or mouse click, sets the axis limits
' and cursor positions after data are loaded or sorted, erases points inside an eraser box with
' undo records, and loads a smoothing constant table. These routines share form-level state: the
' 1-based X/Y arrays sXTT and sYTT with count iXYNum, the cursor indices iLCP and iRCP, and the
' permitted range iLCPP..iRCPP inside which the cursors may move. GSSortXData reorders the arrays
' and calls GSDetermineMinMax, which sets the limits and raises iCursorResetFlag so the next
' GSSetCursorLocations puts the cursors at the points nearest the axis ends. Both move routines
' finish through PBLCOn or PBRCOn, which make the moved cursor active and select its row in the
' data grid.
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

#Region "Declarations for Module: formGraph"

#Region "Form Level Variables"

    '   Graph Frame Corners
    '   Data Points


#End Region

#Region "Move and Change Graph Cursors"

    ''' <summary>
    ''' Moves the active cursor (iGraphCursor 1 = left, 2 = right) by iCursorMove array positions,
    ''' refusing any move that would put the left cursor at or past the right one or the right at or
    ''' before the left.
    ''' </summary>
    Private Sub PBMoveCursorKeyboard()

        On Error GoTo PROC_ERR

        ' Lets pending window messages be handled before the cursor state is read.
        Application.DoEvents()

        ' Clamps the permitted range to the array bounds 1..iXYNum before it is used as a move
        ' limit.
        If iLCPP < 1 Then iLCPP = 1
        If iRCPP > iXYNum Then iRCPP = iXYNum

        ' A multi-point step that would overshoot the permitted range or reach the other cursor is
        ' cut to a single step in the same direction, so the cursor can still creep up to the
        ' limit. Example: left cursor at 5, right at 8, step 10: 5 + 10 reaches 8, so the step
        ' becomes 1 and the cursor moves to 6.
        If ((iGraphCursor = 1 And Math.Abs(iCursorMove) > 1 And ((iLCP + iCursorMove < iLCPP) Or (iLCP + iCursorMove >= iRCP))) Or _
            (iGraphCursor = 2 And Math.Abs(iCursorMove) > 1 And ((iRCP + iCursorMove > iRCPP) Or (iRCP + iCursorMove <= iLCP)))) Then
            ' Dividing by the magnitude leaves only the sign, +1 or -1.
            iCursorMove = iCursorMove / Math.Abs(iCursorMove)
        End If


        ' Even a single step is refused when it would land on or past the other cursor; the
        ' message explains why and, depending on sort order and X direction, how to reach that
        ' point.
        If (iGraphCursor = 1 And iLCP + iCursorMove >= iRCP) Or (iGraphCursor = 2 And iRCP + iCursorMove <= iLCP) Then

            'Make sure that Cursors are not swapped because of unsorted data
            TestSortStatus()
            If iGraphCursor = 1 Then cMessage = "The Left Cursor cannot cross the Right Cursor in array order."
            If iGraphCursor = 2 Then cMessage = "The Right Cursor cannot cross the Left Cursor in array order."
            ' When the sort flag matches the X direction the data order agrees with the axis, so
            ' the only remedy offered is using the other cursor.
            If (iGraphDirectionX = 1 And iGraphSortXFlag = 1) Or _
               (iGraphDirectionX = 2 And iGraphSortXFlag = 2) Then
                cMessage = cMessage & vbCrLf & vbCrLf & "Switch Cursor to access that data point."
            End If
            If (iGraphDirectionX = 1 And iGraphSortXFlag = 2) Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The current X Direction is Low to High and the data are sorted High to Low, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                           "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            If (iGraphDirectionX = 2 And iGraphSortXFlag = 1) Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The current X Direction is High to Low and the data are sorted Low to High, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                           "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            ' Sort flag 3 is reported as unsorted X data.
            If iGraphSortXFlag = 3 Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The X axis data are not currently sorted, which may result in difficulties moving the graphic cursors. The X Axis data can be sorted by selecting the Sort Data button."
            End If

            MessageBox.Show(cMessage, "Graphic Cursors (Keyboard)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Here the left cursor is checked only against its lower limit iLCPP and the right only
        ' against its upper limit iRCPP, since the other side was already guarded by the crossing
        ' test above. A move that fails this check does nothing and shows no message.
        If iGraphCursor = 1 Then
            If iLCP + iCursorMove >= iLCPP Then
                iLCP = iLCP + iCursorMove
                ' Redraws the cursors before PBLCOn syncs the grid and menu state to the moved
                ' cursor.
                PBDrawCursor()
                PBLCOn()
            End If
        End If
        If iGraphCursor = 2 Then
            If iRCP + iCursorMove <= iRCPP Then
                iRCP = iRCP + iCursorMove
                PBDrawCursor()
                PBRCOn()
            End If
        End If
        Return

' Any runtime error records this routine's name in cLocation and passes to the shared error
' handler.
PROC_ERR:
        cLocation = "formGraph: PBMoveCursorKeyboard"
        GeneralErrorHandler()
        Return

    End Sub
    ''' <summary>
    ''' Moves the active cursor to the data point whose X is nearest the clicked pixel column myX,
    ''' searching only inside the permitted range iLCPP..iRCPP.
    ''' </summary>
    Private Sub PBMoveCursorMouse(ByVal myX As Integer)

        On Error GoTo PROC_ERR

        Dim myBigXDifference As Single
        ' Nothing gives 0, which stays as the result only if the search loop never runs, that is
        ' when iLCPP > iRCPP.
        Dim myMinimumDistanceIndex As Integer = Nothing

        If iLCPP < 1 Then iLCPP = 1
        If iRCPP > iXYNum Then iRCPP = iXYNum

        'Find closest data point to mouse click
        Dim myXP As Single

        If iGraphScaleType = 1 Or iGraphScaleType = 2 Then
            ' Maps the pixel to data X linearly over the plot width (client width less iFrame2,
            ' offset by iFrame1). Example: iFrame1 50, client width 650, iFrame2 100, click at 325
            ' gives 275 / 550 = 0.5 of the span, so with limits 0 and 10 myXP is 5. When the X
            ' direction is reversed the limits are swapped, so the same formula runs from high to
            ' low.
            myXP = (CSng((myX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2) * (sGraphXmax - sGraphXmin))) + sGraphXmin
        End If

        If iGraphScaleType = 3 Or iGraphScaleType = 4 Then
            ' Log scale types interpolate in natural-log space, so myXP is a log value and every
            ' data X below is compared through Math.Log as well.
            myXP = (CSng((myX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2) * (Math.Log(sGraphXmax) - Math.Log(sGraphXmin)))) + CSng(Math.Log(sGraphXmin))
        End If


        ' The starting distance is that of the range-end point belonging to the active cursor, so
        ' the loop below always matches at least that point.
        If iGraphCursor = 1 And (iGraphScaleType = 1 Or iGraphScaleType = 2) Then myBigXDifference = Math.Abs(sXTT(iLCPP) - myXP)
        If iGraphCursor = 1 And (iGraphScaleType = 3 Or iGraphScaleType = 4) Then myBigXDifference = CSng(Math.Abs(Math.Log(sXTT(iLCPP)) - myXP))
        If iGraphCursor = 2 And (iGraphScaleType = 1 Or iGraphScaleType = 2) Then myBigXDifference = Math.Abs(sXTT(iRCPP) - myXP)
        If iGraphCursor = 2 And (iGraphScaleType = 3 Or iGraphScaleType = 4) Then myBigXDifference = CSng(Math.Abs(Math.Log(sXTT(iRCPP)) - myXP))

        Dim iXW As Integer

        ' Using <= means a tie goes to the later index; for example, points at X 4 and 6 with a
        ' click at 5 pick the point at 6.
        For iXW = iLCPP To iRCPP
            If (iGraphScaleType = 1 Or iGraphScaleType = 2) And Math.Abs(sXTT(iXW) - myXP) <= myBigXDifference Then
                myBigXDifference = Math.Abs(sXTT(iXW) - myXP)
                myMinimumDistanceIndex = iXW
            End If
            If (iGraphScaleType = 3 Or iGraphScaleType = 4) And Math.Abs(Math.Log(sXTT(iXW)) - myXP) <= myBigXDifference Then
                myBigXDifference = CSng(Math.Abs(Math.Log(sXTT(iXW)) - myXP))
                myMinimumDistanceIndex = iXW
            End If
        Next iXW

        ' Rejects a nearest point that would reach or cross the other cursor or lie outside the
        ' permitted range, with the same explanation that the keyboard routine gives.
        If (iGraphCursor = 1 And (myMinimumDistanceIndex >= iRCP Or myMinimumDistanceIndex < iLCPP)) Or (iGraphCursor = 2 And (myMinimumDistanceIndex <= iLCP Or myMinimumDistanceIndex > iRCPP)) Then

            'Make sure that Cursors are not swapped because of unsorted data
            TestSortStatus()
            If iGraphCursor = 1 Then cMessage = "The Left Cursor cannot cross the Right Cursor in array order."
            If iGraphCursor = 2 Then cMessage = "The Right Cursor cannot cross the Left Cursor in array order."
            If (iGraphDirectionX = 1 And iGraphSortXFlag = 1) Or _
               (iGraphDirectionX = 2 And iGraphSortXFlag = 2) Then
                cMessage = cMessage & vbCrLf & vbCrLf & "Switch Cursor to access that data point."
            End If
            If (iGraphDirectionX = 1 And iGraphSortXFlag = 2) Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The current X Direction is Low to High and the data are sorted High to Low, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                           "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            If (iGraphDirectionX = 2 And iGraphSortXFlag = 1) Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The current X Direction is High to Low and the data are sorted Low to High, which may result in difficulties moving the graphic cursors." & vbCrLf & vbCrLf & _
                           "The data can be sorted by selecting the Sort Data button, or the X direction can be selected from the Options menu."
            End If
            If iGraphSortXFlag = 3 Then
                cMessage = cMessage & vbCrLf & vbCrLf & _
                           "The X axis data are not currently sorted, which may result in difficulties moving the graphic cursors. The X Axis data can be sorted by selecting the Sort Data button."
            End If

            MessageBox.Show(cMessage, "Graphic Cursors (Mouse)", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        If iGraphCursor = 1 Then
            ' A click nearest the cursor's current point causes no redraw.
            If myMinimumDistanceIndex <> iLCP Then
                iLCP = myMinimumDistanceIndex
                PBDrawCursor()
                PBLCOn()
            End If
        End If
        If iGraphCursor = 2 Then
            If myMinimumDistanceIndex <> iRCP Then
                iRCP = myMinimumDistanceIndex
                PBDrawCursor()
                PBRCOn()
            End If
        End If

        Return

PROC_ERR:
        cLocation = "formGraph: PBMoveCursorMouse"
        GeneralErrorHandler()
        Return

    End Sub

    ''' <summary>
    ''' Makes the left cursor the active one: shows its marker, selects its row in the data grid and
    ''' switches the menu check and button images.
    ''' </summary>
    Private Sub PBLCOn()

        ' When the form is shown with both cursor markers hidden, both are brought back so the
        ' right marker does not stay hidden while the left one is active.
        If iFormGraphShown = 1 And _
           PictureBoxGraphLC.Visible = False And _
           PictureBoxGraphRC.Visible = False Then
            PictureBoxGraphLC.Visible = True
            PictureBoxGraphRC.Visible = True
        End If

        ' iGraphSkipFlag is 1 only while the grid's current cell and selection are changed below,
        ' and it is set back to 0 right after.
        iGraphSkipFlag = 1
        iGraphCursor = 1

        PictureBoxGraphLC.Visible = True

        ' Grid rows are 0-based and the arrays 1-based, so point iLCP is row iLCP - 1; the grid is
        ' touched only when its row count matches iXYNum.
        If GridGraphData.RowCount = iXYNum Then

            If iLCP > 0 Then
                GridGraphData.CurrentCell = GridGraphData.Item(0, iLCP - 1)
            End If
            GridGraphData.Rows(iLCP - 1).Selected = True
        End If
        iGraphSkipFlag = 0

        ' Menu checks and button images are swapped only when the left cursor was not already
        ' marked active.
        If mnusubGraphCursorLC.Checked = False Then
            mnusubGraphCursorLC.Checked = True
            mnusubGraphCursorRC.Checked = False
            ButtonGraphLC.Image = My.Resources.btnGraphLCOn
            ButtonGraphRC.Image = My.Resources.btnGraphRCOff
        End If

    End Sub
    ''' <summary>
    ''' Mirror of PBLCOn for the right cursor, using iRCP and setting iGraphCursor to 2.
    ''' </summary>
    Private Sub PBRCOn()

        If iFormGraphShown = 1 And _
           PictureBoxGraphLC.Visible = False And _
           PictureBoxGraphRC.Visible = False Then
            PictureBoxGraphLC.Visible = True
            PictureBoxGraphRC.Visible = True
        End If

        iGraphSkipFlag = 1
        iGraphCursor = 2

        PictureBoxGraphRC.Visible = True

        If GridGraphData.RowCount = iXYNum Then

            If iRCP > 0 Then
                GridGraphData.CurrentCell = GridGraphData.Item(0, iRCP - 1)
            End If
            'Assign the row as selected
            GridGraphData.Rows(iRCP - 1).Selected = True
        End If

        iGraphSkipFlag = 0

        If mnusubGraphCursorRC.Checked = False Then
            mnusubGraphCursorLC.Checked = False
            mnusubGraphCursorRC.Checked = True
            ButtonGraphLC.Image = My.Resources.btnGraphLCOff
            ButtonGraphRC.Image = My.Resources.btnGraphRCOn
        End If

    End Sub

#End Region

#Region "Graph Dialogue: Load Graph Dialogue"

    ''' <summary>
    ''' Sets the four axis limits from all the data 1..iXYNum, widening flat ranges and swapping the
    ''' ends of a reversed axis; myInteger is passed on to the identical-X check to choose its
    ''' message.
    ''' </summary>
    Private Sub GSDetermineMinMax(ByVal myInteger As Integer)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


        Dim myTemp As Single
        Dim myIndex As Integer

        ' The adjacent identical-X check runs only while iIdenticalXFlag is 0; after the user
        ' answers No there it is left at 1, and later calls skip it.
        If iIdenticalXFlag = 0 Then GSDetermineSameX(myInteger)

        ' Both limits start from the first point because index 0 of the arrays is not part of the
        ' data.
        sGraphXmin = sXTT(1)
        sGraphXmax = sXTT(1)
        sGraphYmin = sYTT(1)
        sGraphYmax = sYTT(1)

        TestSortStatus()
        For myIndex = 1 To iXYNum
            If sXTT(myIndex) < sGraphXmin Then sGraphXmin = sXTT(myIndex)
            If sXTT(myIndex) > sGraphXmax Then sGraphXmax = sXTT(myIndex)
            If sYTT(myIndex) < sGraphYmin Then sGraphYmin = sYTT(myIndex)
            If sYTT(myIndex) > sGraphYmax Then sGraphYmax = sYTT(myIndex)
        Next myIndex

        ' A flat axis gets a nonzero span from GSWidenedMax; for example, all X equal to 5 gives
        ' limits 5 and 5.5.
        If sGraphXmin = sGraphXmax Then sGraphXmax = GSWidenedMax(sGraphXmin)
        If sGraphYmin = sGraphYmax Then sGraphYmax = GSWidenedMax(sGraphYmin)

        'Swap X and Y limits if reversed Axis is desired
        If iGraphDirectionX = 2 Then
            ' After the swap sGraphXmin holds the larger value, and it is still the value mapped
            ' to pixel iFrame1, so the axis runs from high to low.
            myTemp = sGraphXmin
            sGraphXmin = sGraphXmax
            sGraphXmax = myTemp
        End If
        If iGraphDirectionY = 2 Then
            myTemp = sGraphYmin
            sGraphYmin = sGraphYmax
            sGraphYmax = myTemp
        End If

        ' Tells GSSetCursorLocations to put the cursors back at the points nearest the new axis
        ' ends instead of keeping their old positions.
        iCursorResetFlag = 1

        GraphMenuCheck()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' The top of an axis range whose two ends are both sMin: 10% above it, or 1 above it where
    ''' 10% adds nothing (sMin = 0), so the span that GSGetXP and GSGetYP divide by is never zero.
    ''' </summary>
    Private Function GSWidenedMax(ByVal sMin As Single) As Single
        ' Examples: 5 gives 5.5, -5 gives -4.5, and 0 gives 0, which equals sMin and so becomes 1
        ' on the next line.
        GSWidenedMax = CSng(sMin + 0.1 * Math.Abs(sMin))
        If GSWidenedMax = sMin Then GSWidenedMax = sMin + 1
    End Function
    ''' <summary>
    ''' Walks each adjacent pair of X values and asks about every pair found equal; Yes goes on to
    ''' the next pair, No stops the scan.
    ''' </summary>
    Private Sub GSDetermineSameX(ByVal myInteger As Integer)
        ' This procedure checks to see if the X Data are sorted with identical values side by side. If the Data
        ' are not identical, it continues. Otherwise, it warns of a potential problem. The Flag indicating
        ' identical values is set by the No button of the MessageBox.

        Dim iXP As Integer

        ' The flags are cleared first so that a scan finding no pair leaves iIdenticalXFlag at 0
        ' and bIdenticalXFlag False; bIdenticalXFlag stays True once any pair is seen, even after
        ' Yes.
        iIdenticalXFlag = 0
        bIdenticalXFlag = False

        For iXP = 1 To iXYNum - 1
            If sXTT(iXP) = sXTT(iXP + 1) Then
                ' The flag holds the index of the first point of the pair, which the message shows
                ' as X(i) and X(i + 1).
                iIdenticalXFlag = iXP
                bIdenticalXFlag = True
            End If
            If iIdenticalXFlag <> 0 Then
                ' myInteger 0 gives a general warning, while 1, 2 and 3 name the operation that
                ' cannot proceed (spacing adjustment, least squares, derivative); any other value
                ' leaves both message parts empty.
                If myInteger = 0 Then
                    cMessage = "Warning: 2 adjacent data points have identical X values." & vbCrLf & vbCrLf & _
                               "Adjacent identical X values may present problems when Graphing or Modifying data." & vbCrLf & vbCrLf & _
                               "X(" & Trim(CStr(iIdenticalXFlag)) & ") = " & sXTT(iIdenticalXFlag) & "   and   X(" & Trim(CStr(iIdenticalXFlag + 1)) & ") = " & sXTT(iIdenticalXFlag + 1) & vbCrLf & vbCrLf & _
                               "Continue warning when adjacent identical X values are encountered?"
                End If
                If myInteger > 0 Then
                    Dim myMessage1 As String = ""
                    Dim myMessage2 As String = ""
                    If myInteger = 1 Then
                        myMessage1 = "X Spacing cannot be Adjusted"
                        myMessage2 = "Adjusting X Spacing."
                    End If
                    If myInteger = 2 Then
                        myMessage1 = "Least Squares values cannot be calculated"
                        myMessage2 = "calculating a Least Squares."
                    End If
                    If myInteger = 3 Then
                        myMessage1 = "Derivative values cannot be calculated"
                        myMessage2 = "calculating a Derivative."
                    End If

                    cMessage = "Warning: 2 adjacent data points have identical X values." & vbCrLf & vbCrLf & _
                               "The " & myMessage1 & " with adjacent identical X values (division by zero). These points must be deleted or modified before " & myMessage2 & vbCrLf & vbCrLf & _
                               "X(" & Trim(CStr(iIdenticalXFlag)) & ") = " & sXTT(iIdenticalXFlag) & "   and   X(" & Trim(CStr(iIdenticalXFlag + 1)) & ") = " & sXTT(iIdenticalXFlag + 1) & vbCrLf & vbCrLf & _
                               "Continue identifying adjacent identical X values?"
                End If
                iMessageButton = MessageBox.Show(cMessage, "Identical X Values", _
                                                 MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                ' Yes clears the flag so the test fires again on later pairs; No sets it to 1
                ' rather than the pair index and leaves, which keeps GSDetermineMinMax from
                ' calling this scan again.
                If iMessageButton = DialogResult.Yes Then iIdenticalXFlag = 0
                If iMessageButton = DialogResult.No Then
                    iIdenticalXFlag = 1
                    Return
                End If
            End If
        Next iXP

    End Sub
    ''' <summary>
    ''' After sorting, the limits, graph and grid are all rebuilt; myIntegerFlag is passed through
    ''' to GSDetermineMinMax.
    ''' </summary>
    Private Sub GSSortXData(ByVal myIntegerPrompt As Integer, ByVal myIntegerFlag As Integer)
        '   Description: This subroutine sorts the X Data (together with the Y Data) either from
        '   low to high or from high to low. When called it may offer the option of sorting the
        '   data depending on the value of myIntegerPrompt (0 = Yes, >0 = No)

        On Error GoTo PROC_ERR

        ' Because it is Static, the label text is captured on the first call only, and every later
        ' call restores that same text.
        Static myLabelGraphMessage As String = LabelGraphMessage.Text

        If myIntegerPrompt = 0 Then
            ' Sizes the message form to the sort panel plus the border sizes and a 4-pixel margin,
            ' with the panel inset 3 pixels.
            formXYMessages.PanelGraphSort.Size = New System.Drawing.Size(172, 128)
            formXYMessages.Width = formXYMessages.PanelGraphSort.Width + iClientFixedSingleWidth + 4
            formXYMessages.Height = formXYMessages.PanelGraphSort.Height + iClientFixedSingleHeight + 4
            formXYMessages.PanelGraphSort.Left = 3
            formXYMessages.PanelGraphSort.Top = 3
            cMessagePage = "GraphSort"
            formXYMessages.ShowDialog()
            formXYMessages.Dispose()
            Application.DoEvents()
            ' The dialog's answer arrives in iMessageReturnFlag1, and 0 ends the routine here
            ' without sorting.
            If iMessageReturnFlag1 = 0 Then Return
        End If

        ' Without a prompt, the caller's value is the direction: 1 sorts low to high and 2 sorts
        ' high to low; any other value skips both sorts but still resets the limits and redraws.
        If myIntegerPrompt <> 0 Then iMessageReturnFlag1 = myIntegerPrompt

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        LabelGraphMessage.Text = "Please Wait... Sorting X Data"

        If iMessageReturnFlag1 = 1 Then 'Sort from Low to High
            ' Sorts X as keys and moves each Y with its X over indices 1 to iXYNum, so slot 0 is
            ' untouched. Array.Sort is not stable, so points with equal X may change order.
            Array.Sort(sXTT, sYTT, 1, iXYNum)
            iGraphDirectionX = 1
        End If

        If iMessageReturnFlag1 = 2 Then 'Sort from High to Low
            ' Descending order comes from an ascending sort followed by reversing both arrays over
            ' the same range, which keeps each X paired with its Y.
            Array.Sort(sXTT, sYTT, 1, iXYNum)
            Array.Reverse(sXTT, 1, iXYNum)
            Array.Reverse(sYTT, 1, iXYNum)
            iGraphDirectionX = 2
        End If

        GraphMenuCheck()

        LabelGraphMessage.Text = myLabelGraphMessage
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Sets bSavePrompt because the point order has changed.
        bSavePrompt = True

        ' Recomputes the limits and raises iCursorResetFlag, so the cursors are placed anew at the
        ' axis ends.
        GSDetermineMinMax(myIntegerFlag)

        'Redraw Graph
        PBDrawGraphMain()
        DrawGraphDataGrid()

        Me.GridGraphData.Focus()

        Return

PROC_ERR:
        cLocation = "formGraph: GSSortXData"
        GeneralErrorHandler()
        Return

    End Sub
    ''' <summary>
    ''' Places the cursors and their permitted range iLCPP..iRCPP at the points whose X is nearest
    ''' each axis limit, in one of two modes chosen by iCursorResetFlag.
    ''' </summary>
    Private Sub GSSetCursorLocations()

        On Error GoTo PROC_ERR

        Dim myBigXDifferenceMin As Single
        Dim myBigXDifferenceMax As Single
        Dim iXP As Integer

        ' The search starts from the first and last points, and the strict < below keeps the
        ' earlier index on ties.
        myBigXDifferenceMin = Math.Abs(sXTT(1) - sGraphXmin)
        myBigXDifferenceMax = Math.Abs(sXTT(iXYNum) - sGraphXmax)

        ' In reset mode both cursors move to the points nearest the limits, and the permitted
        ' range is set to exactly those points. Example: X = 1,2,3,4,5 with limits 1.8 and 4.2
        ' gives iLCP = iLCPP = 2 and iRCP = iRCPP = 4.
        If iCursorResetFlag = 1 Then

            iLCP = 1
            iRCP = iXYNum
            For iXP = 1 To iXYNum
                If Math.Abs(sXTT(iXP) - sGraphXmin) < myBigXDifferenceMin Then
                    myBigXDifferenceMin = Math.Abs(sXTT(iXP) - sGraphXmin)
                    iLCP = iXP
                End If
                If Math.Abs(sXTT(iXP) - sGraphXmax) < myBigXDifferenceMax Then
                    myBigXDifferenceMax = Math.Abs(sXTT(iXP) - sGraphXmax)
                    iRCP = iXP
                End If
            Next iXP
            iLCPP = iLCP
            iRCPP = iRCP
            iCursorResetFlag = 0
        Else
            ' Otherwise only the permitted range is recomputed against the current limits, and the
            ' cursors stay where they are if they lie inside it.
            iLCPP = 1
            iRCPP = iXYNum
            For iXP = 1 To iXYNum
                If Math.Abs(sXTT(iXP) - sGraphXmin) < myBigXDifferenceMin Then
                    myBigXDifferenceMin = Math.Abs(sXTT(iXP) - sGraphXmin)
                    iLCPP = iXP
                End If
                If Math.Abs(sXTT(iXP) - sGraphXmax) < myBigXDifferenceMax Then
                    myBigXDifferenceMax = Math.Abs(sXTT(iXP) - sGraphXmax)
                    iRCPP = iXP
                End If
            Next iXP
            ' A left cursor below the range is pulled up to iLCPP, unless it sits on point 1, in
            ' which case the range is widened down to 1 instead.
            If iLCP < iLCPP Then
                If iLCP = 1 Then
                    iLCPP = iLCP
                Else
                    iLCP = iLCPP
                End If
            End If
            ' In the same way, a right cursor above the range is pulled down, unless it is on the
            ' last point, in which case iRCPP is widened to iXYNum.
            If iRCP > iRCPP Then
                If iRCP = iXYNum Then
                    iRCPP = iRCP
                Else
                    iRCP = iRCPP
                End If
            End If
        End If

        Return

PROC_ERR:
        cLocation = "formGraph: GSSetCursorLocations()"
        GeneralErrorHandler()
        Return

    End Sub
    ''' <summary>
    ''' Pushes a point's index and its X and Y onto the undo list, so it must be called before the
    ''' point is removed from sXTT and sYTT.
    ''' </summary>
    Private Sub GSStoreUndoValues(ByVal myIndex As Integer)

        'If 1000 or more points are stored, drop the oldest point from the undo list

        Dim iIndex As Integer

        ' The list holds at most 1000 entries: when it is full, entries 2..1000 shift down to
        ' 1..999, dropping the oldest, and the new entry lands at 1000 again.
        If iGraphUndoIndex >= 1000 Then
            iGraphUndoIndex = iGraphUndoIndex - 1
            For iIndex = 1 To iGraphUndoIndex
                iGraphUndoN(iIndex) = iGraphUndoN(iIndex + 1)
                sGraphUndoX(iIndex) = sGraphUndoX(iIndex + 1)
                sGraphUndoY(iIndex) = sGraphUndoY(iIndex + 1)
            Next
        End If
        iGraphUndoIndex = iGraphUndoIndex + 1
        iGraphUndoN(iGraphUndoIndex) = myIndex
        sGraphUndoX(iGraphUndoIndex) = sXTT(myIndex)
        sGraphUndoY(iGraphUndoIndex) = sYTT(myIndex)
        ' Enables the undo menu item and toolbar button now that there is a point to restore.
        mnuGraphUndoMostRecentPointDelete.Enabled = True
        tbrGraphUndoMostRecentPointDelete.Enabled = True

    End Sub
    ''' <summary>
    ''' Deletes every data point whose pixel position lies inside the eraser box, stores each one
    ''' for undo, keeps the cursors in order, and redraws once at the end if anything was removed.
    ''' </summary>
    Private Sub GSEraseData()

        On Error GoTo PROC_ERR

        Dim iFlag As Integer
        Dim myLabelMessage As String

        Dim iXW As Integer
        Dim iXV As Integer

        iFlag = 0 'Initialize dataflag variable

        'Store Graphics Message for later restoration
        myLabelMessage = LabelGraphMessage.Text

        ' Nothing is erased when iXYNum is 2 or fewer.
        If iXYNum <= 2 Then
            MessageBox.Show("The Graph must contain at least 2 data points." & vbCrLf & vbCrLf & _
                            "Erase Data Canceled!", "Erase Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        'Cause the system to process all gueued events
        Application.DoEvents()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The For bound is read once at the start, so the check below leaves the loop once
        ' deletions have made iXW pass the shrinking iXYNum.
        For iXW = 1 To iXYNum

            If iXW > iXYNum Then Exit For

            ' Converts the point to pixels with GSGetXP and GSGetYP; the box test includes the
            ' left and top edges and excludes the right and bottom edges.
            iXP = GSGetXP(sXTT(iXW))
            iYP = GSGetYP(sYTT(iXW))

            If (iXP >= ShapeGraphEraserBox.Left) And _
               (iXP < ShapeGraphEraserBox.Left + ShapeGraphEraserBox.Width) And _
               (iYP >= ShapeGraphEraserBox.Top) And _
               (iYP < ShapeGraphEraserBox.Top + ShapeGraphEraserBox.Height) Then

                'Undo Determine Old Values
                GSStoreUndoValues(iXW)

                'Delete Point
                For iXV = iXW To iXYNum - 1
                    ' Closes the gap by shifting every later point down one place.
                    sXTT(iXV) = sXTT(iXV + 1)
                    sYTT(iXV) = sYTT(iXV + 1)
                Next iXV

                iXYNum = iXYNum - 1

                ' Deleting before the left cursor keeps it on the same point, and deleting its own
                ' point moves it to the one before; the right cursor shifts only when the deleted
                ' point lies before it. Example: iLCP 3 and iRCP 6 with point 3 deleted become 2
                ' and 5.
                If iXW <= iLCP Then iLCP = iLCP - 1 'New testing condition
                If iXW < iRCP Then iRCP = iRCP - 1 'New testing condition
                If iLCP < 1 Then iLCP = 1
                If iRCP > iXYNum Then iRCP = iXYNum

                ' If the cursors meet or cross, the right cursor moves to one past the left when
                ' there is room; otherwise the left cursor moves to one below the right.
                If iRCP <= iLCP Then
                    If iRCP < iXYNum Then
                        iRCP = iLCP + 1
                    Else
                        iLCP = iRCP - 1
                    End If
                End If

                ' Steps back so the point that shifted into this slot is tested on the next pass.
                iXW = iXW - 1
                iFlag = 1
                ' When the deleted point was the last one, nothing shifted in, so stepping forward
                ' again ends the loop. Example: with 5 points and point 5 deleted, iXYNum becomes
                ' 4 and iXW goes 5, 4, 5; Next then makes it 6 and the loop ends.
                If iXW = iXYNum Then iXW = iXW + 1

            End If

        Next iXW

        ' The graph and grid are redrawn once after all deletions rather than after each point.
        If iFlag = 1 Then
            bSavePrompt = True
            PBDrawGraphMain()
            DrawGraphDataGrid()
        End If


        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' An empty search beeps and shows a notice for a MyDelay of 1000 before the saved label
        ' text comes back.
        If iFlag = 0 Then
            Beep()
            LabelGraphMessage.Text = "No Digitized Data Points Found in Search Region..."
            formMain.MyDelay(1000)
        End If
        LabelGraphMessage.Text = myLabelMessage

        Return

PROC_ERR:
        cLocation = "formGraph: GSEraseData"
        GeneralErrorHandler()
        Return

    End Sub
    Private Sub GSLoadSavitData()
        '   Description: This subroutine loads the Savitzky-Golay smoothing constants from a resource.
        '   Savitzky and Golay (1964) tabulated smoothing constants for polynomials of degree 2 to 6.
        '   Only the constants for a quadratic polynomial are presented here and are applied to 13
        '   consecutive points. The sum of factors used to reduce the smoothed point to the central
        '   value of the subset of 13 points varies.

        On Error GoTo PROC_ERR

        Dim lines() As String
        Dim iPoint As Integer
        Dim iX As Integer

        ' Each CR-separated line of the resource holds one integer record. Reading starts at the
        ' shared iSmoothRecordNumber, which is not reset here, so the caller sets the starting
        ' record.
        lines = My.Resources.Usisavit.Split(ControlChars.Cr)

        ' Clears 13 rows of 11 constants and 13 sums before loading.
        For iPoint = 1 To 13
            iSmoothingSum(iPoint) = 0
            For iX = 1 To 11
                iSmoothingConstant(iPoint, iX) = 0
            Next
        Next
        ' Rows are filled from 13 down to 1 with 11 records each, so 143 records come first. For
        ' example, starting at record 0, row 13 takes records 0-10 and row 12 takes records 11-21.
        For iPoint = 13 To 1 Step -1
            For iX = 1 To 11
                iSmoothingConstant(iPoint, iX) = myCInt(lines(iSmoothRecordNumber))
                iSmoothRecordNumber = iSmoothRecordNumber + 1
            Next
        Next
        ' Eleven sums follow (records 143-153 in that example), so only sums 1 to 11 are filled;
        ' iSmoothRecordNumber is left just past the last record read.
        For iX = 1 To 11
            iSmoothingSum(iX) = myCInt(lines(iSmoothRecordNumber))
            iSmoothRecordNumber = iSmoothRecordNumber + 1
        Next

        Return

PROC_ERR:
        cLocation = "formGraph: GSLoadSavitData"
        GeneralErrorHandler()
        Return

    End Sub

#End Region

#End Region

End Class
