' Handles the setup icons of the XY form: picture boxes the user drags onto the image to mark axis
' ends, origin, polar references, colors, limits, begin/end points, a divider and ten pause bars.
' PBIcon_MouseDown records the pressed icon in pbSender, converts its hot spot from panel to image
' pixels and saves that point in imVXTemp/imVYTemp as a fallback. PBIcon_MouseUp converts the drop
' point the same way, stores it in that icon's position fields, fills the setup grid, runs
' scaling, tilt or color checks, clears the shared drag state and calls PBTestIconsReady.
' PBIcon_Paint and PBTestIconsReady both treat a stored position of (0, 0) as "not yet placed".
' MouseUp relies on pbSender, ptHotSpot, imVXTemp and imVYTemp from the matching MouseDown.
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'Check to see if ALL the setup Icons have been moved before allowing Digitization to proceed
    Public Function PBTestIconsReady() As Boolean
        ' On a runtime error control jumps to ErrorHandler, which records the location and calls
        ' GeneralErrorHandler; if that returns, the function ends with Boolean's default value,
        ' False.
        On Error GoTo ErrorHandler

        ' Starts true and is cleared by any visible icon whose stored position is still (0, 0);
        ' hidden icons are never tested, so only icons shown for the current mode decide
        ' readiness.
        Dim bAllOK As Boolean = True
        If IconColor.Visible = True Then
            If iXPosColor = 0 And iYPosColor = 0 Then
                bAllOK = False
            End If
        End If
        If IconData.Visible = True Then
            ' The Data icon is tested on iXPosColor/iYPosColor, the same fields MouseUp writes for
            ' the Color icon, so a drop of either icon satisfies this test.
            If iXPosColor = 0 And iYPosColor = 0 Then ' DS begin
                bAllOK = False
            End If
        End If
        If IconGrid.Visible = True Then
            ' The Grid icon keeps its own position fields, separate from the shared Color/Data
            ' pair.
            If iXPosColorGrid = 0 And iYPosColorGrid = 0 Then ' DS begin
                bAllOK = False
            End If
        End If
        If IconXmin.Visible = True Then
            If iXPosXmin = 0 And iYPosXmin = 0 Then
                bAllOK = False
            End If
        End If
        If IconXmax.Visible = True Then
            If iXPosXmax = 0 And iYPosXmax = 0 Then
                bAllOK = False
            End If
        End If
        If IconYmin.Visible = True Then
            If iXPosYmin = 0 And iYPosYmin = 0 Then
                bAllOK = False
            End If
        End If
        If IconYmax.Visible = True Then
            If iXPosYmax = 0 And iYPosYmax = 0 Then
                bAllOK = False
            End If
        End If
        If IconOrigin.Visible = True Then
            If iXPosOrigin = 0 And iYPosOrigin = 0 Then
                bAllOK = False
            End If
        End If
        If IconRTheta1.Visible = True Then
            If iXPosRTheta1 = 0 And iYPosRTheta1 = 0 Then
                bAllOK = False
            End If
        End If
        If IconRTheta2.Visible = True Then
            If iXPosRTheta2 = 0 And iYPosRTheta2 = 0 Then
                bAllOK = False
            End If
        End If
        If IconULim.Visible = True Then
            ' An upper-limit icon parked at Left = -100 counts as ready even when no position has
            ' been stored for it; the lower-limit test below works the same way.
            If iXPosULim = 0 And iYPosULim = 0 And IconULim.Left <> -100 Then
                bAllOK = False
            End If
        End If
        If IconLLim.Visible = True Then
            If iXPosLLim = 0 And iYPosLLim = 0 And IconLLim.Left <> -100 Then
                bAllOK = False
            End If
        End If
        If IconFlat.Visible = True Then
            If iXPosFlat = 0 And iYPosFlat = 0 Then
                bAllOK = False
            End If
        End If
        If IconFlatGrid.Visible = True Then
            If iXPosFlatGrid = 0 And iYPosFlatGrid = 0 Then
                bAllOK = False
            End If
        End If
        If IconLLeft.Visible = True Then
            If iXPosLLeft = 0 And iYPosLLeft = 0 Then
                bAllOK = False
            End If
        End If
        If IconURight.Visible = True Then
            If iXPosURight = 0 And iYPosURight = 0 Then
                bAllOK = False
            End If
        End If
        If IconBegin.Visible = True Then
            If iXPosBegin = 0 And iYPosBegin = 0 Then
                bAllOK = False
            End If
        End If
        If IconEnd.Visible = True Then
            If iXPosEnd = 0 And iYPosEnd = 0 Then
                bAllOK = False
            End If
        End If
        If IconDivider.Visible = True Then
            If iXPosDivider = 0 And iYPosDivider = 0 Then
                bAllOK = False
            End If
        End If

        ' When ready in tutorial mode, the demo arrow is hidden and iXYNum picks the next message:
        ' 0 gives "XYDigitize", any positive count gives "XYSave".
        If bAllOK = True Then
            If bTutorialFlag = True Then
                ImageDemoArrow.Visible = False
                ' do XYDigitize message
                If iXYNum = 0 Then
                    formFloating.ShowTutorialMessageXY("XYDigitize")
                End If
                ' do XYSave message
                If iXYNum > 0 Then
                    formFloating.ShowTutorialMessageXY("XYSave")
                End If
            End If
            LabelXYMessageMain.Text = "Click the Digitize Button to Begin >>>"
        Else
            If bAllOK = False Then
                ' Not ready: the main label asks for the icons to be dragged, and in tutorial mode
                ' the floating message is set to an empty string.
                LabelXYMessageMain.Text = "Drag Each of the above Setup Icons" & vbCrLf & "to their Corresponding Graphical Locations..."
                If bTutorialFlag = True Then
                    formFloating.ShowTutorialMessageXY("")
                End If
            End If
        End If
        ' Returning here keeps the normal path from falling into ErrorHandler below.
        Return bAllOK

ErrorHandler:
        cLocation = "formXY: PBTestIconsReady"
        GeneralErrorHandler()
    End Function
    ''' <summary>
    ''' Shared press handler for every setup icon and all ten pause bars; everything it prepares
    ''' lives in form fields that MouseUp and Paint read, not in locals.
    ''' </summary>
    Private Sub PBIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconXmin.MouseDown, IconYmax.MouseDown, IconYmin.MouseDown, IconXmax.MouseDown, IconGrid.MouseDown, IconData.MouseDown, IconColor.MouseDown, IconRTheta1.MouseDown, IconRTheta2.MouseDown, IconOrigin.MouseDown, IconFlatGrid.MouseDown, IconFlat.MouseDown, IconLLim.MouseDown, IconULim.MouseDown, IconEnd.MouseDown, IconBegin.MouseDown, IconURight.MouseDown, IconLLeft.MouseDown, IconDivider.MouseDown, IconPauseBar9.MouseDown, IconPauseBar0.MouseDown, IconPauseBar1.MouseDown, IconPauseBar2.MouseDown, IconPauseBar3.MouseDown, IconPauseBar4.MouseDown, IconPauseBar5.MouseDown, IconPauseBar6.MouseDown, IconPauseBar7.MouseDown, IconPauseBar8.MouseDown

        On Error GoTo ErrorHandler

        ' The add button is hidden while an icon is being handled.
        ButtonXYAdd.Visible = False ' DS
        ' pbSender is set first; the three PBAssign calls take no arguments and come before any
        ' use of cMainLabel, ptHotSpot or iGridRow here and in MouseUp.
        pbSender = CType(sender, PictureBox)
        ' objIgnore holds the pressed icon until MouseUp sets it back to Nothing.
        objIgnore = pbSender
        PBAssignMainLabel()
        PBAssignHotSpot()
        PBAssignGridRow()
        ' Auto-scroll is stopped and its direction reset on press; MouseUp repeats both steps.
        TimerScrollXY.Enabled = False
        iScrollDirection = 0
        ' iDragFlag starts at 0; MouseUp snaps the icon to the crosshair only when the flag has
        ' become 1 by release time.
        iDragFlag = 0
        pbSender.Focus()
        PBDrawMain()
        GridXYData.Visible = False
        pbSender.BringToFront()
        LinepbXYPBHoriz.BringToFront()
        LinepbXYPBVert.BringToFront()
        ' The press point is kept in screen coordinates, so it stays valid if the icon moves
        ' inside the panel.
        ptStartPoint = pbSender.PointToScreen(New Point(e.X, e.Y))
        bIconMouseDown = True
        LabelXYMessageMain.Text = cMainLabel
        ' Panel-to-image conversion: add the hot-spot offset to the icon's Left, remove the pan
        ' shift, then scale by image/panel width. Example: Left 200, hot spot X 8, shift 8, image
        ' 1000, panel 500 gives (200 + 8 - 8) * 2 = 400. CInt rounds .5 to the nearest even
        ' integer.
        If iPanelWidth = iImageWidth Then
            imVX = pbSender.Left + ptHotSpot.X - iShiftPixelX
        Else
            imVX = CInt((pbSender.Left + ptHotSpot.X - iShiftPixelX) * (iImageWidth / iPanelWidth))
        End If
        ' Same conversion on the vertical axis, using Top, the hot-spot Y, the vertical shift and
        ' the height ratio.
        If iPanelHeight = iImageHeight Then
            imVY = pbSender.Top + ptHotSpot.Y - iShiftPixelY
        Else
            imVY = CInt((pbSender.Top + ptHotSpot.Y - iShiftPixelY) * (iImageHeight / iPanelHeight))
        End If
        ' The pressed position is saved so MouseUp can restore it when the drop lands outside the
        ' image.
        imVXTemp = imVX
        imVYTemp = imVY
        IMMoveWithCrosshair()
        ' The demo arrow is updated only while a demo image is active (iXYDemoImage > 0).
        If iXYDemoImage > 0 Then
            PBShowDemoArrow()
        End If


        Exit Sub

ErrorHandler:
        cLocation = "formXY: PBIcon_MouseDown"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Release handler that commits the drag: works out the final image pixel, rejects drops
    ''' outside the image, then routes the point to the fields and checks for whichever icon
    ''' pbSender holds.
    ''' </summary>
    Private Sub PBIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconXmin.MouseUp, IconYmax.MouseUp, IconYmin.MouseUp, IconXmax.MouseUp, IconGrid.MouseUp, IconData.MouseUp, IconColor.MouseUp, IconRTheta1.MouseUp, IconRTheta2.MouseUp, IconOrigin.MouseUp, IconFlatGrid.MouseUp, IconFlat.MouseUp, IconLLim.MouseUp, IconULim.MouseUp, IconEnd.MouseUp, IconBegin.MouseUp, IconURight.MouseUp, IconLLeft.MouseUp, IconDivider.MouseUp, IconPauseBar9.MouseUp, IconPauseBar0.MouseUp, IconPauseBar1.MouseUp, IconPauseBar2.MouseUp, IconPauseBar3.MouseUp, IconPauseBar4.MouseUp, IconPauseBar5.MouseUp, IconPauseBar6.MouseUp, IconPauseBar7.MouseUp, IconPauseBar8.MouseUp
        On Error GoTo ErrorHandler

        'To simplify code, a temp PictureBox name was used
        Dim pbTemp As PictureBox = CType(sender, PictureBox)

        objIgnore = Nothing
        bIconMouseDown = False
        TimerScrollXY.Enabled = False
        iScrollDirection = 0

        ' Focus moves back to the panel from the icon that MouseDown focused.
        PanelXYMain.Focus()

        ' With iDragFlag still 0, the image point is recomputed from the icon's current Left/Top
        ' exactly as in MouseDown. With 1, the icon is instead moved so its hot spot sits on
        ' iCrosshairX/iCrosshairY, and imVX/imVY keep their current values.
        If iDragFlag = 0 Then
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
        Else
            If iDragFlag = 1 Then
                pbSender.Left = iCrosshairX - ptHotSpot.X
                pbSender.Top = iCrosshairY - ptHotSpot.Y
            End If
        End If

        ' Valid image pixels run from 0 to width-1 and from 0 to height-1; with width 800, imVX =
        ' 800 is rejected. On rejection the pressed position is restored, drag state cleared and
        ' the display redrawn, and no position field is written.
        If imVX < 0 Or imVX > iImageWidth - 1 Or imVY < 0 Or imVY > iImageHeight - 1 Then
            pbSender = Nothing
            ptHotSpot = Nothing
            cMainLabel = Nothing
            imVX = imVXTemp
            imVY = imVYTemp
            PBDrawIcons()
            IMMoveWithCrosshair()
            DrawSetupGrid()
            Exit Sub
        End If

        ' Stamps the icon's picture onto the persistent graphics at its panel location.
        gphPersist.DrawImage(pbTemp.Image, pbTemp.Left, pbTemp.Top, pbTemp.Width, pbTemp.Height)

        'see if this is Color or Data or Grid Icons
        If iGridRow > 0 Then
            'Populate the Grid with table data
            GridXYSetup.Item(0, iGridRow - 1).Value = CStr(imVX)
            ' Y is stored flipped so the grid counts up from the image bottom: height 600 and imVY
            ' 99 give 600 - (99 + 1) = 500.
            GridXYSetup.Item(1, iGridRow - 1).Value = CStr(iImageHeight - (imVY + 1))
        End If
        ' Color, Data and Grid icons each store a sampling point, and the sampled colors feed
        ' DrawSetupGridColor.
        If pbSender Is IconColor Or pbSender Is IconData Or pbSender Is IconGrid Then
            'see if called by colors or data colors for XYCurve
            If pbSender Is IconColor Or pbSender Is IconData Then
                iXPosColor = imVX
                iYPosColor = imVY

                ' For scan mode type 4 or 5 with manual method 1 or 2, dropping the Color or Data
                ' icon disables the data-line-color menu item.
                If (iXYScanModeType = 4 Or iXYScanModeType = 5) And (iXYManualMethod = 1 Or iXYManualMethod = 2) Then
                    mnuXYSetDataLineColor.Enabled = False

                End If
            End If

            ' grid color
            If pbSender Is IconGrid Then
                iXPosColorGrid = imVX
                iYPosColorGrid = imVY
            End If

            ' The zoom box centre (imScaleLeft/Top plus half its size) must lie inside
            ' bmpGetPixel. If not, the warning is shown, that color's stored position goes back to
            ' (0, 0) so it counts as unplaced, its grid row is blanked and the handler returns
            ' before the later steps.
            If imScaleLeft + iIMWidthHalf < 0 Or imScaleLeft + iIMWidthHalf >= bmpGetPixel.Width Or imScaleTop + iIMHeightHalf < 0 Or imScaleTop + iIMHeightHalf >= bmpGetPixel.Height Then 'DS begin - out of range
                iZoomBoxFlag = 1
                IMZoomBoxWarning()
                If pbSender Is IconGrid Then
                    iXPosColorGrid = 0
                    iYPosColorGrid = 0
                Else
                    iXPosColor = 0
                    iYPosColor = 0
                End If
                GridXYSetup.Item(0, iGridRow - 1).Value = ""
                GridXYSetup.Item(1, iGridRow - 1).Value = ""
                ' Cell 2 takes cell 0's background, so the color swatch looks empty.
                GridXYSetup.Item(2, iGridRow - 1).Style.BackColor = GridXYSetup.Item(0, iGridRow - 1).Style.BackColor
                PBDrawMain()
                Exit Sub
            End If 'DS END

            ' IMGetPixelReference runs before IMGetPixel, which leaves the sampled value in sGPA.
            IMGetPixelReference()

            'sGPA stores the value at the mouse position that is used by the filter section
            If pbSender Is IconData Or pbSender Is IconGrid Then
                ' For Data and Grid the sample is converted with CInt and kept as that line's
                ' intensity for the grid-line filter.
                IMGetPixel() 'DS
                If pbSender Is IconData Then
                    iFilterDataColor = CInt(sGPA)
                End If 'data line
                If pbSender Is IconGrid Then
                    iFilterGridColor = CInt(sGPA)
                End If 'grid line
                ' The comparison runs only when both coordinates of both the data and grid
                ' positions are non-zero, a stricter test than the ready check, which only rejects
                ' (0, 0).
                If iXPosColor <> 0 And iYPosColor <> 0 Then ' got data color?
                    If iXPosColorGrid <> 0 And iYPosColorGrid <> 0 Then ' got grid color?
                        ' Midpoint used by the filter; 180 and 101 average to 140.5, which CInt
                        ' rounds to the even 140.
                        iFilterColorAvg = CInt((iFilterDataColor + iFilterGridColor) / 2) 'average them
                        ' The checks run in a fixed order: equal, data darker than grid, grid
                        ' zero, ratio under 1.2, difference under 25; only the first failure is
                        ' shown. Example: data 150 and grid 120 give ratio 1.25 and difference 30,
                        ' so no message; 130 and 110 give ratio 1.18 and the ratio message.
                        If iFilterDataColor = iFilterGridColor Then
                            MessageBox.Show("The Data line and Grid line have the same intensity. The Intensity Grid Filter will Not work properly." & vbCrLf & vbCrLf & "A different Data line color and/or Grid line color should be selected.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            If iFilterDataColor < iFilterGridColor Then
                                MessageBox.Show("The Data line intensity is less than the Grid line intensity. The Intensity Grid Filter will Not work properly." & vbCrLf & vbCrLf & "A different Data line color and/or Grid line color should be selected.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                ' The zero-grid test comes before the ratio, which divides by the
                                ' grid intensity.
                                If iFilterGridColor = 0 Then
                                    MessageBox.Show("The Grid line intensity Cannot be zero. The Intensity Grid Filter will Not work properly." & vbCrLf & vbCrLf & "A different Grid line color should be selected.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Else
                                    If iFilterDataColor / iFilterGridColor < 1.2 Then
                                        MessageBox.Show("The intensity ratio between the Data line and the Grid line is " & (iFilterDataColor / iFilterGridColor).ToString("0.00") & "." & vbCrLf & vbCrLf & "This intensity ratio may Not be sufficient for the Intensity Grid Filter to work properly." & vbCrLf & vbCrLf & "You may want to select a different Data line color and/or Grid line color, or use another type of Grid Line Filter.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Else
                                        If iFilterDataColor - iFilterGridColor < 25 Then
                                            MessageBox.Show("The intensity difference between the Data line and the Grid line is " & CStr(iFilterDataColor - iFilterGridColor) & "." & vbCrLf & vbCrLf & "This intensity difference may Not be sufficient for the Intensity Grid Filter to work properly." & vbCrLf & vbCrLf & "You may want to select a different Data line color and/or Grid line color, or use another type of Grid Line Filter.", "Grid Line Filter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            DrawSetupGridColor()
        End If
        ' Each axis icon stores its point and then calls DSInputScale.
        If pbSender Is IconXmin Then
            iXPosXmin = imVX
            iYPosXmin = imVY
            DSInputScale()
        End If
        If pbSender Is IconXmax Then
            iXPosXmax = imVX
            iYPosXmax = imVY
            DSInputScale()
        End If
        ' Tilt comes from the line joining Xmin and Xmax. It needs different X values, which keeps
        ' the division valid, and both icons placed. 57.2957795 converts radians to degrees.
        ' Example: Xmin (100, 200), Xmax (500, 196) gives atan(-4/400) ≈ -0.573°, shown as 0.57
        ' once negated, because image Y grows downward.
        If pbSender Is IconXmin Or pbSender Is IconXmax Then
            If iXPosXmin <> iXPosXmax Then
                If iXPosXmin <> 0 Or iYPosXmin <> 0 Then
                    If iXPosXmax <> 0 Or iYPosXmax <> 0 Then
                        sThetaRadians = Math.Atan((iYPosXmax - iYPosXmin) / (iXPosXmax - iXPosXmin))
                        sThetaDegrees = 57.2957795 * sThetaRadians
                        GridXYSetup.Item(0, iIconTiltRow - 1).Value = "n/a"
                        GridXYSetup.Item(1, iIconTiltRow - 1).Value = "n/a"
                        '-ve skew angle
                        GridXYSetup.Item(2, iIconTiltRow - 1).Value = (-1 * sThetaDegrees).ToString("0.00")
                    End If
                End If
            End If
        End If

        If pbSender Is IconYmin Then
            iXPosYmin = imVX
            iYPosYmin = imVY
            DSInputScale()
        End If
        If pbSender Is IconYmax Then
            iXPosYmax = imVX
            iYPosYmax = imVY
            DSInputScale()
        End If
        ' The origin's value is always set to (0, 0), and its grid cell shows that text before
        ' DSInputScalePolar runs.
        If pbSender Is IconOrigin Then
            iXPosOrigin = imVX
            iYPosOrigin = imVY
            sXValOrigin = 0
            sYValOrigin = 0
            GridXYSetup.Item(2, iIconOriginRow - 1).Value = "(0, 0)"
            DSInputScalePolar()
        End If
        If pbSender Is IconRTheta1 Then
            iXPosRTheta1 = imVX
            iYPosRTheta1 = imVY
            DSInputScalePolar()
        End If
        If pbSender Is IconRTheta2 Then
            iXPosRTheta2 = imVX
            iYPosRTheta2 = imVY
            DSInputScalePolar()
        End If
        ' Limit, flat, corner, begin and end icons only store their image point here.
        If pbSender Is IconULim Then
            iXPosULim = imVX
            iYPosULim = imVY
        End If
        If pbSender Is IconLLim Then
            iXPosLLim = imVX
            iYPosLLim = imVY
        End If
        If pbSender Is IconFlat Then
            iXPosFlat = imVX
            iYPosFlat = imVY
        End If
        If pbSender Is IconFlatGrid Then
            iXPosFlatGrid = imVX
            iYPosFlatGrid = imVY
        End If
        If pbSender Is IconLLeft Then
            iXPosLLeft = imVX
            iYPosLLeft = imVY
        End If
        If pbSender Is IconURight Then
            iXPosURight = imVX
            iYPosURight = imVY
        End If
        If pbSender Is IconBegin Then
            iXPosBegin = imVX
            iYPosBegin = imVY
        End If
        If pbSender Is IconEnd Then
            iXPosEnd = imVX
            iYPosEnd = imVY
        End If
        ' Each pause bar writes the array slot matching the digit in its name, indexes 0 through
        ' 9.
        If pbSender Is IconPauseBar0 Then
            iXPosPauseBar(0) = imVX
            iYPosPauseBar(0) = imVY
        End If
        If pbSender Is IconPauseBar1 Then
            iXPosPauseBar(1) = imVX
            iYPosPauseBar(1) = imVY
        End If
        If pbSender Is IconPauseBar2 Then
            iXPosPauseBar(2) = imVX
            iYPosPauseBar(2) = imVY
        End If
        If pbSender Is IconPauseBar3 Then
            iXPosPauseBar(3) = imVX
            iYPosPauseBar(3) = imVY
        End If
        If pbSender Is IconPauseBar4 Then
            iXPosPauseBar(4) = imVX
            iYPosPauseBar(4) = imVY
        End If
        If pbSender Is IconPauseBar5 Then
            iXPosPauseBar(5) = imVX
            iYPosPauseBar(5) = imVY
        End If
        If pbSender Is IconPauseBar6 Then
            iXPosPauseBar(6) = imVX
            iYPosPauseBar(6) = imVY
        End If
        If pbSender Is IconPauseBar7 Then
            iXPosPauseBar(7) = imVX
            iYPosPauseBar(7) = imVY
        End If
        If pbSender Is IconPauseBar8 Then
            iXPosPauseBar(8) = imVX
            iYPosPauseBar(8) = imVY
        End If
        If pbSender Is IconPauseBar9 Then
            iXPosPauseBar(9) = imVX
            iYPosPauseBar(9) = imVY
        End If
        If pbSender Is IconDivider Then
            iXPosDivider = imVX
            iYPosDivider = imVY
            iXPosDivider = imVX
            iYPosDivider = imVY
        End If

        ' Clearing pbSender ends the drag, so Paint can draw the dimmed arrow again on icons that
        ' remain unplaced.
        pbSender = Nothing
        ptHotSpot = Nothing
        cMainLabel = Nothing

        iDragFlag = 0

        ' While a demo image is active, the arrow and DSDemoCheck3 run after every successful
        ' drop.
        If iXYDemoImage > 0 Then
            PBShowDemoArrow()
            DSDemoCheck3()
        End If
        'Draw Icons and Grid Setup Info
        PBDrawMain()
        ' The setup grid is redrawn after the icons, and its selection is cleared so no row looks
        ' chosen.
        DrawSetupGrid()
        GridXYSetup.ClearSelection()

        'Once the Icon is moved, display the Data Table (if it was already shown)
        If iXYNum > 0 Then
            GridXYData.ClearSelection()
            GridXYData.Visible = True
        End If

        ' Called for its effect on the main label and tutorial message; its result is not used
        ' here.
        PBTestIconsReady()

        'Once an Icon is moved, display the Setup Form if in Tutorial Mode
        If bTutorialFlag Then
            formTutorial.Visible = True
            ' In tutorial mode the tutorial form is shown again, and the readiness test is
            ' repeated to clear the floating message while icons are still unplaced.
            If PBTestIconsReady() = False Then
                formFloating.ShowTutorialMessageXY("")
            End If
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formXY: PBIcon_MouseUp"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Paints a dimmed arrow on every listed icon that is still unplaced at (0, 0) and is not the
    ''' one held in pbSender. The pause bars are not in the handler list, so they never get the
    ''' arrow.
    ''' </summary>
    Private Sub PBIcon_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IconXmin.Paint, IconYmax.Paint, IconYmin.Paint, IconXmax.Paint, IconGrid.Paint, IconData.Paint, IconColor.Paint, IconRTheta1.Paint, IconRTheta2.Paint, IconOrigin.Paint, IconFlatGrid.Paint, IconFlat.Paint, IconLLim.Paint, IconULim.Paint, IconEnd.Paint, IconBegin.Paint, IconURight.Paint, IconLLeft.Paint, IconDivider.Paint
        On Error GoTo ErrorHandler

        ' The painted icon is kept in a separate field so it does not disturb pbSender, which
        ' marks the icon being dragged.
        pbPaintSender = CType(sender, PictureBox)

        ' Excluding pbSender makes the arrow vanish as soon as an icon is pressed, before any
        ' position is stored.
        If (pbPaintSender Is IconColor And pbSender IsNot IconColor And (iXPosColor = 0 And iYPosColor = 0)) _
                Or (pbPaintSender Is IconData And pbSender IsNot IconData And (iXPosColor = 0 And iYPosColor = 0)) _
                Or (pbPaintSender Is IconGrid And pbSender IsNot IconGrid And (iXPosColorGrid = 0 And iYPosColorGrid = 0)) Then
            ' Arrow offsets are measured from the icon's right and bottom edges, so they follow
            ' the icon's size; each group uses its own offsets.
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, pbPaintSender.Height - 24, _
                Color.Transparent)
        End If
        If (pbPaintSender Is IconXmin And pbSender IsNot IconXmin And (iXPosXmin = 0 And iYPosXmin = 0)) _
                Or (pbPaintSender Is IconXmax And pbSender IsNot IconXmax And (iXPosXmax = 0 And iYPosXmax = 0)) _
                Or (pbPaintSender Is IconYmin And pbSender IsNot IconYmin And (iXPosYmin = 0 And iYPosYmin = 0)) _
                Or (pbPaintSender Is IconYmax And pbSender IsNot IconYmax And (iXPosYmax = 0 And iYPosYmax = 0)) _
                Or (pbPaintSender Is IconOrigin And pbSender IsNot IconOrigin And (iXPosOrigin = 0 And iYPosOrigin = 0)) _
                Or (pbPaintSender Is IconRTheta1 And pbSender IsNot IconRTheta1 And (iXPosRTheta1 = 0 And iYPosRTheta1 = 0)) _
                Or (pbPaintSender Is IconRTheta2 And pbSender IsNot IconRTheta2 And (iXPosRTheta2 = 0 And iYPosRTheta2 = 0)) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, 0, _
                Color.Transparent)
        End If
        ' Upper limit draws near the bottom edge, lower limit at the top edge.
        If pbPaintSender Is IconULim And pbSender IsNot IconULim And (iXPosULim = 0 And iYPosULim = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, pbPaintSender.Height - 18, _
                Color.Transparent)
        End If
        If pbPaintSender Is IconLLim And pbSender IsNot IconLLim And (iXPosLLim = 0 And iYPosLLim = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, 0, _
                Color.Transparent)
        End If
        If (pbPaintSender Is IconFlat And pbSender IsNot IconFlat And (iXPosFlat = 0 And iYPosFlat = 0)) _
                Or (pbPaintSender Is IconFlatGrid And pbSender IsNot IconFlatGrid And (iXPosFlatGrid = 0 And iYPosFlatGrid = 0)) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, pbPaintSender.Height - 18, _
                Color.Transparent)
        End If
        ' The corner icons use larger offsets that place the arrow farther into the icon.
        If pbPaintSender Is IconLLeft And pbSender IsNot IconLLeft And (iXPosLLeft = 0 And iYPosLLeft = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 32, pbPaintSender.Height - 33, _
                Color.Transparent)
        End If
        If pbPaintSender Is IconURight And pbSender IsNot IconURight And (iXPosURight = 0 And iYPosURight = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 31, pbPaintSender.Height - 31, _
                Color.Transparent)
        End If
        If pbPaintSender Is IconURight And pbSender IsNot IconURight And (iXPosURight = 0 And iYPosURight = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 31, pbPaintSender.Height - 31, _
                Color.Transparent)
        End If
        If (pbPaintSender Is IconBegin And pbSender IsNot IconBegin And (iXPosBegin = 0 And iYPosBegin = 0)) _
                Or (pbPaintSender Is IconEnd And pbSender IsNot IconEnd And (iXPosEnd = 0 And iYPosEnd = 0)) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 24, pbPaintSender.Height - 19, _
                Color.Transparent)
        End If
        ' The divider's arrow sits 16 pixels in from both the right and bottom edges.
        If pbPaintSender Is IconDivider And pbSender IsNot IconDivider And (iXPosDivider = 0 And iYPosDivider = 0) Then
            ControlPaint.DrawImageDisabled(e.Graphics, My.Resources.xySetupIconArrow, _
                pbPaintSender.Width - 16, pbPaintSender.Height - 16, _
                Color.Transparent)
        End If

        Exit Sub
ErrorHandler:
        cLocation = "formXY: PBIcon_Paint"
        GeneralErrorHandler()
    End Sub

End Class
