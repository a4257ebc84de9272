Partial Public Class formXY

    Dim iParkX As Integer                       'Panel x of the next free parking place for a setup icon (PBSetIconLayout)
    Dim iParkY As Integer                       'Panel y of the bottom of the current parking row (PBSetIconLayout)

    ''' <summary>
    ''' Drags the icon pressed in PBIcon_MouseDown: the icon follows the pointer from ptStartPoint,
    ''' and the crosshair, magnifier and setup grid follow its hot spot as the keyboard move does.
    ''' Near an edge of the panel the scroll timer is started in that direction.
    ''' </summary>
    Private Sub PBIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconXmin.MouseMove, IconYmax.MouseMove, IconYmin.MouseMove, IconXmax.MouseMove, IconGrid.MouseMove, IconData.MouseMove, IconColor.MouseMove, IconRTheta1.MouseMove, IconRTheta2.MouseMove, IconOrigin.MouseMove, IconFlatGrid.MouseMove, IconFlat.MouseMove, IconLLim.MouseMove, IconULim.MouseMove, IconEnd.MouseMove, IconBegin.MouseMove, IconURight.MouseMove, IconLLeft.MouseMove, IconDivider.MouseMove, IconPauseBar9.MouseMove, IconPauseBar0.MouseMove, IconPauseBar1.MouseMove, IconPauseBar2.MouseMove, IconPauseBar3.MouseMove, IconPauseBar4.MouseMove, IconPauseBar5.MouseMove, IconPauseBar6.MouseMove, IconPauseBar7.MouseMove, IconPauseBar8.MouseMove

        On Error GoTo ErrorHandler

        ' Only a drag begun by MouseDown moves an icon; a plain hover does nothing.
        If bIconMouseDown = False Or pbSender Is Nothing Then Exit Sub

        Dim ptNow As Point = CType(sender, PictureBox).PointToScreen(New Point(e.X, e.Y))
        If ptNow = ptStartPoint Then Exit Sub

        ' The icon moves by the pointer's travel since the last move, in screen pixels.
        pbSender.Location = New Point(pbSender.Left + ptNow.X - ptStartPoint.X, pbSender.Top + ptNow.Y - ptStartPoint.Y)
        ptStartPoint = ptNow
        iDragFlag = 0

        ' The hot spot goes from panel pixels to image pixels, as in MouseDown.
        If iPanelWidth = iImageWidth Then
            imVX = pbSender.Left + ptHotSpot.X - iShiftPixelX
        Else
            imVX = CInt((pbSender.Left + ptHotSpot.X - iShiftPixelX) * (iImageWidth / iPanelWidth))
        End If
        If iPanelHeight = iImageHeight Then
            imVY = pbSender.Top + ptHotSpot.Y - iShiftPixelY
        Else
            imVY = CInt((pbSender.Top + ptHotSpot.Y - iShiftPixelY) * (iImageHeight / iPanelHeight))
        End If
        IMMoveWithCrosshair()
        If iGridRow > 0 And imVX >= 0 And imVX <= iImageWidth - 1 And imVY >= 0 And imVY <= iImageHeight - 1 Then
            GridXYSetup.Item(0, iGridRow - 1).Value = CStr(imVX)
            GridXYSetup.Item(1, iGridRow - 1).Value = CStr(iImageHeight - (imVY + 1))
        End If

        ' Within 10 pixels of a panel edge that can scroll, the timer scrolls left (1), right (2),
        ' up (3) or down (4) and carries the icon along from where it is now.
        Dim ptPanel As Point = PanelXYMain.PointToClient(ptNow)
        iScrollDirection = 0
        If PanelXYMain.HorizontalScroll.Visible = True Then
            If ptPanel.X < 10 Then iScrollDirection = 1
            If ptPanel.X > PanelXYMain.ClientSize.Width - 10 Then iScrollDirection = 2
        End If
        If PanelXYMain.VerticalScroll.Visible = True Then
            If ptPanel.Y < 10 Then iScrollDirection = 3
            If ptPanel.Y > PanelXYMain.ClientSize.Height - 10 Then iScrollDirection = 4
        End If
        If iScrollDirection <> 0 Then
            ptScrollIconLocation = pbSender.Location
            iScrollHorizontal = PanelXYMain.HorizontalScroll.Value
            iScrollVertical = PanelXYMain.VerticalScroll.Value
            TimerScrollXY.Enabled = True
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formXY: PBIcon_MouseMove"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Chooses the setup icons the current mode, grid filter, point and manual method need, parks
    ''' each unplaced one along the bottom of the image, sets the icons' hot spots and gives each
    ''' icon its row in the setup grid. Icons the mode does not use are hidden.
    ''' </summary>
    Private Sub PBSetIconLayout()

        On Error GoTo ErrorHandler

        Dim bColor, bDataGrid, bAxes, bPolar, bLimits, bFlat, bRaster, bBegin, bEnd, bPauseBars, bDivider As Boolean

        ' Types 1 and 2 follow a line, type 3 scans a raster, types 4 and 5 are the tablets. The
        ' tablets need a colour only for the symbol search (manual method 3).
        bColor = iXYScanModeType <= 3 Or iXYManualMethod = 3
        ' The intensity grid filter (2) takes a data colour and a grid colour instead of one colour.
        bDataGrid = bColor And iXYGridFilter = 2
        bColor = bColor And iXYGridFilter <> 2
        bPolar = iXYScanModeType = 5
        bAxes = Not bPolar
        bLimits = iXYScanModeType = 1
        bFlat = (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYScanModeValue <> 4
        bRaster = iXYScanModeType = 3
        bBegin = iXYScanModeType = 1 Or (iXYScanModeValue = 5 And iXYDashedMethod = 2)
        bEnd = iXYScanModeType = 1 Or iXYScanModeValue = 5
        bPauseBars = iXYScanModeValue = 2 And iXYMultiLine = 1
        bDivider = (iXYScanModeType = 1 Or iXYScanModeType = 2) And iXYPointMethod = 2

        ' Hot spots: the middle of each icon, the lower edge of the upper limit and flat spot
        ' icons, the upper edge of the lower limit icon and the outer corners of the raster icons.
        ptHotSpotIconColor = New Point(IconColor.Width \ 2, IconColor.Height \ 2)
        ptHotSpotIconData = New Point(IconData.Width \ 2, IconData.Height \ 2)
        ptHotSpotIconGrid = New Point(IconGrid.Width \ 2, IconGrid.Height \ 2)
        ptHotSpotIconXmin = New Point(IconXmin.Width \ 2, IconXmin.Height \ 2)
        ptHotSpotIconXmax = New Point(IconXmax.Width \ 2, IconXmax.Height \ 2)
        ptHotSpotIconYmin = New Point(IconYmin.Width \ 2, IconYmin.Height \ 2)
        ptHotSpotIconYmax = New Point(IconYmax.Width \ 2, IconYmax.Height \ 2)
        ptHotSpotIconOrigin = New Point(IconOrigin.Width \ 2, IconOrigin.Height \ 2)
        ptHotSpotIconRTheta1 = New Point(IconRTheta1.Width \ 2, IconRTheta1.Height \ 2)
        ptHotSpotIconRTheta2 = New Point(IconRTheta2.Width \ 2, IconRTheta2.Height \ 2)
        ptHotSpotIconULim = New Point(IconULim.Width \ 2, IconULim.Height - 1)
        ptHotSpotIconLLim = New Point(IconLLim.Width \ 2, 0)
        ptHotSpotIconFlat = New Point(IconFlat.Width \ 2, IconFlat.Height - 1)
        ptHotSpotIconFlatGrid = New Point(IconFlatGrid.Width \ 2, IconFlatGrid.Height - 1)
        ptHotSpotIconLLeft = New Point(0, IconLLeft.Height - 1)
        ptHotSpotIconURight = New Point(IconURight.Width - 1, 0)
        ptHotSpotIconBegin = New Point(IconBegin.Width \ 2, IconBegin.Height \ 2)
        ptHotSpotIconEnd = New Point(IconEnd.Width \ 2, IconEnd.Height \ 2)
        ptHotSpotIconPauseBar = New Point(IconPauseBar0.Width \ 2, IconPauseBar0.Height \ 2)
        ptHotSpotIconDivider = New Point(IconDivider.Width \ 2, IconDivider.Height \ 2)

        ' The picture box takes its size for the current view first, so the parking places are
        ' measured on the panel the icons will be drawn on. The bottom margin leaves room for the
        ' shift and rounding PBDrawIcons applies on a magnified image.
        If bImageLoaded = True Then PBSetPictureSize()
        iParkX = 4
        iParkY = PictureBoxXYMain.ClientSize.Height - 2
        If iImageHeight > 0 And PictureBoxXYMain.ClientSize.Height > iImageHeight Then iParkY = iParkY - CInt(Math.Ceiling(PictureBoxXYMain.ClientSize.Height / iImageHeight))

        iIconTotalRows = 0
        PBParkIcon(IconColor, bColor, ptIconColor, ptHotSpotIconColor, iIconColorRow, True)
        PBParkIcon(IconData, bDataGrid, ptIconData, ptHotSpotIconData, iIconDataRow, True)
        PBParkIcon(IconGrid, bDataGrid, ptIconGrid, ptHotSpotIconGrid, iIconGridRow, True)
        PBParkIcon(IconXmin, bAxes, ptIconXmin, ptHotSpotIconXmin, iIconXminRow, True)
        PBParkIcon(IconXmax, bAxes, ptIconXmax, ptHotSpotIconXmax, iIconXmaxRow, True)
        PBParkIcon(IconYmin, bAxes, ptIconYmin, ptHotSpotIconYmin, iIconYminRow, True)
        PBParkIcon(IconYmax, bAxes, ptIconYmax, ptHotSpotIconYmax, iIconYmaxRow, True)
        iIconTiltRow = 0
        If bAxes = True Then
            iIconTotalRows = iIconTotalRows + 1
            iIconTiltRow = iIconTotalRows
        End If
        PBParkIcon(IconOrigin, bPolar, ptIconOrigin, ptHotSpotIconOrigin, iIconOriginRow, True)
        PBParkIcon(IconRTheta1, bPolar, ptIconRTheta1, ptHotSpotIconRTheta1, iIconRTheta1Row, True)
        PBParkIcon(IconRTheta2, bPolar, ptIconRTheta2, ptHotSpotIconRTheta2, iIconRTheta2Row, True)
        PBParkIcon(IconULim, bLimits, ptIconULim, ptHotSpotIconULim, iIconULimRow, True)
        PBParkIcon(IconLLim, bLimits, ptIconLLim, ptHotSpotIconLLim, iIconLLimRow, True)
        PBParkIcon(IconFlat, bFlat, ptIconFlat, ptHotSpotIconFlat, iIconFlatRow, True)
        PBParkIcon(IconFlatGrid, bFlat And iXYGridFilter = 3, ptIconFlatGrid, ptHotSpotIconFlatGrid, iIconFlatGridRow, True)
        PBParkIcon(IconLLeft, bRaster, ptIconLLeft, ptHotSpotIconLLeft, iIconLLeftRow, True)
        PBParkIcon(IconURight, bRaster, ptIconURight, ptHotSpotIconURight, iIconURightRow, True)
        PBParkIcon(IconBegin, bBegin, ptIconBegin, ptHotSpotIconBegin, iIconBeginRow, True)
        PBParkIcon(IconEnd, bEnd, ptIconEnd, ptHotSpotIconEnd, iIconEndRow, True)
        PBParkIcon(IconDivider, bDivider, ptIconDivider, ptHotSpotIconDivider, iIconDividerRow, True)
        ' The ten pause bars share one parking place and have no grid rows.
        Dim iNoRow As Integer
        PBParkIcon(IconPauseBar0, bPauseBars, ptIconPauseBar, ptHotSpotIconPauseBar, iNoRow, False)
        For Each pbBar As PictureBox In New PictureBox() {IconPauseBar1, IconPauseBar2, IconPauseBar3, IconPauseBar4, IconPauseBar5, IconPauseBar6, IconPauseBar7, IconPauseBar8, IconPauseBar9}
            If bPauseBars = False Then pbBar.Visible = False
        Next

        ' In semi-automatic mode the limit icons follow the mouse while digitizing; they wait off
        ' the panel (Left = -100), which PBTestIconsReady counts as ready.
        If iXYScanModeType = 2 Then
            IconULim.Left = -100
            IconLLim.Left = -100
        End If

        GridXYSetup.RowCount = iIconTotalRows
        ShowGridRowNames()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: PBSetIconLayout"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Gives one icon of PBSetIconLayout its parking place (image pixels of its hot spot) and grid
    ''' row, or hides it and clears both when the mode does not use it.
    ''' </summary>
    Private Sub PBParkIcon(ByVal myIcon As PictureBox, ByVal bUsed As Boolean, ByRef ptIcon As Point, ByVal ptHot As Point, ByRef iRow As Integer, ByVal bRow As Boolean)
        iRow = 0
        If bUsed = False Then
            ptIcon = ptInvisible
            myIcon.Visible = False
            Exit Sub
        End If
        If bRow = True Then
            iIconTotalRows = iIconTotalRows + 1
            iRow = iIconTotalRows
        End If
        ' A row that is full continues in a new row above it.
        If iParkX + myIcon.Width > PictureBoxXYMain.ClientSize.Width And iParkX > 4 Then
            iParkX = 4
            iParkY = iParkY - 47
        End If
        Dim iPanelX As Integer = iParkX + ptHot.X
        Dim iPanelY As Integer = iParkY - myIcon.Height + ptHot.Y
        If PictureBoxXYMain.ClientSize.Width > 0 And PictureBoxXYMain.ClientSize.Height > 0 And iImageWidth > 0 And iImageHeight > 0 Then
            ptIcon = New Point(CInt(Int(iPanelX * (iImageWidth / PictureBoxXYMain.ClientSize.Width))), CInt(Int(iPanelY * (iImageHeight / PictureBoxXYMain.ClientSize.Height))))
        Else
            ptIcon = New Point(iPanelX, iPanelY)
        End If
        iParkX = iParkX + myIcon.Width + 2
    End Sub

    ''' <summary>
    ''' Sets the scale factors and the tilt terms of the pixel to (x,y) conversion from the four axis
    ''' icons and their values. x is measured along the tilted x axis from Xmin, y across it; on a log
    ''' axis the factors are in natural-log units, as the conversions take them.
    ''' </summary>
    Private Sub DSSetDrawVariables()

        On Error GoTo ErrorHandler

        Dim dXmin, dXmax, dYmin, dYmax As Double
        Dim dAlongXmax, dAcrossYmin, dAcrossYmax As Double

        dXmin = sXValXmin : dXmax = sXValXmax : dYmin = sYValYmin : dYmax = sYValYmax
        ' While bLogFlag is set the axis values are already held as natural logs.
        If bLogFlag = False Then
            If iXYScaleType = 2 Or iXYScaleType = 4 Then dYmin = Math.Log(dYmin) : dYmax = Math.Log(dYmax)
            If iXYScaleType = 3 Or iXYScaleType = 4 Then dXmin = Math.Log(dXmin) : dXmax = Math.Log(dXmax)
        End If

        sSinTheta = Math.Sin(sThetaRadians)
        sCosTheta = Math.Cos(sThetaRadians)
        sTanTheta = Math.Tan(sThetaRadians)

        ' Distance of Xmax from Xmin along the x axis, and the heights of Ymin and Ymax across it
        ' (image rows grow downward).
        dAlongXmax = (iXPosXmax - iXPosXmin) * sCosTheta + (iYPosXmax - iYPosXmin) * sSinTheta
        dAcrossYmin = (iYPosYmin - iYPosXmin) * sCosTheta - (iXPosYmin - iXPosXmin) * sSinTheta
        dAcrossYmax = (iYPosYmax - iYPosXmin) * sCosTheta - (iXPosYmax - iXPosXmin) * sSinTheta

        ' sQCal is the row offset of the Ymin level from Xmin, measured along the image column.
        sQCal = dAcrossYmin / sCosTheta
        sFactorX = (dXmax - dXmin) / dAlongXmax
        sFactorY = (dYmax - dYmin) / (dAcrossYmax - dAcrossYmin)

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSSetDrawVariables"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Puts the tutorial window beside this form: to its right when it fits on the screen, else to
    ''' its left, else against the right edge of the screen; its top follows the form's.
    ''' </summary>
    Private Sub DSSetFormTutorialLocation()

        On Error GoTo ErrorHandler

        If formTutorial Is Nothing Then Exit Sub

        formTutorial.Location = TutorialLocationBeside(Me, formTutorial)

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSSetFormTutorialLocation"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Redraws the icons, crosshair and setup grid from the globals, after the tutorial window has
    ''' placed an icon (as the end of DSShowMeAll does).
    ''' </summary>
    Public Sub DSTutorialUpdateIcons()

        On Error GoTo ErrorHandler

        SetZoomProperties()
        PBSetIconLayout()
        PBShowCrosshair()
        PBSetScrollValues()
        PBDrawMain()
        DrawSetupGrid()
        PBTestIconsReady()
        XYMenuCheck()

        Exit Sub

ErrorHandler:
        cLocation = "formXY: DSTutorialUpdateIcons"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' The hot spot of a setup icon, for the tutorial window's simulated drag.
    ''' </summary>
    Public Function PBIconHotSpot(ByVal myIcon As PictureBox) As Point
        Dim pbHold As PictureBox = pbSender
        Dim ptHold As Point = ptHotSpot
        pbSender = myIcon
        PBAssignHotSpot()
        PBIconHotSpot = ptHotSpot
        pbSender = pbHold
        ptHotSpot = ptHold
    End Function

End Class
