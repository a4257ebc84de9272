' Runs the graph window's lifecycle. Load restores saved geometry, colours and scale type. Shown
' hides the calling form, draws the graph and its data grid, and offers to sort data whose X
' values are out of order. Key handling sends Escape to whichever edit mode is active and turns
' arrow keys into cursor steps. Resizing redraws only after Shown has set iFormGraphShown and the
' size has really changed. PBCreateGraphBitmap rebuilds the drawing surfaces at the picture box's
' current size.
Imports System.Math
Imports DTI.ImageMan.Codecs
Imports System.Drawing.Text
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

    Private Sub formGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' A return target is picked only if none is set yet: GraphDig mode goes back to digitizing
        ' and any other mode goes back to the main screen.
        If cGraphReturn = "" Then
            If cGraphMode = "GraphDig" Then
                cGraphReturn = "ReturnToDigitize"
            Else
                cGraphReturn = "ReturnToMain"
            End If
        End If
        ' CloseFormGraph runs only while iLocalExit still holds the 0 that Load assigns.
        If iLocalExit = 0 Then Call CloseFormGraph()
    End Sub
    
    Private Sub formGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
On Error GoTo ErrorHandler

    ' Fonts are rescaled only when the system DPI ratio differs from 1.
    If sSystemDpiRatio <> 1 Then Call AdjustFontsDpi()
    iLocalExit = 0
    iCancelFlag = 0
    iCountGraph = 0
    iNumTemp = 0
    sXStep = 0
    iGraphMessageRounding = 0
    ' A point size of 0 means unset, so it defaults to 3.
    If iGraphPointSize = 0 Then iGraphPointSize = 3
    Me.Cursor = Cursors.Default
    Call TestFormSize()
    Call PBGraphView()
    ' Any mode other than GraphDig becomes GraphOnly, so later checks only need these two values.
    If cGraphMode <> "GraphDig" Then cGraphMode = "GraphOnly"
    If cGraphMode = "GraphOnly" Then
        mnuGraphExitToDigitizingScreen.Enabled = False
        mnuGraphExitToDigitizingScreen.Visible = False
    End If
    LabelGraphMessage.Text = ""
    mnuGraphUndoMostRecentPointDelete.Enabled = False
    tbrGraphUndoMostRecentPointDelete.Enabled = False
    formXY.ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
    formXY.ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
    ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
    PanelGraphMain.BackColor = formMain.myQBColor(iGraphBackColor)
    PictureBoxGraphMain.BackColor = formMain.myQBColor(iGraphBackColor)
    PictureBoxGraphLC.BackColor = formMain.myQBColor(iGraphCursorColor)
    PictureBoxGraphRC.BackColor = formMain.myQBColor(iGraphCursorColor)
    ' bSkipSub is raised while position, size and state are restored from the saved values, and
    ' lowered afterwards.
    bSkipSub = True
    Me.Left = iWindowLeft
    Me.Top = iWindowTop
    Me.Width = iWindowWidth
    Me.Height = iWindowHeight
    ' Saved state 0, 1 or 2 maps to Normal, Minimized or Maximized; any other value leaves the
    ' current state unchanged.
    If iWindowState = 0 Then Me.WindowState = FormWindowState.Normal
    If iWindowState = 1 Then Me.WindowState = FormWindowState.Minimized
    If iWindowState = 2 Then Me.WindowState = FormWindowState.Maximized
    bSkipSub = False
    ' GraphOnly always uses scale type 1. GraphDig copies the digitizer's scale type when it is 1
    ' to 4; otherwise iGraphScaleType keeps its earlier value.
    If cGraphMode = "GraphOnly" Then iGraphScaleType = 1
    If cGraphMode = "GraphDig" Then
        If iXYScaleType = 1 Then iGraphScaleType = 1
        If iXYScaleType = 2 Then iGraphScaleType = 2
        If iXYScaleType = 3 Then iGraphScaleType = 3
        If iXYScaleType = 4 Then iGraphScaleType = 4
    End If
    ' Making the cursor and eraser boxes children of the picture box places their coordinates on
    ' the graph surface.
    PictureBoxGraphLC.Parent = PictureBoxGraphMain
    PictureBoxGraphRC.Parent = PictureBoxGraphMain
    ShapeGraphEraserBox.Parent = PictureBoxGraphMain
    Application.DoEvents()
    Call GraphMenuCheck()
    Exit Sub
ErrorHandler:
    cLocation = "formGraph: formGraph_Load"
    GeneralErrorHandler()
End Sub

    Private Sub formGraph_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown
        On Error GoTo ErrorHandler

        ' A short delay comes before the calling form is hidden.
        Call formMain.MyDelay(100)
        If cGraphMode = "GraphOnly" Then formMain.Visible = False
        If cGraphMode = "GraphDig" Then formXY.Visible = False
        ' Setting the shown flag enables the Resize and ResizeEnd handlers. The recorded window
        ' state lets Resize detect a maximize or restore.
        iFormGraphShown = 1
        iTestWindowStateRef = Me.WindowState
        GridGraphData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Call PBDrawGraphMain()
        Call DrawGraphDataGrid()
        ' Flag value 3 signals X data out of order; answering Yes sorts it through GSSortXData(0,
        ' 0).
        If iGraphSortXFlag = 3 Then
            iMessageButton = MessageBox.Show("There is at least one data point that is not in X array order. This may result in difficulties when using some of the cursor and graphing options." & vbCrLf & vbCrLf & "Do you want to Sort the Data?", "Data Sorting", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If iMessageButton = vbYes Then Call GSSortXData(0, 0)
            iGeneralFlag = 0
        End If
        If iGraphCursor = 1 Then Call PBLCOn()
        If iGraphCursor = 2 Then Call PBRCOn()
        PictureBoxGraphLC.Visible = True
        PictureBoxGraphRC.Visible = True
        ' This size is kept so ResizeEnd redraws only when the width or height really changed.
        iResizeWidth = Me.Width
        iResizeHeight = Me.Height
        GridGraphData.Focus()
        GraphMenuCheck()
        Exit Sub
ErrorHandler:
        cLocation = "formGraph: formGraph_Shown"
        GeneralErrorHandler()
    End Sub

    Private Sub formGraph_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown
        On Error GoTo ErrorHandler

        ' In area mode, Escape ends the mode. Space first appends a marker row, with X -99999 and
        ' Y the running total area, at the next index, then ends the mode the same way.
        If iAreaFlag = 1 Then
            If e.KeyCode = Keys.Escape Then
                Call ButtonGraphArea_Click(Nothing, EventArgs.Empty)
                Exit Sub

            ElseIf e.KeyCode = Keys.Space Then
                iNumTemp = iNumTemp + 1
                sGraphFileX(iNumTemp) = -99999
                sGraphFileY(iNumTemp) = sTotalArea
                Call ButtonGraphArea_Click(Nothing, EventArgs.Empty)
                Exit Sub
            End If
        End If
        ' Only the first active mode, in the order area, erase, insert, edit, is cancelled by
        ' Escape.
        If iEraseFlag = 1 And e.KeyCode = Keys.Escape Then
            Call ButtonGraphErase_Click(Nothing, EventArgs.Empty)
            Exit Sub
        End If
        If iInsertFlag = 1 And e.KeyCode = Keys.Escape Then
            Call ButtonGraphInsert_Click(Nothing, EventArgs.Empty)
            Exit Sub
        End If
        If iEditFlag = 1 And e.KeyCode = Keys.Escape Then
            Call ButtonGraphEdit_Click(Nothing, EventArgs.Empty)
            Exit Sub
        End If
        ' Left or Right moves the cursor 1 step, and Ctrl adds 10 steps; for example Ctrl+Left
        ' gives -10. Any other key leaves 0, so nothing moves.
        iCursorMove = 0
        If Not e.Control And e.KeyCode = Keys.Left Then
            iCursorMove = -1
        ElseIf e.Control And e.KeyCode = Keys.Left Then
            iCursorMove = -10
        ElseIf Not e.Control And e.KeyCode = Keys.Right Then
            iCursorMove = 1
        ElseIf e.Control And e.KeyCode = Keys.Right Then
            iCursorMove = 10
        End If
        If iCursorMove <> 0 Then
            Call PBMoveCursorKeyboard()
        End If
        Exit Sub
ErrorHandler:
        cLocation = "formGraph: formGraph_KeyDown"
        GeneralErrorHandler()
    End Sub

    Private Sub PreviewKey_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
    Handles ButtonGraphAdjust.PreviewKeyDown, _
    ButtonGraphArea.PreviewKeyDown, _
    ButtonGraphDelete.PreviewKeyDown, _
    ButtonGraphDerivative.PreviewKeyDown, _
    ButtonGraphEdit.PreviewKeyDown, _
    ButtonGraphErase.PreviewKeyDown, _
    ButtonGraphExpand.PreviewKeyDown, _
    ButtonGraphInsert.PreviewKeyDown, _
    ButtonGraphLeast.PreviewKeyDown, _
    ButtonGraphSmooth.PreviewKeyDown, _
    ButtonGraphSort.PreviewKeyDown, _
    PanelGraphMain.PreviewKeyDown, _
    ButtonGraphArrowRBig.PreviewKeyDown, _
    ButtonGraphArrowRSmall.PreviewKeyDown, _
    ButtonGraphArrowLSmall.PreviewKeyDown, _
    ButtonGraphArrowLBig.PreviewKeyDown, _
    ButtonGraphRC.PreviewKeyDown, _
    ButtonGraphLC.PreviewKeyDown
        ' Arrow keys are marked as input keys so the focused button or panel treats them as
        ' ordinary key presses instead of moving focus.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then e.IsInputKey = True
    End Sub

    Private Sub formGraph_Move(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Move
        Call CheckWindowSize()
    End Sub


    Private Sub formGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Resize
        ' Resize is ignored until Shown has run. Only a window state change such as maximize or
        ' restore is forwarded to ResizeEnd, because a drag resize raises ResizeEnd by itself.
        If iFormGraphShown = 0 Then Exit Sub
        If Me.WindowState <> iTestWindowStateRef Then formGraph_ResizeEnd(Nothing, EventArgs.Empty)
    End Sub

    Private Sub formGraph_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.ResizeEnd
On Error GoTo ErrorHandler

    If iFormGraphShown = 0 Then Exit Sub
    Call CheckWindowSize()
    ' No drawing happens while the window is minimized or the picture box has zero width or
    ' height.
    If Me.WindowState = FormWindowState.Minimized Or PictureBoxGraphMain.ClientSize.Width = 0 Or PictureBoxGraphMain.ClientSize.Height = 0 Then Exit Sub
    iTestWindowStateRef = Me.WindowState
    If Me.Width <> iResizeWidth _
    Or Me.Height <> iResizeHeight Then
        ' Area mode is closed before the graph is redrawn at the new size.
        If iAreaFlag = 1 Then Call ButtonGraphArea_Click(Nothing, EventArgs.Empty)
        Call PBDrawGraphMain()
        iResizeWidth = Me.Width
        iResizeHeight = Me.Height
    End If
    Exit Sub
ErrorHandler:
    cLocation = "formGraph: formGraph_ResizeEnd"
    GeneralErrorHandler()
End Sub

    Private Sub PBCreateGraphBitmap()
On Error GoTo ErrorHandler

    ' The old bitmap, graphics objects and image are disposed before new ones are made at the
    ' current client size, so repeated rebuilds do not pile up GDI objects.
    If bmpGraphPersist IsNot Nothing Then bmpGraphPersist.Dispose()
    If gphGraphPersist IsNot Nothing Then gphGraphPersist.Dispose()
    If gphGraphDirect IsNot Nothing Then gphGraphDirect.Dispose()
    If PictureBoxGraphMain.Image IsNot Nothing Then
        PictureBoxGraphMain.Image.Dispose()
        PictureBoxGraphMain.Image = Nothing
    End If
    ' There are two surfaces. gphGraphDirect paints straight onto the control, while
    ' gphGraphPersist draws into a bitmap that becomes the control's Image and so stays after a
    ' repaint.
    gphGraphDirect = PictureBoxGraphMain.CreateGraphics
    bmpGraphPersist = New Bitmap(PictureBoxGraphMain.ClientSize.Width, PictureBoxGraphMain.ClientSize.Height)
    gphGraphPersist = Graphics.FromImage(bmpGraphPersist)
    gphGraphDirect.Clear(PictureBoxGraphMain.BackColor)
    gphGraphPersist.Clear(PictureBoxGraphMain.BackColor)
    ' The frame is drawn after both surfaces are cleared to the background colour and before the
    ' bitmap is attached.
    Call PBDrawGraphFrame()
    PictureBoxGraphMain.Image = bmpGraphPersist
    ' A line pen width of 0 means the pens were never set up, so their colours are set here.
    If graphPenLine.Width = 0 Then Call PBSetGraphPenColors()
    Call PBSetSmoothingMode()
    Exit Sub
ErrorHandler:
    cLocation = "formGraph: PBCreateGraphBitmap"
    GeneralErrorHandler()
End Sub
End Class
