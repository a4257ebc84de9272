' Drawing helpers for the form's digitizing view: they convert stored data values to panel pixels,
' paint markers onto two graphics objects, size the symbol search box, and keep icons, scroll
' position and a demo arrow in step with the zoomed image. PBDrawMain is the full redraw path,
' rescaling the image when one is loaded and then calling PBDrawAllPoints, PBDrawIcons and
' PBShowCrosshair in that order. Positions pass through form-level fields such as iDrawPointX1 and
' iDrawPointY1 rather than arguments, so each drawing call depends on those fields being set just
' before it. PBSetSmoothingMode sets anti-aliasing and the marker offset iXYPenShift together, and
' the marker drawing relies on that offset. Point and demo-arrow positions share one conversion
' rule: copy the image value when panel and image sizes match, otherwise scale by panel/image and
' add iShiftPixelX or iShiftPixelY.
Option Strict Off
Option Explicit On

Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports System.Drawing.Drawing2D

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

#Region "Drawing Routines"
    ''' <summary>
    ''' Draws one highlighted marker at iDrawPointX1, iDrawPointY1 onto both gphDirect and
    ''' gphPersist. It then asks the icon-refresh routine to repaint any icon lying under the
    ''' crosshair. Callers must set those two fields and iXYPenShift before calling.
    ''' </summary>
    Private Sub PBDrawPoint3()
        On Error GoTo ErrorHandler
        Dim myBrush As New SolidBrush(Color.LightGray)
        ' The initial LightGray is always overwritten here. When the chosen point color is index 8
        ' (Gray, per PBSetXYPenColors), the marker switches to Blue so it stands apart from
        ' ordinary points. Any other index gives Gray.
        If iXYPointColor = 8 Then myBrush.Color = Color.Blue Else myBrush.Color = Color.Gray

        ' A size of 1 is drawn as a single-pixel rectangle with no offset, matching the zero
        ' iXYPenShift and the disabled smoothing that PBSetSmoothingMode sets for that size. A
        ' size of 0 or less matches neither branch, so nothing is drawn.
        If iXYPointSize = 1 Then
            gphDirect.FillRectangle(myBrush, iDrawPointX1, iDrawPointY1, iXYPointSize, iXYPointSize)
            gphPersist.FillRectangle(myBrush, iDrawPointX1, iDrawPointY1, iXYPointSize, iXYPointSize)
        End If
        If iXYPointSize > 1 Then
            ' The ellipse's top-left corner is moved back by iXYPenShift so the circle sits
            ' roughly centered on the point. For example, size 5 gives a shift of 3, so the circle
            ' spans x-3 to x+2.
            gphDirect.FillEllipse(myBrush, iDrawPointX1 - iXYPenShift, iDrawPointY1 - iXYPenShift, iXYPointSize, iXYPointSize)
            gphPersist.FillEllipse(myBrush, iDrawPointX1 - iXYPenShift, iDrawPointY1 - iXYPenShift, iXYPointSize, iXYPointSize)
        End If

        'need to handle situation where all icons were hidden to show point 
        PBSetupIconRefresh(iCrosshairX, iCrosshairY, iXYPenShift)
        ' The brush is disposed on both the normal and the error path, so no GDI brush outlives
        ' the call.
        myBrush.Dispose()
        Exit Sub
ErrorHandler:
        If Not myBrush Is Nothing Then myBrush.Dispose()
        cLocation = "formXY: PBDrawPoint3"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Recomputes the panel position of every stored point from its data values and draws it, using
    ''' the bar-graph routine in scan mode 4. While it runs, the wait cursor is shown and the
    ''' digitize buttons are disabled.
    ''' </summary>
    Private Sub PBDrawAllPoints()
        'cycle through all points and draw them
        'version 6.1.4 check to see if points exist before starting
        'version 6.4.0 set cursor to wait
        On Error GoTo ErrorHandler
        ' Nothing is drawn with no points, or when either calibrated axis has zero pixel span
        ' between its min and max positions. Such a span means the axes are not set up for a
        ' meaningful conversion.
        If iXYNum = 0 Or iXPosXmax - iXPosXmin = 0 Or iYPosYmax - iYPosYmin = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ButtonXYDigitize.Enabled = False
        ButtonXYErase.Enabled = False
        ButtonXYAdd.Enabled = False

        Dim lStart, lEnd As Single
        Dim sY1T, sYT, sY2T, sY2 As Single
        Dim sXT, sX1T, sX2 As Single
        Dim mytext As String
        Dim i As Int32

        ' The current message is saved so it can be restored after the temporary "Please Wait"
        ' text, including from the error handler.
        mytext = LabelXYMessageMain.Text
        If iXYScanModeValue <> 4 Then LabelXYMessageMain.Text = "Please Wait..." & Chr(13) & Chr(10) & "Redrawing (X,Y) Data Points"
        If iXYScanModeValue = 4 Then LabelXYMessageMain.Text = "Please Wait..." & Chr(13) & Chr(10) & "Redrawing Bar Graph Data Points"
        System.Windows.Forms.Application.DoEvents()   ''logs screen update... threw off AtPoint value 
        DSSetDrawVariables() 'needed to reestablish scaling values before loading persistant graphics object, call before using values

        ' Point arrays are read 1-based, from 1 through iXYNum. Each pass overwrites the shared
        ' draw fields, so only the last point's values remain afterwards.
        For i = 1 To iXYNum
            ' Both the reference point (sXT, sYT) and the second point (sX2, sY2) start at the
            ' axis minimum values. The second point therefore maps to the pixel position of the
            ' minimum corner, which gives the sY2T baseline.
            sXT = sXValXminTemp
            sYT = sYValYminTemp
            sX1T = sXTT(i)
            sY1T = sYTT(i)
            sX2 = sXValXminTemp
            sY2 = sYValYminTemp

            ' Scale types 2 and 4 take the natural log of the Y values, and types 3 and 4 do the
            ' same for X, so type 4 is log-log. The conversion is then linear in log space.
            ' Math.Log returns -Infinity for 0 and NaN for negative input.
            If iXYScaleType = 2 Or iXYScaleType = 4 Then
                sY1T = Math.Log(sY1T) : sYT = Math.Log(sYT) : sY2 = Math.Log(sY2)
            End If
            If iXYScaleType = 3 Or iXYScaleType = 4 Then
                sX1T = Math.Log(sX1T) : sXT = Math.Log(sXT) : sX2 = Math.Log(sX2)
            End If
            ' With no axis rotation, each pixel position is the offset from the minimum divided by
            ' the sFactor scale, plus the pixel position of the minimum. For example, sX1T=50,
            ' sXT=0, sFactorX=0.5, cos=1 and iXPosXmin=100 give lStart=200.
            If sThetaRadians = 0.0# Then
                lStart = (sX1T - sXT) / sFactorX * sCosTheta + iXPosXmin
                sY1T = (sY1T - sYT) / sFactorY + iYPosXmin + sQCal
                lEnd = (sX2 - sXT) / sFactorX * sCosTheta + iXPosXmin
                sY2T = (sY2 - sYT) / sFactorY + iYPosXmin + sQCal
            Else
                ' In the rotated case lStart must be computed before sY1T is overwritten on the
                ' next line, because lStart reads the original data Y. The new sY1T then depends
                ' on lStart, so these two statements cannot be reordered. The same holds for lEnd
                ' and sY2T.
                lStart = ((sX1T - sXT) / (sFactorX * sSinTheta) - (sY1T - sYT) / (sCosTheta * sFactorY) + iXPosXmin / (sCosTheta * sSinTheta) - sQCal) * sCosTheta * sSinTheta
                sY1T = (sX1T - sXT) / (sFactorX * sSinTheta) + iYPosXmin + lStart * sTanTheta - iXPosXmin * sTanTheta - lStart / (sCosTheta * sSinTheta) + iXPosXmin / (sCosTheta * sSinTheta)
                lEnd = ((sX2 - sXT) / (sFactorX * sSinTheta) - (sY2 - sYT) / (sCosTheta * sFactorY) + iXPosXmin / (sCosTheta * sSinTheta) - sQCal) * sCosTheta * sSinTheta
                sY2T = (sX2 - sXT) / (sFactorX * sSinTheta) + iYPosXmin + lEnd * sTanTheta - iXPosXmin * sTanTheta - lEnd / (sCosTheta * sSinTheta) + iXPosXmin / (sCosTheta * sSinTheta)
            End If

            'convert to screen pixels
            If iPanelWidth = iImageWidth Then iDrawPointX1 = CInt(lStart) + iShiftPixelX Else iDrawPointX1 = CInt(Int(lStart / iImageWidth * iPanelWidth)) + iShiftPixelX
            If iPanelHeight = iImageHeight Then iDrawPointY1 = CInt(sY1T) + iShiftPixelY Else iDrawPointY1 = CInt(Int(sY1T / iImageHeight * iPanelHeight)) + iShiftPixelY
            If iPanelHeight = iImageHeight Then iDrawPointY2 = CInt(sY2T) + iShiftPixelY Else iDrawPointY2 = CInt(Int(sY2T / iImageHeight * iPanelHeight)) + iShiftPixelY
            ' The point routines take no arguments. They are called right after iDrawPointX1,
            ' iDrawPointY1 and iDrawPointY2 are set for this point.
            If iXYScanModeValue <> 4 Then PBDrawPoint2()
            If iXYScanModeValue = 4 Then PBDrawPoint2Bar()
        Next i

        ' The picture box is refreshed once after all points are drawn rather than once per point.
        PictureBoxXYMain.Refresh()

        ' Digitize is re-enabled only depending on the Erase button's current image, while Erase
        ' and Add are always re-enabled.
        If ButtonXYErase.Image Is ImageEraseStop.Image = False Then ButtonXYDigitize.Enabled = True
        ButtonXYErase.Enabled = True
        ButtonXYAdd.Enabled = True
        Me.Cursor = Cursors.Default
        LabelXYMessageMain.Text = mytext
        Exit Sub
ErrorHandler:
        ' The message is restored only if it was captured before the error occurred.
        If Not mytext Is Nothing Then LabelXYMessageMain.Text = mytext
        cLocation = "formXY: PBDrawAllPoints"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Full redraw entry point. It rescales the image, redraws points and icons, resizes the symbol
    ''' search box for scan types 4 and 5 with manual method 3, and shows the crosshair. It leaves
    ''' the three action buttons in the enabled state they had on entry.
    ''' </summary>
    Public Sub PBDrawMain()
        'Ver 6.4.0
        CheckWindowSize()
        ' The redraw is skipped when the form is minimized or the picture box has no client area,
        ' since there is nothing to scale against.
        If WindowState = FormWindowState.Minimized Or PictureBoxXYMain.ClientSize.Width = 0 Or PictureBoxXYMain.ClientSize.Height = 0 Then Exit Sub

        Dim bDigButton, bEraseButton, bAddButton As Boolean

        ' The enabled states are saved before PBDrawAllPoints runs, because that routine
        ' re-enables the buttons itself. Restoring the saved states at the end overrides that.
        bDigButton = ButtonXYDigitize.Enabled
        bEraseButton = ButtonXYErase.Enabled
        bAddButton = ButtonXYAdd.Enabled
        ButtonXYDigitize.Enabled = False
        ButtonXYErase.Enabled = False
        ButtonXYAdd.Enabled = False

        If bImageLoaded = True Then IMScaleFull()
        PBDrawAllPoints()
        PBDrawIcons()
        If (iXYScanModeType = 4 Or iXYScanModeType = 5) And iXYManualMethod = 3 Then
            ' The search box covers iXYManualSearchSize image pixels on each side of the center,
            ' plus one, scaled to the panel. For example, size 10 with a 1000-pixel image in a
            ' 500-pixel panel gives 1 + CInt(20/1000*500) = 11 pixels.
            If iPanelWidth = iImageWidth Then ShapeSymbolSearch.Width = 1 + (iXYManualSearchSize * 2) Else ShapeSymbolSearch.Width = 1 + CInt((iXYManualSearchSize * 2) / iImageWidth * iPanelWidth)
            If iPanelHeight = iImageHeight Then ShapeSymbolSearch.Height = 1 + (iXYManualSearchSize * 2) Else ShapeSymbolSearch.Height = 1 + CInt((iXYManualSearchSize * 2) / iImageHeight * iPanelHeight)
        End If
        PBShowCrosshair()

        'hack 6.2.0 redraws XY when resize fails and controls destroyed
        If PanelXYMain.Visible = False Then PanelXYMain.Visible = True

        ButtonXYDigitize.Enabled = bDigButton
        ButtonXYErase.Enabled = bEraseButton
        ButtonXYAdd.Enabled = bAddButton
    End Sub
    ''' <summary>
    ''' Maps color index 0 through 15 onto both the shared pen and brush. An index outside that
    ''' range leaves the previous colors unchanged. It then resets the pen width and reapplies
    ''' smoothing and the marker offset.
    ''' </summary>
    Private Sub PBSetXYPenColors()
        '12.06.07
        'version 3.0.27 changke color scheme to match ribbon
        On Error GoTo ErrorHandler
        If iXYPointColor = 0 Then xyPen.Color = Color.Black : xyBrush.Color = Color.Black
        If iXYPointColor = 1 Then xyPen.Color = Color.DarkBlue : xyBrush.Color = Color.DarkBlue
        If iXYPointColor = 2 Then xyPen.Color = Color.DarkGreen : xyBrush.Color = Color.DarkGreen
        If iXYPointColor = 3 Then xyPen.Color = Color.DarkCyan : xyBrush.Color = Color.DarkCyan
        If iXYPointColor = 4 Then xyPen.Color = Color.DarkRed : xyBrush.Color = Color.DarkRed
        If iXYPointColor = 5 Then xyPen.Color = Color.DarkMagenta : xyBrush.Color = Color.DarkMagenta
        If iXYPointColor = 6 Then xyPen.Color = Color.DarkGoldenrod : xyBrush.Color = Color.DarkGoldenrod
        If iXYPointColor = 7 Then xyPen.Color = Color.LightGray : xyBrush.Color = Color.LightGray
        If iXYPointColor = 8 Then xyPen.Color = Color.Gray : xyBrush.Color = Color.Gray
        If iXYPointColor = 9 Then xyPen.Color = Color.Blue : xyBrush.Color = Color.Blue
        If iXYPointColor = 10 Then xyPen.Color = Color.Green : xyBrush.Color = Color.Green
        If iXYPointColor = 11 Then xyPen.Color = Color.Cyan : xyBrush.Color = Color.Cyan
        If iXYPointColor = 12 Then xyPen.Color = Color.Red : xyBrush.Color = Color.Red
        If iXYPointColor = 13 Then xyPen.Color = Color.Magenta : xyBrush.Color = Color.Magenta
        If iXYPointColor = 14 Then xyPen.Color = Color.Yellow : xyBrush.Color = Color.Yellow
        If iXYPointColor = 15 Then xyPen.Color = Color.White : xyBrush.Color = Color.White
        xyPen.Width = 1
        ' Every color update also refreshes the smoothing mode and iXYPenShift, so a point-size
        ' change takes effect through this call.
        PBSetSmoothingMode()
        Exit Sub
ErrorHandler:
        cLocation = "formXY: PBSetXYPenColors"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Links point size to rendering. Size 1 draws crisp single pixels with no offset, and larger
    ''' sizes use anti-aliasing with an offset of half the size rounded up.
    ''' </summary>
    Private Sub PBSetSmoothingMode()
        'version 3.0.27 deals with smoothing options (will be turned off when point size = 1) and shift
        'need more elegant way to handle this... PBSetXYPenColors is also called as update point plotter
        'and while it handles setup of a unified smoothing mode, this way is simpler to understand going forward
        If Not gphDirect Is Nothing And Not gphPersist Is Nothing Then
            If iXYPointSize = 1 Then iXYPenShift = 0 : gphDirect.SmoothingMode = SmoothingMode.None : gphPersist.SmoothingMode = SmoothingMode.None
            ' For example, size 4 gives a shift of 2, and size 5 gives a shift of 3. A size below
            ' 1 matches neither line and changes nothing.
            If iXYPointSize > 1 Then iXYPenShift = Math.Ceiling(iXYPointSize / 2) : gphDirect.SmoothingMode = SmoothingMode.AntiAlias : gphPersist.SmoothingMode = SmoothingMode.AntiAlias
        End If
    End Sub
    ''' <summary>
    ''' Scrolls the panel so the crosshair sits at the center of the visible area on each axis that
    ''' has a visible scrollbar.
    ''' </summary>
    Private Sub PBSetScrollValues()
        'if digitizing, following cursor, or pointing use this routine to drag the screen in steps rather than continuously
        'v3.0.23 change to center image to match ImagePad 
        On Error GoTo ErrorHandler
        Dim iNewValue As Int32
        If PanelXYMain.HorizontalScroll.Visible = True Then
            ' The target is the crosshair minus half the client width, clamped to 0 through
            ' Maximum. For example, crosshair 900 with a 600-pixel client gives 600, and crosshair
            ' 200 gives 0.
            iNewValue = iCrosshairX - CInt(PanelXYMain.ClientSize.Width / 2)
            If iNewValue < 0 Then iNewValue = 0
            If iNewValue > PanelXYMain.HorizontalScroll.Maximum Then iNewValue = PanelXYMain.HorizontalScroll.Maximum
            ' Pending window messages are processed before the scroll value is set. The value is
            ' then assigned three times in a row.
            System.Windows.Forms.Application.DoEvents()
            PanelXYMain.HorizontalScroll.Value = iNewValue
            PanelXYMain.HorizontalScroll.Value = iNewValue
            PanelXYMain.HorizontalScroll.Value = iNewValue
        End If

        If PanelXYMain.VerticalScroll.Visible = True Then
            iNewValue = iCrosshairY - CInt(PanelXYMain.ClientSize.Height / 2)
            If iNewValue < 0 Then iNewValue = 0
            If iNewValue > PanelXYMain.VerticalScroll.Maximum Then iNewValue = PanelXYMain.VerticalScroll.Maximum
            System.Windows.Forms.Application.DoEvents()
            PanelXYMain.VerticalScroll.Value = iNewValue
            PanelXYMain.VerticalScroll.Value = iNewValue
            PanelXYMain.VerticalScroll.Value = iNewValue
        End If
        Exit Sub
ErrorHandler:
        cLocation = "formXY: PBSetScrollValues"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Repaints each visible icon whose bounds overlap the square reaching myShift pixels around
    ''' (myX, myY). Edges count as overlapping. For example, myX=100 with shift 3 overlaps an icon
    ''' with Left 102 and Width 16 horizontally, since 103&gt;=102 and 97&lt;=118.
    ''' </summary>
    Private Sub PBSetupIconRefresh(ByVal myX As Int32, ByVal myY As Int32, ByVal myShift As Int32)
        'used to refresh icons if under moving point
        On Error GoTo ErrorHandler
        ' Each icon is tested only when its position field is not ptInvisible, so hidden icons are
        ' never refreshed.
        If ptIconColor <> ptInvisible And myX + myShift >= IconColor.Left And myX - myShift <= IconColor.Left + IconColor.Width And myY + myShift >= IconColor.Top And myY - myShift <= IconColor.Top + IconColor.Height Then IconColor.Refresh()
        If ptIconData <> ptInvisible And myX + myShift >= IconData.Left And myX - myShift <= IconData.Left + IconData.Width And myY + myShift >= IconData.Top And myY - myShift <= IconData.Top + IconData.Height Then IconData.Refresh()
        If ptIconGrid <> ptInvisible And myX + myShift >= IconGrid.Left And myX - myShift <= IconGrid.Left + IconGrid.Width And myY + myShift >= IconGrid.Top And myY - myShift <= IconGrid.Top + IconGrid.Height Then IconGrid.Refresh()

        If ptIconXmin <> ptInvisible And myX + myShift >= IconXmin.Left And myX - myShift <= IconXmin.Left + IconXmin.Width And myY + myShift >= IconXmin.Top And myY - myShift <= IconXmin.Top + IconXmin.Height Then IconXmin.Refresh()
        If ptIconXmax <> ptInvisible And myX + myShift >= IconXmax.Left And myX - myShift <= IconXmax.Left + IconXmax.Width And myY + myShift >= IconXmax.Top And myY - myShift <= IconXmax.Top + IconXmax.Height Then IconXmax.Refresh()
        If ptIconYmin <> ptInvisible And myX + myShift >= IconYmin.Left And myX - myShift <= IconYmin.Left + IconYmin.Width And myY + myShift >= IconYmin.Top And myY - myShift <= IconYmin.Top + IconYmin.Height Then IconYmin.Refresh()
        If ptIconYmax <> ptInvisible And myX + myShift >= IconYmax.Left And myX - myShift <= IconYmax.Left + IconYmax.Width And myY + myShift >= IconYmax.Top And myY - myShift <= IconYmax.Top + IconYmax.Height Then IconYmax.Refresh()

        If ptIconOrigin <> ptInvisible And myX + myShift >= IconOrigin.Left And myX - myShift <= IconOrigin.Left + IconOrigin.Width And myY + myShift >= IconOrigin.Top And myY - myShift <= IconOrigin.Top + IconOrigin.Height Then IconOrigin.Refresh()
        If ptIconRTheta1 <> ptInvisible And myX + myShift >= IconRTheta1.Left And myX - myShift <= IconRTheta1.Left + IconRTheta1.Width And myY + myShift >= IconRTheta1.Top And myY - myShift <= IconRTheta1.Top + IconRTheta1.Height Then IconRTheta1.Refresh()
        If ptIconRTheta2 <> ptInvisible And myX + myShift >= IconRTheta2.Left And myX - myShift <= IconRTheta2.Left + IconRTheta2.Width And myY + myShift >= IconRTheta2.Top And myY - myShift <= IconRTheta2.Top + IconRTheta2.Height Then IconRTheta2.Refresh()

        If ptIconULim <> ptInvisible And myX + myShift >= IconULim.Left And myX - myShift <= IconULim.Left + IconULim.Width And myY + myShift >= IconULim.Top And myY - myShift <= IconULim.Top + IconULim.Height Then IconULim.Refresh()
        If ptIconLLim <> ptInvisible And myX + myShift >= IconLLim.Left And myX - myShift <= IconLLim.Left + IconLLim.Width And myY + myShift >= IconLLim.Top And myY - myShift <= IconLLim.Top + IconLLim.Height Then IconLLim.Refresh()
        If ptIconFlat <> ptInvisible And myX + myShift >= IconFlat.Left And myX - myShift <= IconFlat.Left + IconFlat.Width And myY + myShift >= IconFlat.Top And myY - myShift <= IconFlat.Top + IconFlat.Height Then IconFlat.Refresh()
        If ptIconFlatGrid <> ptInvisible And myX + myShift >= IconFlatGrid.Left And myX - myShift <= IconFlatGrid.Left + IconFlatGrid.Width And myY + myShift >= IconFlatGrid.Top And myY - myShift <= IconFlatGrid.Top + IconFlatGrid.Height Then IconFlatGrid.Refresh()
        If ptIconLLeft <> ptInvisible And myX + myShift >= IconLLeft.Left And myX - myShift <= IconLLeft.Left + IconLLeft.Width And myY + myShift >= IconLLeft.Top And myY - myShift <= IconLLeft.Top + IconLLeft.Height Then IconLLeft.Refresh()
        If ptIconURight <> ptInvisible And myX + myShift >= IconURight.Left And myX - myShift <= IconURight.Left + IconURight.Width And myY + myShift >= IconURight.Top And myY - myShift <= IconURight.Top + IconURight.Height Then IconURight.Refresh()

        If ptIconBegin <> ptInvisible And myX + myShift >= IconBegin.Left And myX - myShift <= IconBegin.Left + IconBegin.Width And myY + myShift >= IconBegin.Top And myY - myShift <= IconBegin.Top + IconBegin.Height Then IconBegin.Refresh()
        If ptIconEnd <> ptInvisible And myX + myShift >= IconEnd.Left And myX - myShift <= IconEnd.Left + IconEnd.Width And myY + myShift >= IconEnd.Top And myY - myShift <= IconEnd.Top + IconEnd.Height Then IconEnd.Refresh()

        ' All ten pause-bar icons share the single visibility field ptIconPauseBar. They are
        ' either all tested or all skipped.
        If ptIconPauseBar <> ptInvisible Then
            If myX + myShift >= IconPauseBar0.Left And myX - myShift <= IconPauseBar0.Left + IconPauseBar0.Width And myY + myShift >= IconPauseBar0.Top And myY - myShift <= IconPauseBar0.Top + IconPauseBar0.Height Then IconPauseBar0.Refresh()
            If myX + myShift >= IconPauseBar1.Left And myX - myShift <= IconPauseBar1.Left + IconPauseBar1.Width And myY + myShift >= IconPauseBar1.Top And myY - myShift <= IconPauseBar1.Top + IconPauseBar1.Height Then IconPauseBar1.Refresh()
            If myX + myShift >= IconPauseBar2.Left And myX - myShift <= IconPauseBar2.Left + IconPauseBar2.Width And myY + myShift >= IconPauseBar2.Top And myY - myShift <= IconPauseBar2.Top + IconPauseBar2.Height Then IconPauseBar2.Refresh()
            If myX + myShift >= IconPauseBar3.Left And myX - myShift <= IconPauseBar3.Left + IconPauseBar3.Width And myY + myShift >= IconPauseBar3.Top And myY - myShift <= IconPauseBar3.Top + IconPauseBar3.Height Then IconPauseBar3.Refresh()
            If myX + myShift >= IconPauseBar4.Left And myX - myShift <= IconPauseBar4.Left + IconPauseBar4.Width And myY + myShift >= IconPauseBar4.Top And myY - myShift <= IconPauseBar4.Top + IconPauseBar4.Height Then IconPauseBar4.Refresh()
            If myX + myShift >= IconPauseBar5.Left And myX - myShift <= IconPauseBar5.Left + IconPauseBar5.Width And myY + myShift >= IconPauseBar5.Top And myY - myShift <= IconPauseBar5.Top + IconPauseBar5.Height Then IconPauseBar5.Refresh()
            If myX + myShift >= IconPauseBar6.Left And myX - myShift <= IconPauseBar6.Left + IconPauseBar6.Width And myY + myShift >= IconPauseBar6.Top And myY - myShift <= IconPauseBar6.Top + IconPauseBar6.Height Then IconPauseBar6.Refresh()
            If myX + myShift >= IconPauseBar7.Left And myX - myShift <= IconPauseBar7.Left + IconPauseBar7.Width And myY + myShift >= IconPauseBar7.Top And myY - myShift <= IconPauseBar7.Top + IconPauseBar7.Height Then IconPauseBar7.Refresh()
            If myX + myShift >= IconPauseBar8.Left And myX - myShift <= IconPauseBar8.Left + IconPauseBar8.Width And myY + myShift >= IconPauseBar8.Top And myY - myShift <= IconPauseBar8.Top + IconPauseBar8.Height Then IconPauseBar8.Refresh()
            If myX + myShift >= IconPauseBar9.Left And myX - myShift <= IconPauseBar9.Left + IconPauseBar9.Width And myY + myShift >= IconPauseBar9.Top And myY - myShift <= IconPauseBar9.Top + IconPauseBar9.Height Then IconPauseBar9.Refresh()
        End If

        If ptIconDivider <> ptInvisible And myX + myShift >= IconDivider.Left And myX - myShift <= IconDivider.Left + IconDivider.Width And myY + myShift >= IconDivider.Top And myY - myShift <= IconDivider.Top + IconDivider.Height Then IconDivider.Refresh()

        Exit Sub
ErrorHandler:
        cLocation = "formXY: PBSetupIconRefresh"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Places the demo arrow over a fixed image-pixel target chosen by the icon in pbSender and the
    ''' current demo image number, and starts its timer. When no target matches, it hides the arrow
    ''' and stops the timer.
    ''' </summary>
    Private Sub PBShowDemoArrow()
        'version 2.0 deals with panel
        'need to adjust to point for tool tip edge
        'version 3.0.20 adjusts for smaller tool tip at true zoom
        On Error GoTo ErrorHandler
        Dim pnt As New Point
        Dim ptDemo As New Point
        ' This resets ptDemo to (0,0), equal to pnt. Any icon and demo-image pair without a target
        ' therefore stays equal to pnt and falls into the turn-off branch below.
        ptDemo = Nothing
        Dim i, i2 As Int32

        ' IconColor and IconData share one set of targets. IconGrid has a target only for demo
        ' image 2, and the limit, flat, begin and end icons have none for demo image 5.
        If pbSender Is IconColor Or pbSender Is IconData Then
            If iXYDemoImage = 1 Then ptDemo.X = 495 : ptDemo.Y = 1189
            If iXYDemoImage = 2 Then ptDemo.X = 339 : ptDemo.Y = 912
            If iXYDemoImage = 3 Then ptDemo.X = 522 : ptDemo.Y = 872
            If iXYDemoImage = 4 Then ptDemo.X = 226 : ptDemo.Y = 378
            If iXYDemoImage = 5 Then ptDemo.X = 382 : ptDemo.Y = 121
        End If
        If pbSender Is IconGrid And iXYDemoImage = 2 Then ptDemo.X = 373 : ptDemo.Y = 678
        If pbSender Is IconXmin Then
            If iXYDemoImage = 1 Then ptDemo.X = 252 : ptDemo.Y = 1295
            If iXYDemoImage = 2 Then ptDemo.X = 189 : ptDemo.Y = 1083
            If iXYDemoImage = 3 Then ptDemo.X = 91 : ptDemo.Y = 1086
            If iXYDemoImage = 4 Then ptDemo.X = 112 : ptDemo.Y = 922
            If iXYDemoImage = 5 Then ptDemo.X = 53 : ptDemo.Y = 514
        End If
        If pbSender Is IconXmax Then
            If iXYDemoImage = 1 Then ptDemo.X = 1660 : ptDemo.Y = 1293
            If iXYDemoImage = 2 Then ptDemo.X = 1941 : ptDemo.Y = 1083
            If iXYDemoImage = 3 Then ptDemo.X = 1365 : ptDemo.Y = 1087
            If iXYDemoImage = 4 Then ptDemo.X = 1712 : ptDemo.Y = 922
            If iXYDemoImage = 5 Then ptDemo.X = 891 : ptDemo.Y = 514
        End If
        If pbSender Is IconYmin Then
            If iXYDemoImage = 1 Then ptDemo.X = 169 : ptDemo.Y = 1296
            If iXYDemoImage = 2 Then ptDemo.X = 131 : ptDemo.Y = 1081
            If iXYDemoImage = 3 Then ptDemo.X = 65 : ptDemo.Y = 1086
            If iXYDemoImage = 4 Then ptDemo.X = 112 : ptDemo.Y = 922
            If iXYDemoImage = 5 Then ptDemo.X = 53 : ptDemo.Y = 514
        End If
        If pbSender Is IconYmax Then
            If iXYDemoImage = 1 Then ptDemo.X = 169 : ptDemo.Y = 121
            If iXYDemoImage = 2 Then ptDemo.X = 154 : ptDemo.Y = 273
            If iXYDemoImage = 3 Then ptDemo.X = 66 : ptDemo.Y = 211
            If iXYDemoImage = 4 Then ptDemo.X = 112 : ptDemo.Y = 92
            If iXYDemoImage = 5 Then ptDemo.X = 53 : ptDemo.Y = 54
        End If
        If pbSender Is IconULim Then
            If iXYDemoImage = 1 Then ptDemo.X = 924 : ptDemo.Y = 686
            If iXYDemoImage = 2 Then ptDemo.X = 1567 : ptDemo.Y = 276
            If iXYDemoImage = 3 Then ptDemo.X = 926 : ptDemo.Y = 75
            If iXYDemoImage = 4 Then ptDemo.X = 1600 : ptDemo.Y = 180
        End If
        If pbSender Is IconLLim Then
            If iXYDemoImage = 1 Then ptDemo.X = 1133 : ptDemo.Y = 1295
            If iXYDemoImage = 2 Then ptDemo.X = 1381 : ptDemo.Y = 1064
            If iXYDemoImage = 3 Then ptDemo.X = 777 : ptDemo.Y = 1090
            If iXYDemoImage = 4 Then ptDemo.X = 1051 : ptDemo.Y = 914
        End If
        If pbSender Is IconFlat Then
            If iXYDemoImage = 1 Then ptDemo.X = 1213 : ptDemo.Y = 1231
            If iXYDemoImage = 2 Then ptDemo.X = 1092 : ptDemo.Y = 996
            If iXYDemoImage = 3 Then ptDemo.X = 187 : ptDemo.Y = 1006
            If iXYDemoImage = 4 Then ptDemo.X = 423 : ptDemo.Y = 193
        End If
        If pbSender Is IconBegin Then
            If iXYDemoImage = 1 Then ptDemo.X = 251 : ptDemo.Y = 1262
            If iXYDemoImage = 2 Then ptDemo.X = 196 : ptDemo.Y = 982
            If iXYDemoImage = 3 Then ptDemo.X = 75 : ptDemo.Y = 1049
            If iXYDemoImage = 4 Then ptDemo.X = 118 : ptDemo.Y = 545
        End If
        If pbSender Is IconEnd Then
            If iXYDemoImage = 1 Then ptDemo.X = 1703 : ptDemo.Y = 1257
            If iXYDemoImage = 2 Then ptDemo.X = 1962 : ptDemo.Y = 1003
            If iXYDemoImage = 3 Then ptDemo.X = 1369 : ptDemo.Y = 1028
            If iXYDemoImage = 4 Then ptDemo.X = 1704 : ptDemo.Y = 225
        End If

        If ptDemo <> pnt And ptDemo.X > 0 And ptDemo.Y > 0 Then
            ' The target is scaled from image to panel pixels the same way points are, then offset
            ' by the panel shift. The arrow is placed 43 pixels above the target.
            If iPanelWidth = iImageWidth Then i = ptDemo.X Else i = Int(ptDemo.X / iImageWidth * iPanelWidth)
            If iPanelHeight = iImageHeight Then i2 = ptDemo.Y Else i2 = Int(ptDemo.Y / iImageHeight * iPanelHeight)
            ImageDemoArrow.Location = New Point(i + iShiftPixelX - 0, i2 + iShiftPixelY - 43)
            TimerDemoXY.Enabled = True
        End If
        'turn it off
        If ptDemo = pnt Then
            ImageDemoArrow.Visible = False
            TimerDemoXY.Enabled = False
        End If
        Exit Sub

ErrorHandler:
        cLocation = "formXY: PBShowDemoArrow"
        GeneralErrorHandler()
    End Sub
#End Region

End Class
