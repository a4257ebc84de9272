' Shows help for the graphing screen: each help menu item fills a shared picture box and two
' labels with its own image, title and body text, and a name with no matching case closes the
' form. The close buttons close the form, and the two time/date buttons store a page key in
' cHelpPage before handing over to ShowXYHelpOptions. AdjustFontsDpi divides the fonts of the
' Mode, Options and General panel labels and buttons by sSystemDpiRatio. Every procedure that uses
' On Error sets cLocation before calling GeneralErrorHandler, which shows the error text with that
' location and closes the form if the user picks Cancel.
Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

#Region " Graph - General Help Screen "

    ''' <summary>
    ''' One handler serves every graph help menu item, so adding a help topic means adding its menu
    ''' item to this Handles list and adding a Case below whose string equals the item's Name
    ''' exactly. Without the Case, the click falls to Case Else and closes the form.
    ''' </summary>
    Private Sub ShowGraphHelpGeneral(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuHelpGraphLeftCursorRightCursor.Click, mnuHelpGraphCursorMovement.Click, mnuHelpGraphEdit.Click, _
                   mnuHelpGraphInsert.Click, mnuHelpGraphDelete.Click, mnuHelpGraphEraseData.Click, mnuHelpGraphSortData.Click, _
                   mnuHelpGraphExpand.Click, mnuHelpGraphArea.Click, mnuHelpGraphAdjustXSpacing.Click, mnuHelpGraphSmooth.Click, _
                   mnuHelpGraphDerivative.Click, mnuHelpGraphLeastSquares.Click, mnuHelpGraphUndoMostRecentPointDelete.Click, _
                   mnuHelpGraphDrawPoints.Click, mnuHelpGraphDrawLines.Click, mnuHelpGraphDrawPointsAndLines.Click, _
                   mnuHelpGraphCursor.Click, mnuHelpGraphXDirection.Click, mnuHelpGraphYDirection.Click, mnuHelpGraphScale.Click, _
                   mnuHelpGraphAdjustXDataSpacing.Click, mnuHelpGraphSetScreenColors.Click, mnuHelpGraphSetDataEraserSize.Click, _
                   mnuHelpGraphEditInsertMode.Click, mnuHelpGraphTemporaryFile.Click, mnuHelpGraphCopyScreenImage.Click, _
                   mnuHelpGraphSavexyData.Click, mnuHelpGraphLoadxyData.Click
        ' Unstructured handling: any runtime error below, including a failed cast or a missing
        ' resource, jumps to errorHandler instead of escaping to the caller.
        On Error GoTo errorHandler

        ' The sender's control Name is the page key, stored in the shared cHelpPage field. A
        ' sender that is not a ToolStripMenuItem makes CType throw, which lands in errorHandler
        ' before anything is shown.
        cHelpPage = CType(sender, ToolStripMenuItem).Name

        ' Each Case has the same three steps: set the picture, the title label and the body label.
        ' The panel keeps whatever was shown before until a matching case overwrites all three.
        Select Case cHelpPage
            ' This case and mnuHelpGraphCursor below share the same image and title, and their
            ' body texts differ only in the opening sentence.
            Case "mnuHelpGraphLeftCursorRightCursor"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpCursorSelect
                Me.LabelHelpGeneral1.Text = "Left Cursor / Right Cursor"
                Me.LabelHelpGeneral2.Text = "The Left Cursor or Right Cursor can be activated by clicking the appropriate button located below the graph. The active cursor will flash, and a check mark will appear on the button associated with the active cursor. In addition the (x,y) value of the data point located at the active cursor will be displayed in the data grid adjacent to the graph." & vbCrLf & vbCrLf & _
                                          "The left cursor cannot cross the right cursor, and the right cursor cannot cross the left cursor (in array order). Therefore, the cursors will not operate properly if the data is not sorted. The data can be sorted by selecting the Sort button at the bottom of the graphing screen."
            ' Body texts are joined with vbCrLf pairs, so each pair starts a new paragraph
            ' separated by a blank line in LabelHelpGeneral2.
            Case "mnuHelpGraphCursorMovement"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpCursorMove
                Me.LabelHelpGeneral1.Text = "Cursor Movement"
                Me.LabelHelpGeneral2.Text = "The active cursor can be moved by clicking at the desired position on the graph with the mouse, using the keyboard arrow keys (Ctrl + arrow for large movements), selecting the arrow buttons at the bottom of the graph, or by selecting the appropriate data point in the data grid adjacent to the graph." & vbCrLf & vbCrLf & _
                                          "The left cursor cannot cross the right cursor, and the right cursor cannot cross the left cursor (in array order). Therefore, the cursors will not operate properly if the data is not sorted. The data can be sorted by selecting the Sort button at the bottom of the graphing screen."
            Case "mnuHelpGraphEdit"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpEdit
                Me.LabelHelpGeneral1.Text = "Edit"
                Me.LabelHelpGeneral2.Text = "Select the Edit button to modify the X and Y values of the data point at the active cursor." & vbCrLf & vbCrLf & _
                                            "The data point can be edited by entering the new X and Y values using the keyboard or by clicking the mouse cursor at the desired graphical location (depending upon the Edit/Insert Mode chosen). Press Esc to Exit Edit Mode."
            Case "mnuHelpGraphInsert"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpInsert
                Me.LabelHelpGeneral1.Text = "Insert"
                Me.LabelHelpGeneral2.Text = "Select the Insert button to create a new (x,y) data point at the active cursor array location." & vbCrLf & vbCrLf & _
                                            "The new data point can be inserted by entering the new X and Y values using the keyboard or by clicking the mouse cursor at the desired graphical location (depending upon the Edit/Insert Mode chosen). Press Esc to Exit Insert Mode."
            Case "mnuHelpGraphDelete"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpDelete
                Me.LabelHelpGeneral1.Text = "Delete"
                Me.LabelHelpGeneral2.Text = "Select the Delete button to delete the data point at the active cursor location." & vbCrLf & vbCrLf & _
                                            "The deleted data point can be restored by selecting Undo Most Recent Point Delete from the Options Menu."
            ' This is the only Erase case with three paragraphs. The middle one points to the
            ' options menu entry whose help is the mnuHelpGraphSetDataEraserSize case further
            ' down.
            Case "mnuHelpGraphEraseData"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpErase
                Me.LabelHelpGeneral1.Text = "Erase Data"
                Me.LabelHelpGeneral2.Text = "Select the Erase Data button to activate the graphical data eraser. An eraser box will appear on the graph, and the (x,y) graphical data points within that box can be deleted by clicking the left mouse button. Press Esc to Exit Erase Mode." & vbCrLf & vbCrLf & _
                                            "The size of the data eraser box can be set by selecting Set Data Eraser and Data Shifter Size in the Options Menu (the Data Shifter is only available in the Digitizing Screen)." & vbCrLf & vbCrLf & _
                                            "The deleted data point can be restored by selecting Undo Most Recent Point Delete from the Options Menu."
            Case "mnuHelpGraphSortData"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpSort
                Me.LabelHelpGeneral1.Text = "Sort Data"
                Me.LabelHelpGeneral2.Text = "Select the Sort Data button to sort all of the (x,y) data pairs into ascending or descending X order." & vbCrLf & vbCrLf & _
                                            "This feature can be useful in resolving issues regarding difficulties with the left cursor crossing the right cursor, and the right cursor crossing the left cursor (in array order)."
            Case "mnuHelpGraphExpand"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpExpand
                Me.LabelHelpGeneral1.Text = "Expand"
                Me.LabelHelpGeneral2.Text = "Select the Expand button to expand the region between the graphic cursors to occupy the entire graph display." & vbCrLf & vbCrLf & _
                                            "The graph can be restored to full scale by right clicking the Expand button or by selecting the Set Scale feature from the Options Menu."
            ' The body text describes a trapezoid area with a straight baseline between the
            ' cursors. That calculation is elsewhere in the program; this case only displays the
            ' description.
            Case "mnuHelpGraphArea"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpArea
                Me.LabelHelpGeneral1.Text = "Area"
                Me.LabelHelpGeneral2.Text = "Select the Area button to integrate the area between the graphic cursors. The software uses a standard trapezoidal rule with a straight baseline assumption between the graphic cursors to calculate the area value. The area value can be saved to a temporary file by pressing the Space Bar. Press Esc to Exit Area Mode." & vbCrLf & vbCrLf & _
                                            "The baseline can be modified by Inserting a temporary data point at the desired endpoint position, and locating the graphics crosshair on the new data point before recalculating the area. The temporary data point can be Deleted after the area calculation is complete."
            ' Same image and same title as the mnuHelpGraphAdjustXDataSpacing case, so the button
            ' help and the options-menu help look alike. The body texts differ only in "Click the
            ' ... button" versus "Use this option". Edit both if the wording changes.
            Case "mnuHelpGraphAdjustXSpacing"
                Me.PictureBoxHelpGeneral.Image = My.Resources.xyHelpAdjust
                Me.LabelHelpGeneral1.Text = "Adjust X Spacing"
                Me.LabelHelpGeneral2.Text = "Click the Adjust X Spacing button to perform a linear or cubic spline interpolation on all the (x,y) data points in the graph. The X spacing can be adjusted based on either the desired X data spacing, or the desired number of data points in the data set." & vbCrLf & vbCrLf & _
                                            "This feature can be useful for..." & vbCrLf & _
                                            "- extracting data values at exact user defined increments" & vbCrLf & _
                                            "- aligning X values for multiple data sets to be overlaid in a single graph" & vbCrLf & _
                                            "- allowing data sets to be more easily exported and read into other file specific software packages."
            Case "mnuHelpGraphSmooth"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpSmooth
                Me.LabelHelpGeneral1.Text = "Smooth"
                Me.LabelHelpGeneral2.Text = "Select the Smooth button to perform a standard n-point smooth or a weighted smoothing function on all the (x,y) data points in the graph." & vbCrLf & vbCrLf & _
                                            "Using a standard n-point smooth may reduce peak heights when sharp peaks are present. Using a weighted smoothing function generally retains peak heights even when sharp peaks are present. Smoothing data will results in some data points at the ends of the graph being truncated."
            Case "mnuHelpGraphDerivative"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpDerivative
                Me.LabelHelpGeneral1.Text = "Derivative"
                Me.LabelHelpGeneral2.Text = "Select the Derivative button to perform a first or second derivative function on all the (x,y) data points in the graph." & vbCrLf & vbCrLf & _
                                            "Using a standard first derivative may result in very noisy derivative data. Using the weighted smoothed derivative function generally produces smoother derivative data. The derivative function will result in some data points at the ends of the graph being truncated."
            Case "mnuHelpGraphLeastSquares"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpLeast
                Me.LabelHelpGeneral1.Text = "Least Squares"
                Me.LabelHelpGeneral2.Text = "Select the Least Squares button to fit a standard polynomial function to all the (x,y) data points in the graph. The constants in the y = a + bx + cx^2 function will be displayed, along with the graphical representation of the polynomial function." & vbCrLf & vbCrLf & _
                                            "More complex polynomial and functional data fitting can be performed by exporting the (x,y) data into other data analysis and fitting software packages."
            Case "mnuHelpGraphUndoMostRecentPointDelete"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpUndo
                Me.LabelHelpGeneral1.Text = "Undo Most Recent Point Delete"
                Me.LabelHelpGeneral2.Text = "Select this option to restore the most recently deleted point that was deleted using the Delete button or the Erase Data button."
            ' The three drawing-style cases (points, lines, points and lines) all reuse
            ' graphHelpPointsLines. Only the title and the text tell them apart.
            Case "mnuHelpGraphDrawPoints"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpPointsLines
                Me.LabelHelpGeneral1.Text = "Draw Points"
                Me.LabelHelpGeneral2.Text = "Use this option to display the (x,y) data points as single points not connected by a line. Drawing individual data points (rather than lines) may allow easier data visualization, editing, etc."
            Case "mnuHelpGraphDrawLines"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpPointsLines
                Me.LabelHelpGeneral1.Text = "Draw Lines"
                Me.LabelHelpGeneral2.Text = "Use this option to display the (x,y) data as a series of connected straight lines. Drawing lines, instead of individual data points, may make data visualization, editing, etc. more difficult." & vbCrLf & vbCrLf & _
                                            "For the data lines to be properly displayed, the X data should be in sequential order. The X data can be sorted by selecting the Sort Data button."
            Case "mnuHelpGraphDrawPointsAndLines"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpPointsLines
                Me.LabelHelpGeneral1.Text = "Draw Points and Lines"
                Me.LabelHelpGeneral2.Text = "Use this option to display the (x,y) data as a series of connected straight lines with the data points drawn on top of the data line. Drawing lines, instead of just individual data points, may make data visualization, editing, etc. more difficult." & vbCrLf & vbCrLf & _
                                            "For the data lines to be properly displayed, the X data should be in sequential order. The X data can be sorted by selecting the Sort Data button."
            ' This is the menu version of the cursor help. It reuses the graphHelpCursorSelect
            ' image and the "Left Cursor / Right Cursor" title from the first case.
            Case "mnuHelpGraphCursor"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpCursorSelect
                Me.LabelHelpGeneral1.Text = "Left Cursor / Right Cursor"
                Me.LabelHelpGeneral2.Text = "Use this option to select the Left Cursor or Right Cursor. The active cursor will flash, and a check mark will appear on the button associated with the active cursor. In addition the (x,y) value of the data point located at the active cursor will be displayed in the data grid adjacent to the graph." & vbCrLf & vbCrLf & _
                                            "The left cursor cannot cross the right cursor, and the right cursor cannot cross the left cursor (in array order). Therefore, the cursors will not operate properly if the data is not sorted. The data can be sorted by selecting the Sort button at the bottom of the graphing screen."
            Case "mnuHelpGraphXDirection"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpDirectionX
                Me.LabelHelpGeneral1.Text = "X Direction"
                Me.LabelHelpGeneral2.Text = "Choose the Low to High option to display the graph with the X axis values increasing from left to right." & vbCrLf & vbCrLf & _
                                            "Choose the High to Low option to display the graph with the X axis values decreasing from left to right."
            Case "mnuHelpGraphYDirection"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpDirectionY
                Me.LabelHelpGeneral1.Text = "Y Direction"
                Me.LabelHelpGeneral2.Text = "Choose the Low to High option to display the graph with the Y axis values increasing from bottom to top." & vbCrLf & vbCrLf & _
                                            "Choose the High to Low option to display the graph with the Y axis values decreasing from bottom to top."
            Case "mnuHelpGraphScale"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpScale
                Me.LabelHelpGeneral1.Text = "Set Scale"
                Me.LabelHelpGeneral2.Text = "Use this option to change the current graphical scale for displaying the data. This scaling feature can be used to set the minimum and maximum values for the X axis and Y axis, or to return the graph to full scale." & vbCrLf & vbCrLf & _
                                            "This option can also be used to display data in linear, semi-log, or log-log scales."
            ' The extra indentation inside these string pieces is only source layout and changes
            ' nothing. Line breaks come only from the vbCrLf constants.
            Case "mnuHelpGraphAdjustXDataSpacing"
                Me.PictureBoxHelpGeneral.Image = My.Resources.xyHelpAdjust
                Me.LabelHelpGeneral1.Text = "Adjust X Spacing"
                Me.LabelHelpGeneral2.Text = "Use this option to perform a linear or cubic spline interpolation on all the (x,y) data points in the graph. The X spacing can be adjusted based on either the desired X data spacing, or the desired number of data points in the data set." & vbCrLf & vbCrLf & _
                                            "This feature can be useful for..." & vbCrLf & _
                                                "- extracting data values at exact user defined increments" & vbCrLf & _
                                        "- aligning X values for multiple data sets to be overlaid in a single graph" & vbCrLf & _
                                        "- allowing data sets to be more easily exported and read into other file specific software packages."
            Case "mnuHelpGraphSetScreenColors"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpColors
                Me.LabelHelpGeneral1.Text = "Set Graph Colors"
                Me.LabelHelpGeneral2.Text = "Use this option to change the current graph colors." & vbCrLf & vbCrLf & _
                                            "The background color, data point color, data line color, cursor color, highlight point color, highlight line color, data point size, and data line size can be adjusted. Adjusting these display options can be useful in making the data points more visible on the graphing screen."
            ' The title names both eraser and shifter, but the body text describes only the
            ' eraser.
            Case "mnuHelpGraphSetDataEraserSize"
                Me.PictureBoxHelpGeneral.Image = My.Resources.xyHelpEraser
                Me.LabelHelpGeneral1.Text = "Set Data Eraser and Data Shifter Size"
                Me.LabelHelpGeneral2.Text = "Use this option to change the size of the graphical data eraser. The data eraser can be useful for graphically deleting stray points or regions of data."
            Case "mnuHelpGraphEditInsertMode"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpEditMode
                Me.LabelHelpGeneral1.Text = "Edit/Insert Mode"
                Me.LabelHelpGeneral2.Text = "Choose the Keyboard option to allow the data points to be edited/inserted by entering the new x and y values using the keyboard." & vbCrLf & vbCrLf & _
                                  "Choose the Mouse option to allow the data points to be edited/inserted by clicking the mouse at the desired graphical location."
            ' Shares the xyHelpSave image with the Save (x,y) Data case.
            Case "mnuHelpGraphTemporaryFile"
                Me.PictureBoxHelpGeneral.Image = My.Resources.xyHelpSave
                Me.LabelHelpGeneral1.Text = "Temporary File"
                Me.LabelHelpGeneral2.Text = "Select the Add Current Data Point option to add the current data point at the active cursor to a temporary data file. The temporary file is useful for storing a number of selected data points (or area values) from the total data set." & vbCrLf & vbCrLf & _
                                            "Select the Clear Temporary Data option to erase all current data stored in the temporary file." & vbCrLf & vbCrLf & _
                                            "Select the Copy Temporary Data to Clipboard to copy all of the current data in the temporary file to the clipboard to allow the data to be pasted into another program (spreadsheet, word processor, etc.)."
            Case "mnuHelpGraphCopyScreenImage"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpScreen
                Me.LabelHelpGeneral1.Text = "Copy Screen Image to Clipboard"
                Me.LabelHelpGeneral2.Text = "Use this option to Copy the current Graphing Screen Image to the Clipboard. The screen image can then be Pasted into another program (word processor, graphics, etc.)"
            Case "mnuHelpGraphSavexyData"
                Me.PictureBoxHelpGeneral.Image = My.Resources.xyHelpSave
                Me.LabelHelpGeneral1.Text = "Save (x,y) Data"
                Me.LabelHelpGeneral2.Text = "Use this option to Save the (x,y) data to a standard data file (or the clipboard)." & vbCrLf & vbCrLf & _
                                            "The Saved data file can then be read into other programs, such as spreadsheet, data analysis, or graphics software."
            Case "mnuHelpGraphLoadxyData"
                Me.PictureBoxHelpGeneral.Image = My.Resources.graphHelpLoad
                Me.LabelHelpGeneral1.Text = "Load (x,y) Data"
                Me.LabelHelpGeneral2.Text = "Use this option to Load a new (x,y) data file to the Graphing Screen. Loading a new (x,y) data file will erase the data currently in memory."
            ' A sender whose Name matches no Case, for example a menu item renamed in the designer
            ' without this code being updated, closes the help form instead of leaving the
            ' previous page shown.
            Case Else
                Me.Close()
        End Select

        ' Exit Sub keeps a successful run from falling through into errorHandler, which would
        ' otherwise report an error with Err.Number still zero.
        Exit Sub

errorHandler:
        ' cLocation must be set before GeneralErrorHandler runs, because the handler uses it both
        ' in the message text and as the message box caption.
        cLocation = "formXYHelp: ShowGraphHelpGeneral"
        ' After the handler returns, nothing resumes. The Sub ends, and the help panel may be
        ' partly updated if the error happened between the image and label assignments.
        GeneralErrorHandler()
    End Sub

#End Region

#Region " Buttons Helps "

    ''' <summary>
    ''' The three panel buttons all just dismiss the form, whichever panel is showing.
    ''' </summary>
    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles ButtonHelpGeneral.Click, ButtonHelpOptions.Click, ButtonHelpMode.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Jumps from the Options panel to the time/date scale help page without changing panel layout.
    ''' </summary>
    Private Sub ButtonHelpOptionsTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelpOptionsTimeDate.Click

        ' The page key is written to the shared field before the call so that the value is in
        ' place when ShowXYHelpOptions runs.
        cHelpPage = "HelpOptionsScaleTimeDate"
        ShowXYHelpOptions()

    End Sub

    ''' <summary>
    ''' Does the same as the Options time/date button, but starts from the General panel, so it
    ''' first places the Options panel and hides the General one.
    ''' </summary>
    Private Sub ButtonHelpGeneralTimeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelpGeneralTimeDate.Click

        ' Fixed size 600 by 465 at the form's top-left corner. These numbers are set directly here
        ' and are not scaled by sSystemDpiRatio.
        Me.PanelHelpOptions.Width = 600
        Me.PanelHelpOptions.Height = 465
        Me.PanelHelpOptions.Left = 0
        Me.PanelHelpOptions.Top = 0
        ' Hiding the General panel keeps it from staying visible alongside the Options panel.
        Me.PanelHelpGeneral.Visible = False

        ' Set after the layout change and before the call, matching the order used by the Options
        ' time/date button.
        cHelpPage = "HelpOptionsScaleTimeDate"
        ShowXYHelpOptions()

    End Sub

#End Region

#Region " Font Adjuster "

    ''' <summary>
    ''' Rebuilds each listed control's Font with the same name and style and a size divided by
    ''' sSystemDpiRatio. For example, a ratio of 1.25 turns a 10 point label into 8 points, and a
    ''' ratio of 1 leaves sizes unchanged. Each call divides the current size again, so calling it
    ''' twice with 1.25 gives 6.4 points.
    ''' </summary>
    Private Sub AdjustFontsDpi()
        On Error GoTo errorHandler
        ' Resize all the Fonts on all the different Panels

        Me.LabelHelpMode1.Font = New Font(Me.LabelHelpMode1.Font.Name, Me.LabelHelpMode1.Font.Size / sSystemDpiRatio, Me.LabelHelpMode1.Font.Style)
        ' Font is immutable, so changing the size means building a new Font. Name and Style are
        ' copied so that only the size changes.
        Me.LabelHelpMode2.Font = New Font(Me.LabelHelpMode2.Font.Name, Me.LabelHelpMode2.Font.Size / sSystemDpiRatio, Me.LabelHelpMode2.Font.Style)
        Me.LabelHelpMode3.Font = New Font(Me.LabelHelpMode3.Font.Name, Me.LabelHelpMode3.Font.Size / sSystemDpiRatio, Me.LabelHelpMode3.Font.Style)
        Me.ButtonHelpMode.Font = New Font(Me.ButtonHelpMode.Font.Name, Me.ButtonHelpMode.Font.Size / sSystemDpiRatio, Me.ButtonHelpMode.Font.Style)

        ' The Options panel group, including the time/date button that leads to the scale help
        ' page.
        Me.LabelHelpOptions1.Font = New Font(Me.LabelHelpOptions1.Font.Name, Me.LabelHelpOptions1.Font.Size / sSystemDpiRatio, Me.LabelHelpOptions1.Font.Style)
        Me.LabelHelpOptions2.Font = New Font(Me.LabelHelpOptions2.Font.Name, Me.LabelHelpOptions2.Font.Size / sSystemDpiRatio, Me.LabelHelpOptions2.Font.Style)
        Me.ButtonHelpOptions.Font = New Font(Me.ButtonHelpOptions.Font.Name, Me.ButtonHelpOptions.Font.Size / sSystemDpiRatio, Me.ButtonHelpOptions.Font.Style)
        Me.ButtonHelpOptionsTimeDate.Font = New Font(Me.ButtonHelpOptionsTimeDate.Font.Name, Me.ButtonHelpOptionsTimeDate.Font.Size / sSystemDpiRatio, Me.ButtonHelpOptionsTimeDate.Font.Style)

        ' The General panel group, which ShowGraphHelpGeneral fills. Its labels keep the scaled
        ' font when their Text is replaced later.
        Me.LabelHelpGeneral1.Font = New Font(Me.LabelHelpGeneral1.Font.Name, Me.LabelHelpGeneral1.Font.Size / sSystemDpiRatio, Me.LabelHelpGeneral1.Font.Style)
        Me.LabelHelpGeneral2.Font = New Font(Me.LabelHelpGeneral2.Font.Name, Me.LabelHelpGeneral2.Font.Size / sSystemDpiRatio, Me.LabelHelpGeneral2.Font.Style)
        Me.ButtonHelpGeneral.Font = New Font(Me.ButtonHelpGeneral.Font.Name, Me.ButtonHelpGeneral.Font.Size / sSystemDpiRatio, Me.ButtonHelpGeneral.Font.Style)
        Me.ButtonHelpGeneralTimeDate.Font = New Font(Me.ButtonHelpGeneralTimeDate.Font.Name, Me.ButtonHelpGeneralTimeDate.Font.Size / sSystemDpiRatio, Me.ButtonHelpGeneralTimeDate.Font.Style)

        ' Keeps normal completion out of the error handler below.
        Exit Sub

errorHandler:
        ' Records which procedure failed, so the error message shows the font adjuster rather than
        ' the help page code.
        cLocation = "formXYHelp: AdjustFontsDpi"
        GeneralErrorHandler()
    End Sub

#End Region

#Region " General Error Handler "

    ''' <summary>
    ''' Called only after cLocation has been set, and it relies on the Err object still holding the
    ''' error that caused the jump to the handler.
    ''' </summary>
    Private Sub GeneralErrorHandler()

        ' Resets the mouse pointer first so the error box never shows with a busy cursor left over
        ' from the failed code.
        Me.Cursor = Cursors.Default

        ' Err.Number is zero when no error is pending, so a stray call shows nothing and leaves
        ' the form open.
        If Err.Number <> 0 Then
            ' The message combines Err.Description and cLocation, so it has to be built before
            ' Err.Clear below resets the description.
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                       "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & _
                       "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                       "Example Software, Inc." & vbCrLf & _
                       "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & _
                       "E-mail: info@vendor.example"
            ' Retry/Cancel buttons with cLocation as the caption. The result is stored in the
            ' shared iMessageButton field rather than a local variable.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Clearing the error here means a later call with no new error finds Err.Number at
            ' zero and shows nothing.
            Err.Clear()
            ' Cancel returns 2, so the form closes. Retry simply returns to the failed procedure,
            ' which then ends without redoing the failed step, and the form stays open.
            If iMessageButton = 2 Then Me.Close() '2 is the Cancel button.
        End If

    End Sub

#End Region

End Class
