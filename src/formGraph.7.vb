' Handles three graph actions: smoothing or differentiating the plotted data, fitting and drawing
' a least-squares constant, line or parabola, and editing the point under the left or right
' cursor. Smoothing, fitting and dialog-mode editing each open a panel of the shared
' formXYMessages dialog. They set cMessagePage, size the panel and form, call ShowDialog then
' Dispose, and continue only when iMessageReturnFlag1 is nonzero afterwards. The data sit in the
' shared sXTT and sYTT arrays indexed 1 to iXYNum: the fit reads them and the edit overwrites
' them. Sort and identical-X checks (TestSortStatus, GSDetermineSameX, GSSortXData) run before the
' calculations, and each handler sends errors to GeneralErrorHandler with its own cLocation.
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the smooth and derivative buttons and their labels. cSmoothChoice records which
    ''' one was clicked and steers every later branch: the pre-checks, the dialog setup and the
    ''' algorithm picked at the end.
    ''' </summary>
    Private Sub ButtonGraphSmooth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphSmooth.Click, LabelGraphSmooth.Click, ButtonGraphDerivative.Click, LabelGraphDerivative.Click
        Dim cGraphMessageSave As String

        On Error GoTo ErrorFormGraph

        ' Saved here and written back after the calculation, before the redraw.
        cGraphMessageSave = LabelGraphMessage.Text

        If sender Is ButtonGraphSmooth Or sender Is LabelGraphSmooth Then cSmoothChoice = "Smooth"
        If sender Is ButtonGraphDerivative Or sender Is LabelGraphDerivative Then cSmoothChoice = "Derivative"

        ' Reset on every click, so a cancelled dialog leaves a known value rather than the
        ' previous method's record number.
        iSmoothRecordNumber = 0

        If cSmoothChoice = "Smooth" Then
            'Test Sort Status with no Step Testing
            TestSortStatus()

            ' A flag of 3 means the X data are unsorted; the user may still go on, and only a No
            ' answer stops the smoothing.
            If iGraphSortXFlag = 3 Then
                iMessageButton = MessageBox.Show("The X axis data are not currently sorted, which may result in difficulties Smoothing the Data. The X Axis data can be sorted by selecting the Sort Data button." & vbCrLf & vbCrLf & _
                                                  "Do you want to continue without sorting?", "Data Sorting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If iMessageButton = vbNo Then Exit Sub

            End If

        End If

        If cSmoothChoice = "Derivative" Then

            ' Scale types 2 and 4 put Y on a log axis, as the pixel conversion in
            ' ButtonGraphEdit_Click shows, so the derivative is refused for them.
            If iGraphScaleType = 2 Or iGraphScaleType = 4 Then

                MessageBox.Show("Unable to calculate Derivative on Log Y Scale.", "Derivative Data", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            End If

            ' Runs the identical-X check in mode 3; when it sets bIdenticalXFlag, the derivative
            ' is abandoned before any sort prompt.
            GSDetermineSameX(3)

            If bIdenticalXFlag Then Exit Sub

            'Test Sort Status with no Step Testing
            TestSortStatus()

            If iGraphSortXFlag = 3 Then
                iMessageButton = MessageBox.Show("The X axis data are not currently sorted, which may result in difficulties calculating the Derivative. The X Axis data can be sorted by selecting the Sort Data button." & vbCrLf & vbCrLf & _
                                                  "Do you want to continue without sorting?", "Data Sorting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If iMessageButton = vbNo Then Exit Sub

            End If

        End If

        'initial the panel size
        formXYMessages.PanelGraphSmoothDeriv.Size = New System.Drawing.Size(281, 270)
        'reset the form size based on the panel size
        formXYMessages.Width = formXYMessages.PanelGraphSmoothDeriv.Width + iClientFixedSingleWidth + 4
        ' The form size is the panel plus the fixed border sizes plus 4 pixels, and the panel sits
        ' 3 pixels in. For example, the 281-wide panel gives a form 285 plus
        ' iClientFixedSingleWidth wide.
        formXYMessages.Height = formXYMessages.PanelGraphSmoothDeriv.Height + iClientFixedSingleHeight + 4
        'relocate the panel with the new size within the form
        formXYMessages.PanelGraphSmoothDeriv.Left = 3
        formXYMessages.PanelGraphSmoothDeriv.Top = 3

        ' cMessagePage tells formXYMessages which panel to present, so it must be set before
        ' ShowDialog.
        cMessagePage = "GraphSmoothDeriv"

        ' Preloads the combo box and radio buttons with the current settings, so the dialog opens
        ' showing the method already in effect.
        formXYMessages.ComboBoxGraphSmoothDeriv.SelectedIndex = iGraphSmoothNumber

        If iGraphSmoothType = 1 Then formXYMessages.RadioButtonGraphSmoothDeriv1.Checked = True
        If iGraphSmoothType = 2 Then formXYMessages.RadioButtonGraphSmoothDeriv2.Checked = True
        If iGraphSmoothType = 3 Then formXYMessages.RadioButtonGraphSmoothDeriv3.Checked = True
        If iGraphDerivativeType = 1 Then formXYMessages.RadioButtonGraphSmoothDeriv4.Checked = True
        If iGraphDerivativeType = 2 Then formXYMessages.RadioButtonGraphSmoothDeriv5.Checked = True
        If iGraphDerivativeType = 3 Then formXYMessages.RadioButtonGraphSmoothDeriv6.Checked = True
        If iGraphDerivativeType = 4 Then formXYMessages.RadioButtonGraphSmoothDeriv7.Checked = True

        ' Only the group that matches the clicked action stays usable.
        If cSmoothChoice = "Smooth" Then formXYMessages.GroupBoxGraphSmoothDeriv2.Enabled = False
        If cSmoothChoice = "Derivative" Then formXYMessages.GroupBoxGraphSmoothDeriv1.Enabled = False

        formXYMessages.ShowDialog()
        ' Disposing after each use means the next reference to the default instance formXYMessages
        ' builds a fresh form.
        formXYMessages.Dispose()

        Application.DoEvents()

        'Set Graph and General Menu Check Marks
        GraphMenuCheck()

        ' A zero iMessageReturnFlag1 means the dialog was left without confirming, so nothing is
        ' calculated and the graph is untouched.
        If iMessageReturnFlag1 = 0 Then Exit Sub

        ' The cursor picture boxes are hidden during the calculation and shown again just before
        ' the redraw.
        PictureBoxGraphLC.Visible = False
        PictureBoxGraphRC.Visible = False

        If cSmoothChoice = "Smooth" Then
            ' Each method choice fixes whether the symmetric or non-symmetric routine runs. It
            ' also sets iSmoothRecordNumber to a multiple of 154 (0 to 770) before GSLoadSavitData
            ' is called. For example, derivative type 3 gives the non-symmetric routine with 616.
            If iGraphSmoothType = 1 Then bSmoothSymmetric = True : iSmoothRecordNumber = 0
            If iGraphSmoothType = 2 Then bSmoothSymmetric = True : iSmoothRecordNumber = 154
            If iGraphSmoothType = 3 Then bSmoothSymmetric = True : iSmoothRecordNumber = 308
        End If

        If cSmoothChoice = "Derivative" Then
            If iGraphDerivativeType = 1 Then bSmoothSymmetric = True : iSmoothRecordNumber = 0
            If iGraphDerivativeType = 2 Then bSmoothSymmetric = False : iSmoothRecordNumber = 462
            If iGraphDerivativeType = 3 Then bSmoothSymmetric = False : iSmoothRecordNumber = 616
            If iGraphDerivativeType = 4 Then bSmoothSymmetric = True : iSmoothRecordNumber = 770
        End If

        GSLoadSavitData()

        ' Derivative type 1 takes the standard derivative route; every other choice goes through
        ' the Savitzky-Golay routine that bSmoothSymmetric selects.
        If cSmoothChoice = "Derivative" And iGraphDerivativeType = 1 Then
            'Use Standard Derivative Method
            GSSmoothStandardDerivative()
            'Draw Graph Data
            GSDetermineMinMax(0)
        Else
            'Use Savitsky Golay Method
            If bSmoothSymmetric = True Then GSSmoothSymmetric()
            If bSmoothSymmetric = False Then GSSmoothNonSymmetric()
            ' iGeneralFlag is raised only on the Savitzky-Golay path.
            iGeneralFlag = 1
        End If


        LabelGraphMessage.Text = cGraphMessageSave

        PictureBoxGraphLC.Visible = True
        PictureBoxGraphRC.Visible = True

        ' Limits are recomputed for the changed data before the graph and the grid are redrawn.
        GSDetermineMinMax(0)
        PBDrawGraphMain()
        DrawGraphDataGrid()
        GridGraphData.Focus()

        Exit Sub

        'ERROR HANDLING
ErrorFormGraph:
        cLocation = "formGraph: ButtonGraphSmooth_Click"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Fits a least-squares polynomial of degree iGraphLeastFit (0, 1 or 2) to all points, draws it
    ''' over the data and reports the coefficients in a message box. The fit needs ascending X and a
    ''' low-to-high X direction, so a high-to-low graph is sorted for the fit and restored
    ''' afterwards.
    ''' </summary>
    Private Sub ButtonGraphLeast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGraphLeast.Click, LabelGraphLeast.Click

        On Error GoTo ErrorFormGraph


        Dim sTopSum, sDivSXX, sStandardError, sSum, sSum1, sSum2, sSum3, sSum4 As Single
        Dim sXm, sYm, sX2m, sSlope, sConstant As Single
        Dim sOriginalYT, sProduct, sProduct2 As Single
        Dim cGraphMessageSave, cGraphMessageAppend As String
        Dim iGraphDirectionXSave, iGraphDirectionYSave, iDeg As Integer
        Dim m As Integer
        Dim sXData, sYData As Single

        cGraphMessageSave = LabelGraphMessage.Text
        cGraphMessageAppend = ""

        ' The X direction is saved so the restore steps can tell whether it was 2 (high to low)
        ' and must be put back.
        iGraphDirectionXSave = iGraphDirectionX
        iGraphDirectionYSave = iGraphDirectionX
        iDeg = 0
        sTopSum = 0
        sOriginalYT = 0
        sStandardError = 0
        ' Every sum and coefficient starts at zero. The residual loop below relies on sSlope and
        ' sProduct staying zero for lower-degree fits.
        sYm = 0 : sXm = 0 : sX2m = 0 : sDivSXX = 0 : sSum1 = 0 : sSum2 = 0 : sSum3 = 0 : sSum4 = 0 : sConstant = 0 : sSlope = 0 : sProduct = 0 : sProduct2 = 0

        'determine same x
        GSDetermineSameX(2)

        ' The identical-X check runs in mode 2; the fit is abandoned when it sets bIdenticalXFlag.
        If bIdenticalXFlag Then

            Exit Sub

        End If

        'check sort status of x
        TestSortStatus()

        ' The code goes on without a prompt only when the direction is 1 and the sort flag is 1.
        ' Otherwise the user must agree to an ascending sort, and the wording depends on whether
        ' the direction is already low to high.
        If (iGraphDirectionX <> 1 Or iGraphSortXFlag <> 1) Then

            If (iGraphDirectionX = 1) And (iGraphSortXFlag <> 1) Then
                'if direction is low to high, but data is not, issue prompt
                iMessageButton = MessageBox.Show("The X axis data are not currently sorted Low to High, and must be sorted Low to High in order to fit a Least Squares." & vbCrLf & vbCrLf & _
                                                     "Do you want to Sort the X data Low to High?", "Data Sorting", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Else
                'issue prompt to sort the data low to high and temporarily swich direction
                iMessageButton = MessageBox.Show("The X axis data must be sorted Low to High and the X Direction must be Low to High in order to fit a Least Squares." & vbCrLf & vbCrLf & _
                                                     "Do you want to Sort the X data Low to High and temporarily switch the X Direction to Low to High?", "X Direction", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            End If

            ' Cancel exits before any sort, so the data and direction stay as they were.
            If iMessageButton = vbCancel Then Exit Sub

            'sort the data low to high
            GSSortXData(1, 2)

        End If

        ' bIdenticalXFlag is checked again after the sort. On leaving, a saved direction of 2 is
        ' put back with GSSortXData(2, 0).
        If bIdenticalXFlag Then
            'restore the initial graph direction before exitting
            If iGraphDirectionXSave = 2 Then GSSortXData(2, 0)
            Exit Sub
        End If

        'initial the panel size
        formXYMessages.PanelGraphLeast.Size = New System.Drawing.Size(184, 138)
        'reset the form size based on the panel size
        formXYMessages.Width = formXYMessages.PanelGraphLeast.Width + iClientFixedSingleWidth + 4
        formXYMessages.Height = formXYMessages.PanelGraphLeast.Height + iClientFixedSingleHeight + 4
        'relocate the panel with the new size within the form
        formXYMessages.PanelGraphLeast.Left = 3
        formXYMessages.PanelGraphLeast.Top = 3

        cMessagePage = "GraphLeast"
        formXYMessages.ShowDialog()
        formXYMessages.Dispose()

        Application.DoEvents()

        ' Leaving the dialog unconfirmed also undoes the switch to low to high.
        If iMessageReturnFlag1 = 0 Then
            'restore the initial graph direction before exitting
            If iGraphDirectionXSave = 2 Then GSSortXData(2, 0)
            Exit Sub
        End If

        ' Limits are recomputed and copied to the axis labels, so the labels match the bounds the
        ' fit is drawn across.
        GSDetermineMinMax(0)

        'Force Label Update with Current Graph Values

        LabelGraphXmin.Text = sGraphXmin
        LabelGraphXmax.Text = sGraphXmax
        LabelGraphYmin.Text = sGraphYmin
        LabelGraphYmax.Text = sGraphYmax

        PictureBoxGraphLC.Visible = False
        PictureBoxGraphRC.Visible = False

        'draw the data
        PBCreateGraphBitmap()
        ' A new bitmap is created and the original points are drawn first; the fitted curve is
        ' then drawn on top, point by point.
        LabelGraphMessage.Text = "Original Data.."

        PBDrawGraphData()

        Me.Cursor = Cursors.WaitCursor : LabelGraphMessage.Text = "Least Squares Data.."

        ' One pass gathers the normal-equation sums: sYm = Σy, sXm = Σxy, sX2m = Σx²y, and sSum1
        ' to sSum4 = Σx to Σx⁴.
        For m = 1 To iXYNum

            sYm += sYTT(m)
            sXm += sXTT(m) * sYTT(m)
            sX2m += (Math.Pow(sXTT(m), 2)) * sYTT(m)
            sSum1 += sXTT(m)
            sSum2 += Math.Pow(sXTT(m), 2)
            sSum3 += Math.Pow(sXTT(m), 3)
            sSum4 += Math.Pow(sXTT(m), 4)

        Next m

        ' sDivSXX is Sxx = Σx² − (Σx)²/n, the spread of X about its mean; it is zero when all X
        ' values are equal.
        sDivSXX = sSum2 - (Math.Pow(sSum1, 2) / iXYNum)

        If iGraphLeastFit = 0 Then

            ' For degree 0, the constant is simply the mean of Y.
            sConstant = sYm / iXYNum

        End If

        If iGraphLeastFit = 1 Then

            ' For degree 1, slope = (Σxy − ΣyΣx/n)/Sxx and intercept = (Σy − slope·Σx)/n. For
            ' example, points (1,2),(2,4),(3,6) give n=3, Σy=12, Σxy=28, Σx=6, Σx²=14 and Sxx=2.
            ' So slope = (28−24)/2 = 2 and intercept = (12−12)/3 = 0.
            sSlope = ((sXm - (sYm * sSum1 / iXYNum)) / (sSum2 - (Math.Pow(sSum1, 2) / iXYNum)))
            sConstant = (sYm - (sSlope * sSum1)) / iXYNum

        End If

        If iGraphLeastFit = 2 Then

            ' For degree 2, the normal equations are solved by elimination: first the x²
            ' coefficient as this numerator over sProduct2, then b from it, then a from b and c.
            sProduct = (sX2m - (sYm * sSum2 / iXYNum) + ((sXm * sSum1 * sSum2) _
            / (iXYNum * sDivSXX)) - ((sYm * Math.Pow(sSum1, 2) * sSum2 / iXYNum) / (iXYNum * sDivSXX)) _
            - (((sXm * sSum3) / sDivSXX)) + (((sYm * sSum1 * sSum3) / (iXYNum * sDivSXX))))

            sProduct2 = (sSum4 - (Math.Pow(sSum3, 2) / sDivSXX) + (2 * sSum1 * sSum2 * sSum3 _
            / (iXYNum * sDivSXX)) - (Math.Pow(sSum2, 2) / iXYNum) - (Math.Pow(sSum1, 2) _
            * Math.Pow(sSum2, 2) / iXYNum / (iXYNum * sDivSXX)))

            ' sProduct now holds c, which the drawing, residual and message steps reuse.
            sProduct = sProduct / sProduct2

            sSlope = (sXm - (sYm * sSum1 / iXYNum) + (sProduct * sSum2 * sSum1 / iXYNum) _
            - (sProduct * sSum3)) / sDivSXX

            sConstant = (sYm - (sSlope * sSum1) - (sProduct * sSum2)) / iXYNum

        End If

        sXData = sGraphXmin
        sSum = sGraphXmax - sGraphXmin

        ' One fit point is drawn per pixel column of the plot area: the X range divided by the
        ' client width less iFrame2. X is advanced before use, so the first point is at Xmin plus
        ' one step and the last lands on Xmax.
        sXStep = sSum / (PictureBoxGraphMain.ClientSize.Width - iFrame2)

        For m = 1 To PictureBoxGraphMain.ClientSize.Width - iFrame2

            sXData = sXData + sXStep

            If iGraphLeastFit = 0 Then sYData = sConstant
            If iGraphLeastFit = 1 Then sYData = sConstant + (sSlope * sXData)
            If iGraphLeastFit = 2 Then sYData = sConstant + (sSlope * sXData) + (sProduct * Math.Pow(sXData, 2))

            ' Data values are converted to pixels, and only points inside the iFrame1 margin on
            ' every side are highlighted, so curve parts outside the Y range are clipped.
            iXP = GSGetXP(sXData)
            iYP = GSGetYP(sYData)

            If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 _
            And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then _
            PBDrawGraphPointHighlight()

        Next m

        'if number of data pts is bigger than the least squares fit, then implement for std dev
        If iXYNum > (iGraphLeastFit + 1) Then

            ' iDeg counts the fitted parameters. The error is computed only when there are more
            ' points than parameters, so the divisor n − iDeg is at least 1; for example, 5 points
            ' fitted with a line give 5 − 2 = 3.
            iDeg = iGraphLeastFit + 1

            For m = 1 To iXYNum

                ' One formula serves every degree, because sSlope and sProduct are still zero for
                ' fits that don't use them.
                sOriginalYT = sConstant + (sSlope * sXTT(m)) + (sProduct * Math.Pow(sXTT(m), 2))
                sTopSum += Math.Pow((sOriginalYT - sYTT(m)), 2)

            Next m

            ' In VB, 1 / 2 is floating division (0.5), so this takes the square root of the
            ' residual sum over the degrees of freedom.
            sStandardError = Math.Pow(sTopSum / (iXYNum - iDeg), (1 / 2))

            cGraphMessageAppend = vbCrLf & vbCrLf & "Standard Deviation = " & sStandardError

        End If

        'Restore Label Text and Cursor

        LabelGraphMessage.Text = cGraphMessageSave
        Me.Cursor = Cursors.Default

        'display least squares as message box

        If iGraphLeastFit = 0 Then

            ' The standard deviation line is appended only when it was computed above.
            cMessage = "f(x) = a" & vbCrLf & vbCrLf & "a = " & sConstant & cGraphMessageAppend

        End If

        If iGraphLeastFit = 1 Then

            cMessage = "f(x) = a + b(x)" & vbCrLf & vbCrLf & "a = " & sConstant & vbCrLf & "b = " _
            & sSlope & cGraphMessageAppend

        End If

        If iGraphLeastFit = 2 Then

            cMessage = "f(x) = a + b(x) + c(x^2)" & vbCrLf & vbCrLf & "a = " & sConstant & vbCrLf _
            & "b = " & sSlope & vbCrLf & "c = " & sProduct & cGraphMessageAppend

        End If

        ' The box is modal, so the drawn fit stays visible beside its coefficients until the box
        ' is closed.
        MessageBox.Show(cMessage, "Least Squares", MessageBoxButtons.OK, MessageBoxIcon.None)

        'restore the initial graph direction after the least squares fit
        If iGraphDirectionXSave = 2 Then GSSortXData(2, 0)

        If iGraphDirectionXSave <> 2 Then
            'draw graph data if not already done above
            PBDrawGraphMain()
            GridGraphData.Focus()
        End If

        Exit Sub

        'ERROR HANDLING
ErrorFormGraph:
        ' cLocation names this handler so GeneralErrorHandler can report where the failure
        ' happened.
        cLocation = "formGraph: ButtonGraphLeast_Click"
        GeneralErrorHandler()


    End Sub
    ''' <summary>
    ''' Replaces the X and Y of the point under the active cursor with sGraphMessageValueX1 and
    ''' sGraphMessageValueY1; iGraphCursor 1 uses index iLCP and 2 uses iRCP. Insert mode 1 takes
    ''' the values from a dialog prefilled with the current point. Mode 2 works across two calls:
    ''' the first arms click mode, and the second converts a recorded mouse position into data
    ''' values.
    ''' </summary>
    Private Sub ButtonGraphEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGraphEdit.Click, LabelGraphEdit.Click

        On Error GoTo ErrorFormGraph

        ' A Static variable keeps its value between calls, so the message saved when click editing
        ' starts is still there to restore on the second call.
        Static cGraphMessageSave As String = LabelGraphMessage.Text

        If iGraphInsertMode = 1 Then
            'initial the panel size
            formXYMessages.PanelGraphInsertEdit.Size = New System.Drawing.Size(182, 190)
            'reset the form size based on the panel size
            formXYMessages.Width = formXYMessages.PanelGraphInsertEdit.Width + iClientFixedSingleWidth + 4
            formXYMessages.Height = formXYMessages.PanelGraphInsertEdit.Height + iClientFixedSingleHeight + 4
            'relocate the panel with the new size within the form
            formXYMessages.PanelGraphInsertEdit.Left = 3
            formXYMessages.PanelGraphInsertEdit.Top = 3

            cMessagePage = "GraphEdit"

            ' The dialog's text boxes start with the coordinates of the point at the active
            ' cursor.
            If iGraphCursor = 1 Then
                formXYMessages.TextBoxInsertEdit1.Text = sXTT(iLCP)
                formXYMessages.TextBoxInsertEdit2.Text = sYTT(iLCP)
            End If

            If iGraphCursor = 2 Then
                formXYMessages.TextBoxInsertEdit1.Text = sXTT(iRCP)
                formXYMessages.TextBoxInsertEdit2.Text = sYTT(iRCP)
            End If

            formXYMessages.ShowDialog() : formXYMessages.Dispose() : Application.DoEvents()

            'Set Graph and General Menu Check Marks
            GraphMenuCheck()

            ' An unconfirmed dialog leaves the point unchanged.
            If iMessageReturnFlag1 = 0 Then Exit Sub
        End If

        If iGraphInsertMode = 2 Then

            ' On the first call, the recorded mouse position is cleared, the status text saved and
            ' the panels and toolbar locked, then control returns. Setting iEditFlag to 1 makes
            ' the next call finish the edit.
            If iEditFlag = 0 Then

                iEditMouseX = 0 : iEditMouseY = 0
                cGraphMessageSave = LabelGraphMessage.Text
                PanelGraphButtonsMain.Enabled = False : PanelGraphButtonsGrid.Enabled = False
                PanelGraphButtonsCursor.Enabled = False : tbrGraph.Enabled = False

                LabelGraphMessage.Text = "Click on graph where you want to locate the edited the data point" _
                & vbCrLf & "(Press Esc to Exit Edit Mode)"

                iEditFlag = 1 : GridGraphData.Focus() : Exit Sub

            ElseIf iEditFlag = 1 Then

                ' A nonzero coordinate means a graph click was recorded; both coordinates zero
                ' means no point was chosen.
                If iEditMouseX > 0 Or iEditMouseY > 0 Then

                    ' For a linear X axis, the pixel offset from the left frame is taken as a
                    ' fraction of the plot width and scaled to the X range. For example, a click
                    ' halfway across with Xmin 0 and Xmax 10 gives 5.
                    If iGraphScaleType = 1 Or iGraphScaleType = 2 Then sGraphMessageValueX1 = ((iEditMouseX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2)) * (sGraphXmax - sGraphXmin) + sGraphXmin

                    ' For a log X axis (types 3 and 4), the same fraction interpolates between log
                    ' Xmin and log Xmax and is then exponentiated; for example, halfway between 1
                    ' and 100 gives 10.
                    If iGraphScaleType = 3 Or iGraphScaleType = 4 Then sGraphMessageValueX1 = Math.Exp(((iEditMouseX - iFrame1) / (PictureBoxGraphMain.ClientSize.Width - iFrame2)) * (Math.Log(sGraphXmax) - Math.Log(sGraphXmin)) + Math.Log(sGraphXmin))

                    ' Y is measured up from the bottom frame, because pixel rows grow downward;
                    ' types 2 and 4 use the log form below.
                    If iGraphScaleType = 1 Or iGraphScaleType = 3 Then sGraphMessageValueY1 = ((PictureBoxGraphMain.ClientSize.Height - iEditMouseY - iFrame1) / (PictureBoxGraphMain.ClientSize.Height - iFrame2)) * (sGraphYmax - sGraphYmin) + sGraphYmin

                    If iGraphScaleType = 2 Or iGraphScaleType = 4 Then sGraphMessageValueY1 = Math.Exp(((PictureBoxGraphMain.ClientSize.Height - iEditMouseY - iFrame1) / (PictureBoxGraphMain.ClientSize.Height - iFrame2)) * (Math.Log(sGraphYmax) - Math.Log(sGraphYmin)) + Math.Log(sGraphYmin))

                End If

                ' Panels, toolbar, message text and iEditFlag are reset on both outcomes, so the
                ' form is not left locked.
                PanelGraphButtonsMain.Enabled = True : PanelGraphButtonsGrid.Enabled = True
                PanelGraphButtonsCursor.Enabled = True : tbrGraph.Enabled = True

                LabelGraphMessage.Text = cGraphMessageSave : iEditFlag = 0

                ' Without a clicked position, nothing is written.
                If iEditMouseX = 0 And iEditMouseY = 0 Then GridGraphData.Focus() : Exit Sub

            End If

        End If

        ' The new values go into the arrays at the cursor index. An iGraphCursor other than 1 or 2
        ' changes nothing, but the graph is still redrawn.
        Me.Cursor = Cursors.WaitCursor

        If iGraphCursor = 1 Then
            sXTT(iLCP) = sGraphMessageValueX1 : sYTT(iLCP) = sGraphMessageValueY1
        End If

        If iGraphCursor = 2 Then
            sXTT(iRCP) = sGraphMessageValueX1 : sYTT(iRCP) = sGraphMessageValueY1
        End If

        Me.Cursor = Cursors.Default

        ' bSavePrompt is set because the data arrays have just been changed.
        bSavePrompt = True

        PBDrawGraphMain()
        DrawGraphDataGrid()
        GridGraphData.Focus()
        Exit Sub

        'ERROR HANDLING
ErrorFormGraph:
        ' cLocation names this handler for GeneralErrorHandler's report.
        cLocation = "formGraph: ButtonGraphEdit_Click"
        GeneralErrorHandler()

    End Sub


End Class
