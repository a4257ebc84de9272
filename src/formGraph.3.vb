' Builds the plot for this form by turning palette indexes into pen and brush colours, choosing
' the starting view, and drawing every data point and segment. Each primitive is drawn twice, once
' to gphGraphDirect and once to gphGraphPersist, so both stay identical. The drawing helpers take
' no arguments and instead read the shared fields iXP, iYP, iXP2 and iYP2, so a caller must set
' those coordinates before calling them. A redraw runs PBDrawGraphMain, then PBCreateGraphBitmap,
' then PBDrawGraphData, which plots the points and then repositions both cursors. Errors in most
' routines jump to L0, which records the routine name in cLocation and calls GeneralErrorHandler.
Partial Public Class formGraph
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    Private d As String

#End Region

#Region " Private Methods - Parameters "

    ''' <summary>
    ''' Maps four palette indexes (point, line, point highlight, line highlight) onto one 16-colour
    ''' table. An index outside 0 to 15 matches no If and leaves that brush or pen at its previous
    ''' colour. Both pens take their width from iGraphLineSize and get triangle caps.
    ''' </summary>
    Private Sub PBSetGraphPenColors()

        ' Upper bound 15 gives 16 slots, 0 through 15, one for each accepted index value.
        Dim cItemArray(15) As Color

        On Error GoTo L0

        cItemArray(0) = Color.Black
        cItemArray(1) = Color.DarkBlue
        cItemArray(2) = Color.DarkGreen
        cItemArray(3) = Color.DarkCyan
        cItemArray(4) = Color.DarkRed
        cItemArray(5) = Color.DarkMagenta
        cItemArray(6) = Color.DarkGoldenrod
        cItemArray(7) = Color.LightGray
        cItemArray(8) = Color.Gray
        cItemArray(9) = Color.Blue
        cItemArray(10) = Color.Green
        cItemArray(11) = Color.Cyan
        cItemArray(12) = Color.Red
        cItemArray(13) = Color.Magenta
        cItemArray(14) = Color.Yellow
        cItemArray(15) = Color.White

        ' The index is the array position, so iGraphPointColor = 12 gives Color.Red and 7 gives
        ' Color.LightGray.
        If iGraphPointColor = 0 Then graphBrushPoint.Color = cItemArray(0)
        If iGraphPointColor = 1 Then graphBrushPoint.Color = cItemArray(1)
        If iGraphPointColor = 2 Then graphBrushPoint.Color = cItemArray(2)
        If iGraphPointColor = 3 Then graphBrushPoint.Color = cItemArray(3)
        If iGraphPointColor = 4 Then graphBrushPoint.Color = cItemArray(4)
        If iGraphPointColor = 5 Then graphBrushPoint.Color = cItemArray(5)
        If iGraphPointColor = 6 Then graphBrushPoint.Color = cItemArray(6)
        If iGraphPointColor = 7 Then graphBrushPoint.Color = cItemArray(7)
        If iGraphPointColor = 8 Then graphBrushPoint.Color = cItemArray(8)
        If iGraphPointColor = 9 Then graphBrushPoint.Color = cItemArray(9)
        If iGraphPointColor = 10 Then graphBrushPoint.Color = cItemArray(10)
        If iGraphPointColor = 11 Then graphBrushPoint.Color = cItemArray(11)
        If iGraphPointColor = 12 Then graphBrushPoint.Color = cItemArray(12)
        If iGraphPointColor = 13 Then graphBrushPoint.Color = cItemArray(13)
        If iGraphPointColor = 14 Then graphBrushPoint.Color = cItemArray(14)
        If iGraphPointColor = 15 Then graphBrushPoint.Color = cItemArray(15)

        If iGraphLineColor = 0 Then graphPenLine.Color = cItemArray(0)
        If iGraphLineColor = 1 Then graphPenLine.Color = cItemArray(1)
        If iGraphLineColor = 2 Then graphPenLine.Color = cItemArray(2)
        If iGraphLineColor = 3 Then graphPenLine.Color = cItemArray(3)
        If iGraphLineColor = 4 Then graphPenLine.Color = cItemArray(4)
        If iGraphLineColor = 5 Then graphPenLine.Color = cItemArray(5)
        If iGraphLineColor = 6 Then graphPenLine.Color = cItemArray(6)
        If iGraphLineColor = 7 Then graphPenLine.Color = cItemArray(7)
        If iGraphLineColor = 8 Then graphPenLine.Color = cItemArray(8)
        If iGraphLineColor = 9 Then graphPenLine.Color = cItemArray(9)
        If iGraphLineColor = 10 Then graphPenLine.Color = cItemArray(10)
        If iGraphLineColor = 11 Then graphPenLine.Color = cItemArray(11)
        If iGraphLineColor = 12 Then graphPenLine.Color = cItemArray(12)
        If iGraphLineColor = 13 Then graphPenLine.Color = cItemArray(13)
        If iGraphLineColor = 14 Then graphPenLine.Color = cItemArray(14)
        If iGraphLineColor = 15 Then graphPenLine.Color = cItemArray(15)

        graphPenLine.StartCap = Drawing2D.LineCap.Triangle
        graphPenLine.EndCap = Drawing2D.LineCap.Triangle
        ' The line pen and the highlight pen share iGraphLineSize, so a highlighted segment is
        ' exactly as wide as the segment it covers.
        graphPenLine.Width = iGraphLineSize

        If iGraphPointHighlightColor = 0 Then graphBrushHighlight.Color = cItemArray(0)
        If iGraphPointHighlightColor = 1 Then graphBrushHighlight.Color = cItemArray(1)
        If iGraphPointHighlightColor = 2 Then graphBrushHighlight.Color = cItemArray(2)
        If iGraphPointHighlightColor = 3 Then graphBrushHighlight.Color = cItemArray(3)
        If iGraphPointHighlightColor = 4 Then graphBrushHighlight.Color = cItemArray(4)
        If iGraphPointHighlightColor = 5 Then graphBrushHighlight.Color = cItemArray(5)
        If iGraphPointHighlightColor = 6 Then graphBrushHighlight.Color = cItemArray(6)
        If iGraphPointHighlightColor = 7 Then graphBrushHighlight.Color = cItemArray(7)
        If iGraphPointHighlightColor = 8 Then graphBrushHighlight.Color = cItemArray(8)
        If iGraphPointHighlightColor = 9 Then graphBrushHighlight.Color = cItemArray(9)
        If iGraphPointHighlightColor = 10 Then graphBrushHighlight.Color = cItemArray(10)
        If iGraphPointHighlightColor = 11 Then graphBrushHighlight.Color = cItemArray(11)
        If iGraphPointHighlightColor = 12 Then graphBrushHighlight.Color = cItemArray(12)
        If iGraphPointHighlightColor = 13 Then graphBrushHighlight.Color = cItemArray(13)
        If iGraphPointHighlightColor = 14 Then graphBrushHighlight.Color = cItemArray(14)
        If iGraphPointHighlightColor = 15 Then graphBrushHighlight.Color = cItemArray(15)

        If iGraphLineHighlightColor = 0 Then graphPenHighlight.Color = cItemArray(0)
        If iGraphLineHighlightColor = 1 Then graphPenHighlight.Color = cItemArray(1)
        If iGraphLineHighlightColor = 2 Then graphPenHighlight.Color = cItemArray(2)
        If iGraphLineHighlightColor = 3 Then graphPenHighlight.Color = cItemArray(3)
        If iGraphLineHighlightColor = 4 Then graphPenHighlight.Color = cItemArray(4)
        If iGraphLineHighlightColor = 5 Then graphPenHighlight.Color = cItemArray(5)
        If iGraphLineHighlightColor = 6 Then graphPenHighlight.Color = cItemArray(6)
        If iGraphLineHighlightColor = 7 Then graphPenHighlight.Color = cItemArray(7)
        If iGraphLineHighlightColor = 8 Then graphPenHighlight.Color = cItemArray(8)
        If iGraphLineHighlightColor = 9 Then graphPenHighlight.Color = cItemArray(9)
        If iGraphLineHighlightColor = 10 Then graphPenHighlight.Color = cItemArray(10)
        If iGraphLineHighlightColor = 11 Then graphPenHighlight.Color = cItemArray(11)
        If iGraphLineHighlightColor = 12 Then graphPenHighlight.Color = cItemArray(12)
        If iGraphLineHighlightColor = 13 Then graphPenHighlight.Color = cItemArray(13)
        If iGraphLineHighlightColor = 14 Then graphPenHighlight.Color = cItemArray(14)
        If iGraphLineHighlightColor = 15 Then graphPenHighlight.Color = cItemArray(15)

        graphPenHighlight.Width = iGraphLineSize
        graphPenHighlight.StartCap = Drawing2D.LineCap.Triangle
        graphPenHighlight.EndCap = Drawing2D.LineCap.Triangle

        ' Runs last because the smoothing choice and the point offset depend on the sizes the pens
        ' were just given.
        PBSetSmoothingMode()

        Exit Sub

L0:
        cLocation = "formGraph: PBSetGraphPenColors"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Does nothing, including leaving iGraphPenShiftPoint untouched, until both Graphics objects
    ''' exist. Point drawing subtracts the shift from the centre to position its ellipse. The shift
    ''' is the ceiling of half the point size: size 5 gives 2.5, rounded to 3, and size 4 gives 2. A
    ''' size below 1 matches neither line and keeps the old shift.
    ''' </summary>
    Private Sub PBSetSmoothingMode()

        If gphGraphDirect Is Nothing Then Exit Sub
        If gphGraphPersist Is Nothing Then Exit Sub

        If iGraphPointSize = 1 Then iGraphPenShiftPoint = 0
        If iGraphPointSize > 1 Then iGraphPenShiftPoint = CInt(Math.Ceiling(iGraphPointSize / 2))

        ' Anti-aliasing is off only when points and lines are both one pixel, so single-pixel
        ' plots stay crisp. Any larger size turns it on for both surfaces.
        If iGraphPointSize = 1 And iGraphLineSize = 1 Then

            gphGraphDirect.SmoothingMode = Drawing2D.SmoothingMode.None
            gphGraphPersist.SmoothingMode = Drawing2D.SmoothingMode.None

        Else

            gphGraphDirect.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            gphGraphPersist.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        End If

    End Sub

#End Region

#Region " Private Methods - View "

    ''' <summary>
    ''' Sets the starting state before the first draw: eraser box size, X direction, both cursors on
    ''' the first and last points, axis limits and labels, and finally the left cursor switched on.
    ''' </summary>
    Private Sub PBGraphView()

        'Determine Initial Graph View

        On Error GoTo L0

        Dim iTestX As Integer = 0

        ShapeGraphEraserBox.Width = iEraserSizeW
        ShapeGraphEraserBox.Height = iEraserSizeH

        ' TestSortStatus sets iGraphSortXFlag. Values 1 and 2 are copied straight into
        ' iGraphDirectionX, 3 triggers the vote below, and any other value leaves the direction
        ' unchanged.
        TestSortStatus()
        If iGraphSortXFlag = 1 Then iGraphDirectionX = 1
        If iGraphSortXFlag = 2 Then iGraphDirectionX = 2
        If iGraphSortXFlag = 3 Then 'Values were sorted incorrectly - Guess Direction X

            ' With fewer than five points only the first pair is compared, which reads sXTT(2), so
            ' at least two points are needed here.
            If iXYNum < 5 Then
                If sXTT(1) > sXTT(2) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If iTestX >= 0 Then iGraphDirectionX = 1 Else iGraphDirectionX = 2
            End If

            ' Five adjacent pairs, taken at 20, 40, 50, 60 and 80 percent of the data, each vote
            ' -1 when descending and +1 otherwise (equal values vote +1). A zero or positive total
            ' gives direction 1. For iXYNum = 10 the pairs are (2,3), (4,5), (5,6), (6,7) and
            ' (8,9). CInt rounds halves to even, so for iXYNum = 5 the middle test compares index
            ' 2 with index 4, not 3.
            If iXYNum >= 5 Then
                If sXTT(CInt(iXYNum * 0.2)) > sXTT(CInt(iXYNum * 0.2 + 1)) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If sXTT(CInt(iXYNum * 0.4)) > sXTT(CInt(iXYNum * 0.4 + 1)) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If sXTT(CInt(iXYNum * 0.5)) > sXTT(CInt(iXYNum * 0.5 + 1)) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If sXTT(CInt(iXYNum * 0.6)) > sXTT(CInt(iXYNum * 0.6 + 1)) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If sXTT(CInt(iXYNum * 0.8)) > sXTT(CInt(iXYNum * 0.8 + 1)) Then iTestX = iTestX - 1 Else iTestX = iTestX + 1
                If iTestX >= 0 Then iGraphDirectionX = 1 Else iGraphDirectionX = 2
            End If

        End If
        ' A Y direction of 0 is treated as unset and defaults to 1.
        If iGraphDirectionY = 0 Then iGraphDirectionY = 1

        ' The data arrays are 1-based, so the left cursor starts on the first point and the right
        ' cursor on point iXYNum. iLCPP and iRCPP start equal to them.
        iLCP = 1
        iRCP = iXYNum
        iLCPP = iLCP
        iRCPP = iRCP

        ' The labels are filled from sGraphXmin through sGraphYmax after this call, so they show
        ' the limits it leaves behind.
        GSDetermineMinMax(0)
        LabelGraphXmin.Text = CStr(sGraphXmin)
        LabelGraphXmax.Text = CStr(sGraphXmax)
        LabelGraphYmin.Text = CStr(sGraphYmin)
        LabelGraphYmax.Text = CStr(sGraphYmax)

        iGeneralFlag = 99
        PBLCOn()

        Exit Sub

L0:
        cLocation = "formGraph: PBGraphView"
        GeneralErrorHandler()

    End Sub

#End Region

#Region " Private Methods - Draw Graph "

    ''' <summary>
    ''' Redraws the whole plot. The three button panels are disabled while drawing and then set back
    ''' to the Enabled states captured at entry, not simply re-enabled.
    ''' </summary>
    Private Sub PBDrawGraphMain()

        'Draw Main Graph (x,y)

        Dim iPBEnabled1 As Boolean
        Dim iPBEnabled2 As Boolean
        Dim iPBEnabled3 As Boolean

        On Error GoTo L0

        iPBEnabled1 = PanelGraphButtonsMain.Enabled
        iPBEnabled2 = PanelGraphButtonsGrid.Enabled
        iPBEnabled3 = PanelGraphButtonsCursor.Enabled

        CheckWindowSize()

        ' A minimized window or a zero-sized picture box ends the routine before anything is
        ' disabled or drawn, so the panel states are left as they were.
        If WindowState = FormWindowState.Minimized Or _
        PictureBoxGraphMain.ClientSize.Width = 0 Or _
        PictureBoxGraphMain.ClientSize.Height = 0 Then Exit Sub

        PanelGraphButtonsMain.Enabled = False
        PanelGraphButtonsGrid.Enabled = False
        PanelGraphButtonsCursor.Enabled = False

        ' Centres each button panel under PanelGraphMain. For a client width of 600 and a panel
        ' width of 400, Left becomes PanelGraphMain.Left + 100.
        PanelGraphButtonsMain.Left = PanelGraphMain.Left + CInt((PanelGraphMain.ClientSize.Width - PanelGraphButtonsMain.ClientSize.Width) / 2)
        PanelGraphButtonsCursor.Left = PanelGraphMain.Left + CInt((PanelGraphMain.ClientSize.Width - PanelGraphButtonsCursor.ClientSize.Width) / 2)

        LabelGraphXmin.Text = CStr(sGraphXmin)
        LabelGraphXmax.Text = CStr(sGraphXmax)
        LabelGraphYmin.Text = CStr(sGraphYmin)
        LabelGraphYmax.Text = CStr(sGraphYmax)

        ' The bitmap must be created before PBDrawGraphData draws into it.
        PBCreateGraphBitmap()
        PBDrawGraphData()

        PanelGraphButtonsMain.Enabled = iPBEnabled1
        PanelGraphButtonsGrid.Enabled = iPBEnabled2
        PanelGraphButtonsCursor.Enabled = iPBEnabled3

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphMain"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Plots every point for the current scale and graph type, then places both cursor images and
    ''' restores whichever cursor was active on entry. A visible eraser box gets one
    ''' Application.DoEvents pass before the wait cursor appears.
    ''' </summary>
    Private Sub PBDrawGraphData()

        'Draw Plot Data

        Dim iDataPt As Integer
        Dim iCursor As Integer

        On Error GoTo L0

        iCursor = iGraphCursor

        If ShapeGraphEraserBox.Visible = True Then Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If iGraphScaleType = 1 Then Me.Text = "UN-SCAN-IT [Graph (x,y)]"
        If iGraphScaleType = 2 Then Me.Text = "UN-SCAN-IT [Graph (x,y) | Semi-Log (X Linear)]"
        If iGraphScaleType = 3 Then Me.Text = "UN-SCAN-IT [Graph (x,y) | Semi-Log (Y Linear)]"
        If iGraphScaleType = 4 Then Me.Text = "UN-SCAN-IT [Graph (x,y) | Log-Log]"

        ' On each pass iXP and iYP are set for the current point. Before the last point, iXP2 and
        ' iYP2 are also set for the next one, which is the segment PBDrawGraphLine will draw.
        For iDataPt = 1 To iXYNum

            iXP = GSGetXP(sXTT(iDataPt))
            iYP = GSGetYP(sYTT(iDataPt))

            If iDataPt < iXYNum Then
                iXP2 = GSGetXP(sXTT(iDataPt + 1))
                iYP2 = GSGetYP(sYTT(iDataPt + 1))
            End If

            ' Graph types 2 and 3 draw lines, and 1 and 3 draw points. Because And binds tighter
            ' than Or, a segment is drawn when either endpoint lies inside the margin iFrame1. A
            ' segment with both ends outside is skipped even if it crosses the plot. With a width
            ' of 500 and iFrame1 = 10, x must be between 10 and 490.
            If (iGraphType = 2 Or iGraphType = 3) And iDataPt < iXYNum Then
                If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 _
                Or iXP2 >= iFrame1 And iXP2 <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP2 >= iFrame1 And iYP2 <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then PBDrawGraphLine()
            End If

            ' A point is drawn only when it lies inside the frame margin, so it never lands on the
            ' frame strips.
            If iGraphType = 1 Or iGraphType = 3 Then
                If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then PBDrawGraphPoint()
            End If

        Next iDataPt

        ' iGraphCursor is set to 1 and then 2 so PBDrawCursor places both cursors. It is then
        ' restored, and only the cursor that was active gets switched on again.
        GSSetCursorLocations()

        iGraphCursor = 1
        PBDrawCursor()
        iGraphCursor = 2
        PBDrawCursor()
        iGraphCursor = iCursor
        If iGraphCursor = 1 Then PBLCOn()
        If iGraphCursor = 2 Then PBRCOn()

        GraphMenuCheck()

        Me.Cursor = Cursors.Default

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphData"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Fills a point at (iXP, iYP) on both surfaces. Size 1 is a single-pixel rectangle. A larger
    ''' size is a circle offset by iGraphPenShiftPoint: size 5 with shift 3 spans x - 3 to x + 2.
    ''' </summary>
    Private Sub PBDrawGraphPoint()

        'Draw Graph Point

        On Error GoTo L0

        If iGraphPointSize = 1 Then
            gphGraphDirect.FillRectangle(graphBrushPoint, iXP, iYP, iGraphPointSize, iGraphPointSize)
            gphGraphPersist.FillRectangle(graphBrushPoint, iXP, iYP, iGraphPointSize, iGraphPointSize)
        End If

        If iGraphPointSize > 1 Then
            gphGraphDirect.FillEllipse(graphBrushPoint, iXP - iGraphPenShiftPoint, iYP - iGraphPenShiftPoint, iGraphPointSize, iGraphPointSize)
            gphGraphPersist.FillEllipse(graphBrushPoint, iXP - iGraphPenShiftPoint, iYP - iGraphPenShiftPoint, iGraphPointSize, iGraphPointSize)
        End If

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphPoint"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Draws the segment from (iXP, iYP) to (iXP2, iYP2) with graphPenLine, so both pairs must be
    ''' set before the call.
    ''' </summary>
    Private Sub PBDrawGraphLine()

        'Draw Plot Line

        On Error GoTo L0

        gphGraphDirect.DrawLine(graphPenLine, iXP, iYP, iXP2, iYP2)
        gphGraphPersist.DrawLine(graphPenLine, iXP, iYP, iXP2, iYP2)

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphLine"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Same geometry as PBDrawGraphPoint but uses graphBrushHighlight, so a highlight drawn at the
    ''' same coordinates exactly covers the normal point.
    ''' </summary>
    Private Sub PBDrawGraphPointHighlight()

        'Draw Graph Point Highlight

        On Error GoTo L0

        If iGraphPointSize = 1 Then
            gphGraphDirect.FillRectangle(graphBrushHighlight, iXP, iYP, iGraphPointSize, iGraphPointSize)
            gphGraphPersist.FillRectangle(graphBrushHighlight, iXP, iYP, iGraphPointSize, iGraphPointSize)
        End If

        If iGraphPointSize > 1 Then
            gphGraphDirect.FillEllipse(graphBrushHighlight, iXP - iGraphPenShiftPoint, iYP - iGraphPenShiftPoint, iGraphPointSize, iGraphPointSize)
            gphGraphPersist.FillEllipse(graphBrushHighlight, iXP - iGraphPenShiftPoint, iYP - iGraphPenShiftPoint, iGraphPointSize, iGraphPointSize)
        End If

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphPointHighlight"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Draws the same segment as PBDrawGraphLine with graphPenHighlight, which has the same width
    ''' and caps as the normal line pen.
    ''' </summary>
    Private Sub PBDrawGraphLineHighlight()

        'Draw Graph Line Highlight

        On Error GoTo L0

        gphGraphDirect.DrawLine(graphPenHighlight, iXP, iYP, iXP2, iYP2)
        gphGraphPersist.DrawLine(graphPenHighlight, iXP, iYP, iXP2, iYP2)

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphLine"
        GeneralErrorHandler()

    End Sub

#End Region

#Region " Private Methods - Cursors "

    ''' <summary>
    ''' Moves the left (1) or right (2) cursor picture box so its bottom-left corner sits on its
    ''' data point. A point outside the frame margin leaves the cursor where it was. This routine
    ''' overwrites iXP and iYP.
    ''' </summary>
    Private Sub PBDrawCursor()

        'Draw Graph Cursor

        If iGraphCursor = 1 Then
            iXP = GSGetXP(sXTT(iLCP))
            iYP = GSGetYP(sYTT(iLCP))
            If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then
                PictureBoxGraphLC.Location = New Point(iXP, iYP - PictureBoxGraphLC.Height)
            End If
        End If

        If iGraphCursor = 2 Then
            iXP = GSGetXP(sXTT(iRCP))
            iYP = GSGetYP(sYTT(iRCP))
            If iXP >= iFrame1 And iXP <= PictureBoxGraphMain.ClientSize.Width - iFrame1 And iYP >= iFrame1 And iYP <= PictureBoxGraphMain.ClientSize.Height - iFrame1 Then
                PictureBoxGraphRC.Location = New Point(iXP, iYP - PictureBoxGraphRC.Height)
            End If
        End If

    End Sub

#End Region

#Region " Private Methods - Draw Frame "

    ''' <summary>
    ''' Stretches the horizontal frame image across the top and bottom edges and the vertical image
    ''' down the left and right edges, each strip iFrame1 thick. That is the same margin the point
    ''' and cursor tests use. The vertical strips are drawn last, so they cover the corners.
    ''' </summary>
    Private Sub PBDrawGraphFrame()

        On Error GoTo L0

        gphGraphDirect.DrawImage(My.Resources.graphFrameh, 0, 0, PictureBoxGraphMain.ClientSize.Width, iFrame1)
        gphGraphDirect.DrawImage(My.Resources.graphFrameh, 0, PictureBoxGraphMain.ClientSize.Height - iFrame1, PictureBoxGraphMain.ClientSize.Width, iFrame1)
        gphGraphDirect.DrawImage(My.Resources.graphFramev, 0, 0, iFrame1, PictureBoxGraphMain.ClientSize.Height)
        gphGraphDirect.DrawImage(My.Resources.graphFramev, PictureBoxGraphMain.ClientSize.Width - iFrame1, 0, iFrame1, PictureBoxGraphMain.ClientSize.Height)

        gphGraphPersist.DrawImage(My.Resources.graphFrameh, 0, 0, PictureBoxGraphMain.ClientSize.Width, iFrame1)
        gphGraphPersist.DrawImage(My.Resources.graphFrameh, 0, PictureBoxGraphMain.ClientSize.Height - iFrame1, PictureBoxGraphMain.ClientSize.Width, iFrame1)
        gphGraphPersist.DrawImage(My.Resources.graphFramev, 0, 0, iFrame1, PictureBoxGraphMain.ClientSize.Height)
        gphGraphPersist.DrawImage(My.Resources.graphFramev, PictureBoxGraphMain.ClientSize.Width - iFrame1, 0, iFrame1, PictureBoxGraphMain.ClientSize.Height)

        Exit Sub

L0:
        cLocation = "formGraph: PBDrawGraphFrame"
        GeneralErrorHandler()

    End Sub

#End Region

End Class
