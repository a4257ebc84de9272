' Helper routines for the XY digitizing form: a timed pause while re-simulating, arrow-key
' capture, setup-grid row labels, menu toggling, tooltips, view scrolling, state reset, and
' placement of the direction arrows. None of them take parameters. They read and write variables
' shared with the rest of the form, such as iXYSpeed, iXYColorType, the iIcon...Row numbers and
' iXYLineDirection. Routines with an error handler store their own name in cLocation before
' calling GeneralErrorHandler. DrawDirectionalArrow calls DrawDirectionalSemiArrow when the
' semi-auto arrow is already on screen.
Imports DTI.ImageMan.Winforms

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'formXY Variables

    Private Sub DSDigDelay()
        'Delay to simulate digitizing process when re-simulating
        Dim iDelay As Int32
        ' A speed of 1 or less means no delay at all. Speeds 2 to 5 map to 2, 20, 100 and 500 ms.
        ' A value above 5 leaves iDelay at 0, so the loop below is never entered.
        If iXYSpeed <= 1 Then Exit Sub
        Dim sw As New Stopwatch()
        If iXYSpeed = 2 Then iDelay = 2
        If iXYSpeed = 3 Then iDelay = 20
        If iXYSpeed = 4 Then iDelay = 100
        If iXYSpeed = 5 Then iDelay = 500
        sw.Start()
        ' The wait is measured from this reading. For example, at speed 4 the loop runs until 100
        ' ms have elapsed since this point.
        Dim nextTime As Long = sw.ElapsedMilliseconds
        While (sw.ElapsedMilliseconds - nextTime) < iDelay
            ' DoEvents keeps the form painting and handling input during the wait, so other event
            ' handlers can run before this routine returns. Sleep(1) stops the loop from spinning
            ' at full CPU.
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        End While
    End Sub
    Private Sub PreviewKey_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ButtonXYDigitize.PreviewKeyDown, PanelXYMain.PreviewKeyDown, ButtonXYErase.PreviewKeyDown, ButtonXYAdd.PreviewKeyDown
        ' WinForms normally treats arrow keys as focus-navigation keys. Marking them as input keys
        ' lets them reach these controls' KeyDown handlers instead of moving focus.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then e.IsInputKey = True
    End Sub
    Private Sub ShowGridRowNames()
        On Error GoTo ErrorHandler
        ' Each iIcon...Row value is a 1-based grid row number, and 0 means that icon has no row in
        ' the current setup. Each label therefore goes to index value - 1, so iIconXminRow = 3
        ' labels Rows(2).
        If iIconTotalRows = 0 Then Exit Sub

        ' With color type 4, the color icon marks a background color to ignore (see SetToolTips),
        ' so its row is labelled differently.
        If iIconColorRow > 0 And iXYColorType <> 4 Then
            Me.GridXYSetup.Rows(iIconColorRow - 1).HeaderCell.Value = "Color"
        End If
        If iIconColorRow > 0 And iXYColorType = 4 Then
            Me.GridXYSetup.Rows(iIconColorRow - 1).HeaderCell.Value = "Bk Color"
        End If
        If iIconDataRow > 0 Then
            Me.GridXYSetup.Rows(iIconDataRow - 1).HeaderCell.Value = "Data Color"
        End If
        If iIconGridRow > 0 Then
            Me.GridXYSetup.Rows(iIconGridRow - 1).HeaderCell.Value = "Grid Color"
        End If
        If iIconXminRow > 0 Then
            Me.GridXYSetup.Rows(iIconXminRow - 1).HeaderCell.Value = "X min"
        End If
        If iIconXmaxRow > 0 Then
            Me.GridXYSetup.Rows(iIconXmaxRow - 1).HeaderCell.Value = "X max"
        End If
        If iIconYminRow > 0 Then
            Me.GridXYSetup.Rows(iIconYminRow - 1).HeaderCell.Value = "Y min"
        End If
        If iIconYmaxRow > 0 Then
            Me.GridXYSetup.Rows(iIconYmaxRow - 1).HeaderCell.Value = "Y max"
        End If
        If iIconOriginRow > 0 Then
            Me.GridXYSetup.Rows(iIconOriginRow - 1).HeaderCell.Value = "Origin"
        End If
        If iIconRTheta1Row > 0 Then
            ' Both polar reference rows get an identical header and are told apart only by their
            ' position.
            Me.GridXYSetup.Rows(iIconRTheta1Row - 1).HeaderCell.Value = "(r, " & Chr(216) & ")"
        End If
        If iIconRTheta2Row > 0 Then
            Me.GridXYSetup.Rows(iIconRTheta2Row - 1).HeaderCell.Value = "(r, " & Chr(216) & ")"
        End If
        If iIconULimRow > 0 Then
            Me.GridXYSetup.Rows(iIconULimRow - 1).HeaderCell.Value = "Up Limit"
        End If
        If iIconLLimRow > 0 Then
            Me.GridXYSetup.Rows(iIconLLimRow - 1).HeaderCell.Value = "Low Limit"
        End If
        If iIconFlatRow > 0 Then
            Me.GridXYSetup.Rows(iIconFlatRow - 1).HeaderCell.Value = "Flat Spot"
        End If
        If iIconFlatGridRow > 0 Then
            Me.GridXYSetup.Rows(iIconFlatGridRow - 1).HeaderCell.Value = "Flat,Grid"
        End If
        If iIconLLeftRow > 0 Then
            Me.GridXYSetup.Rows(iIconLLeftRow - 1).HeaderCell.Value = "Low Left"
        End If
        If iIconURightRow > 0 Then
            Me.GridXYSetup.Rows(iIconURightRow - 1).HeaderCell.Value = "Up Right"
        End If
        If iIconBeginRow > 0 Then
            Me.GridXYSetup.Rows(iIconBeginRow - 1).HeaderCell.Value = "Begin"
        End If
        If iIconEndRow > 0 Then
            Me.GridXYSetup.Rows(iIconEndRow - 1).HeaderCell.Value = "End"
        End If
        If iIconTiltRow > 0 Then
            Me.GridXYSetup.Rows(iIconTiltRow - 1).HeaderCell.Value = "Tilt"
        End If
        If iIconDividerRow > 0 Then
            Me.GridXYSetup.Rows(iIconDividerRow - 1).HeaderCell.Value = "Divider"
        End If
        ' Clearing the selection keeps the grid from showing a highlighted cell after it is
        ' relabelled.
        Me.GridXYSetup.ClearSelection()

        Exit Sub
ErrorHandler:
        ' Any failure in the labelling above jumps here, so rows after the failing one stay
        ' unlabelled.
        cLocation = "formXY: ShowGridRowNames"
        Call GeneralErrorHandler()
    End Sub
    Private Sub XYMenuOff()
        ' Every menu item is disabled together. XYMenuOn restores them.
        Me.mnuXYOptions.Enabled = False
        Me.mnuXYDelete.Enabled = False
        Me.mnuXYPause.Enabled = False
        Me.mnuXYHelp.Enabled = False
        Me.mnuXYExit.Enabled = False
    End Sub
    Private Sub XYMenuOn()
        Me.mnuXYOptions.Enabled = True
        ' Delete and Pause come back only when the delete-point toolbar button is enabled, so
        ' these menu items follow that button's state.
        If Me.tbrXYDeletePoint.Enabled = True Then
            Me.mnuXYDelete.Enabled = True
            Me.mnuXYPause.Enabled = True
        End If
        Me.mnuXYHelp.Enabled = True
        Me.mnuXYExit.Enabled = True
    End Sub
    Private Sub SetToolTips()
        'Create Tool Tips for Icons and Tool Buttons
        If iXYColorType = 1 Then Me.ToolTipXY.SetToolTip(Me.LabelXYCrosshairCoor, "Crosshair Location and Pixel Color")
        ' Color type 2 reports a grayscale value and types 3 and 4 report RGB values. Any other
        ' type leaves the crosshair tooltip as it was.
        If iXYColorType = 2 Then Me.ToolTipXY.SetToolTip(Me.LabelXYCrosshairCoor, "Crosshair Location and Pixel Grayscale Value")
        If iXYColorType = 3 Or iXYColorType = 4 Then Me.ToolTipXY.SetToolTip(Me.LabelXYCrosshairCoor, "Crosshair Location and Pixel RGB Values")
        If iXYColorType <> 4 Then Me.ToolTipXY.SetToolTip(Me.IconColor, "Locate this Icon on the color you want to digitize")
        If iXYColorType = 4 Then Me.ToolTipXY.SetToolTip(Me.IconColor, "Locate this Icon on the background color you want to ignore")
        Me.ToolTipXY.SetToolTip(Me.IconData, "Locate this Icon on the color you want to digitize")
        Me.ToolTipXY.SetToolTip(Me.IconGrid, "Locate this Icon on the center of one of the main grid lines")
        Me.ToolTipXY.SetToolTip(Me.IconXmin, "Locate this Icon on the leftmost x axis scaling mark")
        Me.ToolTipXY.SetToolTip(Me.IconXmax, "Locate this Icon on the rightmost x axis scaling mark")
        Me.ToolTipXY.SetToolTip(Me.IconYmin, "Locate this Icon on the bottom y axis scaling mark")
        Me.ToolTipXY.SetToolTip(Me.IconYmax, "Locate this Icon on the top y axis scaling mark")
        Me.ToolTipXY.SetToolTip(Me.IconOrigin, "Locate this Icon on the origin (0,0)")
        Me.ToolTipXY.SetToolTip(Me.IconRTheta1, "Locate this Icon on a point of known (r, " + Chr(216) + ") value")
        Me.ToolTipXY.SetToolTip(Me.IconRTheta2, "Locate this Icon on a point of known (r, " + Chr(216) + ") value")
        Me.ToolTipXY.SetToolTip(Me.IconULim, "Locate this Icon slightly above the highest point to be digitized")
        Me.ToolTipXY.SetToolTip(Me.IconLLim, "Locate this Icon slightly below the lowest point to be digitized")
        Me.ToolTipXY.SetToolTip(Me.IconFlat, "Locate this Icon slightly above a flat portion of the line to be digitized")
        Me.ToolTipXY.SetToolTip(Me.IconFlatGrid, "Locate this Icon slightly above a flat portion of a horizontal grid line")
        Me.ToolTipXY.SetToolTip(Me.IconLLeft, "Locate this Icon at the lower left corner of the area you want to digitize")
        Me.ToolTipXY.SetToolTip(Me.IconURight, "Locate this Icon at the upper right corner of the area you want to digitize")
        Me.ToolTipXY.SetToolTip(Me.IconBegin, "Locate this Icon where you want to begin digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconEnd, "Locate this Icon where you want to end digitizing")
        ' The ten pause-bar icons, numbered 0 to 9, share one tooltip. This matches the ten
        ' pause-bar positions cleared in ResetXYVariables.
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar0, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar1, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar2, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar3, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar4, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar5, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar6, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar7, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar8, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconPauseBar9, "Locate this Icon where you want to pause digitizing")
        Me.ToolTipXY.SetToolTip(Me.IconDivider, "Locate this Icon where you switch upper/lower line side")
        Me.ToolTipXY.SetToolTip(Me.ImagemanXYMain, "Use this crosshair magnification for precise alignment")
        Me.ToolTipXY.SetToolTip(Me.ButtonXYErase, "Erase (x,y) data points")
        Me.ToolTipXY.SetToolTip(Me.ButtonXYAdd, "Add (x,y) data points manually")
    End Sub
    Private Sub SetZoomProperties()
        'Image View Properties
        If iXYViewType = -1 Then
            ' A view type of -1 docks the picture to fill the panel, so scrollbars are never
            ' needed.
            Me.PanelXYMain.AutoScroll = False
            Me.PictureBoxXYMain.Dock = DockStyle.Fill
        Else
            If iXYViewType = 1 Then Me.PanelXYMain.AutoScroll = False
            ' A view type of 1 shows no scrollbars, and any type above 1 allows them. Type 0, or
            ' any value below -1, leaves AutoScroll unchanged.
            If iXYViewType > 1 Then Me.PanelXYMain.AutoScroll = True
            Me.PictureBoxXYMain.Dock = DockStyle.None
            ' Scrolling back to the top-left ensures that a new view starts at the image origin.
            Me.PanelXYMain.HorizontalScroll.Value = 0
            Me.PanelXYMain.VerticalScroll.Value = 0
        End If
    End Sub
    Private Sub ResetXYVariables()
        On Error GoTo ErrorHandler
        ' Clears the digitizing state shared with the rest of the form, including counts,
        ' calibration positions, axis values, colors and icon positions, so that a new session
        ' starts from zero.
        iXYNum = 0
        iGelNum = 0
        sCountSingleXY = 0
        iCountXY1 = 0
        sXStep = 0
        bSavePrompt = False
        iWarningTemp1 = 0
        iXYImageColorTypeTemp = 0
        iAxisSetupCount = 0
        iLineThickness = 0
        iDataLineThickness = 0
        iGridLineThickness = 0
        iPauseBarNum = 0
        sThetaRadians = 0
        sThetaDegrees = 0
        cForeColor = Nothing
        cBackColor = Nothing
        iRGB4A = 0
        iRGB5A = 0
        iRGB6A = 0
        iHSB4A = 0
        iHSB5A = 0
        iHSB6A = 0
        iFilterDataColor = 0
        iFilterGridColor = 0
        iFilterColorAvg = 0
        iXPosColor = 0
        iYPosColor = 0
        iXPosColorGrid = 0
        iYPosColorGrid = 0
        iXPosXmin = 0
        iYPosXmin = 0
        sXValXmin = 0
        iXPosXmax = 0
        iYPosXmax = 0
        sXValXmax = 0
        iXPosYmin = 0
        iYPosYmin = 0
        sYValYmin = 0
        iXPosYmax = 0
        iYPosYmax = 0
        sYValYmax = 0
        iXPosOrigin = 0
        iYPosOrigin = 0
        sXValOrigin = 0
        sYValOrigin = 0
        iXPosRTheta1 = 0
        iYPosRTheta1 = 0
        sXValRTheta1 = 0
        sYValRTheta1 = 0
        iXPosRTheta2 = 0
        iYPosRTheta2 = 0
        sXValRTheta2 = 0
        sYValRTheta2 = 0
        ' Only element 7 of sPolarVar is cleared here; the other elements keep their values.
        sPolarVar(7) = 0
        iXPosULim = 0
        iYPosULim = 0
        iYPosULimDashed = 0
        iXPosLLim = 0
        iYPosLLim = 0
        iYPosLLimDashed = 0
        iXPosFlat = 0
        iYPosFlat = 0
        iXPosFlatGrid = 0
        iYPosFlatGrid = 0
        iXPosLLeft = 0
        iYPosLLeft = 0
        iXPosURight = 0
        iYPosURight = 0
        iXPosBegin = 0
        iYPosBegin = 0
        iXPosEnd = 0
        iYPosEnd = 0
        iXPosEnd1 = 0
        iXPosEnd2 = 0
        ' Bounds 0 to 9 cover all ten pause-bar slots.
        For r As Int32 = 0 To 9
            iXPosPauseBar(r) = 0
            iYPosPauseBar(r) = 0
        Next r
        iXPosDivider = 0
        iYPosDivider = 0

        Exit Sub
ErrorHandler:
        cLocation = "formXY: ResetXYVariables"
        Call GeneralErrorHandler()
    End Sub
    Private Sub DrawDirectionalArrow()
        On Error GoTo ErrorHandler

        Dim sTip As String = ""
        ' Nothing is drawn while the mode picture is hidden. In that case the arrow and its
        ' tooltip keep their previous state.
        If Me.PictureBoxXYMode.Visible = False Then Exit Sub
        ' The arrow is hidden first, so it stays hidden unless one of the scan-mode branches below
        ' shows it again. Examples are an unknown mode, or mode 9 or 10 without auto increments.
        Me.PictureBoxXYModeArrow.Visible = False

        'Directional Arrow
        If iXYLineDirection = 1 Then sTip = "Left to Right" Else sTip = "Right to Left"
        ' Direction 1 places the arrow 6 px to the right of the mode picture. Any other direction
        ' places it 6 px to the left.
        If iXYLineDirection = 1 Then
            Me.PictureBoxXYModeArrow.Left = Me.PictureBoxXYMode.Left + Me.PictureBoxXYMode.ClientSize.Width + 6
        Else
            Me.PictureBoxXYModeArrow.Left = Me.PictureBoxXYMode.Left - Me.PictureBoxXYModeArrow.Width - 6
        End If
        ' Scan modes 1 to 8 pick an arrow image from the line side and direction, or from the
        ' direction alone when the point method is 3.
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 _
          Or iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            If iXYPointMethod <> 3 Then
                ' A side or direction value other than 1 or 2 matches no branch here. The previous
                ' image is kept, but the arrow is still made visible.
                If iXYLineSide = 1 And iXYLineDirection = 1 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow1
                If iXYLineSide = 1 And iXYLineDirection = 2 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow2
                If iXYLineSide = 2 And iXYLineDirection = 1 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow3
                If iXYLineSide = 2 And iXYLineDirection = 2 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow4
                ' Any side other than 1 is reported as the lower surface.
                If iXYLineSide = 1 Then sTip = sTip & " | Upper Surface" Else sTip = sTip & " | Lower Surface"
            End If
            If iXYPointMethod = 3 Then
                If iXYLineDirection = 1 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow5
                If iXYLineDirection = 2 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow6
                sTip = sTip & " | Both Surfaces"
            End If
            Me.PictureBoxXYModeArrow.Visible = True
        End If
        ' Modes 9 and 10 show an arrow only when iXYAutoIncrements is 1. Their tooltip keeps just
        ' the direction text.
        If (iXYScanModeValue = 9 Or iXYScanModeValue = 10) And iXYAutoIncrements = 1 Then
            If iXYLineDirection = 1 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow7
            If iXYLineDirection = 2 Then Me.PictureBoxXYModeArrow.BackgroundImage = My.Resources.xyArrow8
            Me.PictureBoxXYModeArrow.Visible = True
        End If
        ' The tooltip is set even when the arrow ends up hidden.
        Me.ToolTipXY.SetToolTip(Me.PictureBoxXYModeArrow, sTip)

        ' The semi-auto arrow is refreshed only in scan-mode type 2 with dashed method 1, and only
        ' when it is already visible.
        If iXYScanModeType = 2 And iXYDashedMethod = 1 And Me.ImageSemiAuto.Visible = True Then Call DrawDirectionalSemiArrow()

        Exit Sub
ErrorHandler:
        cLocation = "formXY: DrawDirectionalArrow"
        Call GeneralErrorHandler()
    End Sub
    Private Sub DrawDirectionalSemiArrow()
        On Error GoTo ErrorHandler

        ' Side 1 anchors the arrow to the upper-limit icon and side 2 to the lower-limit icon.
        ' Direction 1 puts it just right of that icon and direction 2 just left.
        If iXYLineSide = 1 And iXYLineDirection = 1 Then
            Me.ImageSemiAuto.Image = My.Resources.semiArrow1
            ' The vertical position is (IconULim.Top + IconLLim.Top - IconLLim.Height) / 2. For
            ' example, with tops of 100 and 300 and a height of 20, that gives (100 + 280) / 2 =
            ' 190. A half result such as 190.5 is rounded to the nearest even integer when it is
            ' converted for the Point, giving 190.
            Me.ImageSemiAuto.Location = New Point(Me.IconULim.Left + Me.IconULim.Width, (Me.IconULim.Top + (Me.IconLLim.Top - Me.IconLLim.Height)) / 2)
        End If
        If iXYLineSide = 1 And iXYLineDirection = 2 Then
            Me.ImageSemiAuto.Image = My.Resources.semiArrow2
            Me.ImageSemiAuto.Location = New Point(Me.IconULim.Left - Me.ImageSemiAuto.Width, (Me.IconULim.Top + (Me.IconLLim.Top - Me.IconLLim.Height)) / 2)
        End If
        If iXYLineSide = 2 And iXYLineDirection = 1 Then
            Me.ImageSemiAuto.Image = My.Resources.semiArrow3
            Me.ImageSemiAuto.Location = New Point(Me.IconLLim.Left + Me.IconLLim.Width, (Me.IconULim.Top + (Me.IconLLim.Top - Me.IconLLim.Height)) / 2)
        End If
        If iXYLineSide = 2 And iXYLineDirection = 2 Then
            Me.ImageSemiAuto.Image = My.Resources.semiArrow4
            Me.ImageSemiAuto.Location = New Point(Me.IconLLim.Left - Me.ImageSemiAuto.Width, (Me.IconULim.Top + (Me.IconLLim.Top - Me.IconLLim.Height)) / 2)
        End If

        ' The arrow is shown only when the upper-limit icon is visible and lies right of x = 0. If
        ' that icon's Left is exactly 0 and it is visible, neither line applies and the arrow's
        ' visibility is left unchanged.
        If Me.IconULim.Left > 0 And Me.IconULim.Visible = True Then Me.ImageSemiAuto.Visible = True
        If Me.IconULim.Left < 0 Or Me.IconULim.Visible = False Then Me.ImageSemiAuto.Visible = False

        ' Bringing the arrow to the front keeps it drawn above the icons and the image around it.
        Me.ImageSemiAuto.BringToFront()

        Exit Sub
ErrorHandler:
        cLocation = "formXY: DrawDirectionalSemiArrow"
        Call GeneralErrorHandler()
    End Sub
End Class
