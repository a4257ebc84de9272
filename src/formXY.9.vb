' Shows and positions the marker icons and crosshair lines over a scaled image, and paints
' digitized points onto it. PBAssignMainLabel, PBAssignHotSpot and PBAssignGridRow all read the
' shared pbSender field and fill cMainLabel, ptHotSpot or iGridRow, so pbSender must be set before
' they run. The PBShowCrosshair routines turn an image pixel position, each taken from different
' shared fields, into panel coordinates. They scale by the panel-to-image size ratio only when the
' two sizes differ, then add iShiftPixelX/iShiftPixelY. The results are stored in
' iCrosshairX/iCrosshairY, which PBDrawPoint then reads. The crosshair and drawing routines write
' their name to cLocation and hand any error to GeneralErrorHandler.
Partial Public Class formXY
    Inherits Form

    ''' <summary>
    ''' Builds the on-screen instruction for the icon held in pbSender. The tests are separate Ifs
    ''' rather than ElseIf, so every one is checked and a later match would overwrite an earlier
    ''' one.
    ''' </summary>
    Private Sub PBAssignMainLabel()

        ' Cleared first, so a sender that matches none of the icons leaves the label empty.
        cMainLabel = ""
        If pbSender Is IconColor Then
            ' Color type 4 means the picked color is a background to ignore, so it gets its own
            ' wording; every other type gets the data-color wording.
            If iXYColorType <> 4 Then cMainLabel = "Locate this Icon Directly on" & vbCrLf & _
                                        "the Data Color You Want to Digitize..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
            If iXYColorType = 4 Then cMainLabel = "Locate this Icon Directly on" & vbCrLf & _
                                        "the Background Color You Want to Ignore..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        End If
        If pbSender Is IconData Then cMainLabel = "Locate this Icon Directly on the" & vbCrLf & _
                                        "Main Data Color You Want to Digitize..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconGrid Then cMainLabel = "Locate this Icon Directly on the" & vbCrLf & _
                                        "Center of One of the Main Grid Lines..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconXmin Then cMainLabel = "Locate this Icon on the Lowest" & vbCrLf & _
                                        "(Leftmost)  X Axis Tick/Scaling Mark..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconXmax Then cMainLabel = "Locate this Icon on the Highest" & vbCrLf & _
                                        "(Rightmost)  X Axis Tick/Scaling Mark..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconYmin Then cMainLabel = "Locate this Icon on the Lowest" & vbCrLf & _
                                        "(Bottom)  Y Axis Tick/Scaling Mark..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconYmax Then cMainLabel = "Locate this Icon on the Highest" & vbCrLf & _
                                        "(Top)  Y Axis Tick/Scaling Mark..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconOrigin Then cMainLabel = "Locate this Icon on the Origin" & vbCrLf & _
                                        " (r = 0, " & Chr(&HD8S) & " = 0) of the Polar Coordinate System..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        ' Both known-point icons share one instruction.
        If pbSender Is IconRTheta1 Or pbSender Is IconRTheta2 Then cMainLabel = "Locate this Icon on a" & vbCrLf & _
                                        "Point (r, " & Chr(&HD8S) & ") of Known Value..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconULim Then cMainLabel = "Locate this Icon Slightly ABOVE the" & vbCrLf & _
                                        "Highest Point on the Curve to be Digitized" & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconLLim Then cMainLabel = "Locate this Icon Slightly BELOW the" & vbCrLf & _
                                        "Lowest Point on the Curve to be Digitized" & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconFlat Then
            ' Only grid filter value 3 drops the Esc hint and shows the fine-movement hint
            ' instead.
            If iXYGridFilter <> 3 Then cMainLabel = "Locate this Icon Slightly ABOVE a Flat Portion" & vbCrLf & _
                                        "of the Line to be Digitized (line thickness correction)..." & vbCrLf & _
                                        "(press Esc to ignore line thickness correction)"
            If iXYGridFilter = 3 Then cMainLabel = "Locate this Icon Slightly ABOVE" & vbCrLf & _
                                        "a Flat Portion of the Line to be Digitized..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        End If
        If pbSender Is IconFlatGrid Then cMainLabel = "Locate this Icon Slightly ABOVE" & vbCrLf & _
                                        "a Flat Portion of a Horizontal Grid Line..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconLLeft Then cMainLabel = "Locate this Icon at the Lower Left" & vbCrLf & _
                                        "Corner of the Area You Want to Scan..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconURight Then cMainLabel = "Locate this Icon at the Upper Right" & vbCrLf & _
                                        "Corner of the Area You Want to Scan..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconBegin Then cMainLabel = "Locate this Icon Where You Want to Begin Digitizing..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconEnd Then
            ' Scan mode value 3 makes the end icon a reversal point rather than a stopping point,
            ' and the text says so.
            If iXYScanModeValue <> 3 Then cMainLabel = "Locate this Icon Where You Want to End Digitizing..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
            If iXYScanModeValue = 3 Then cMainLabel = "Locate this Icon Where You Want to Reverse Direction..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        End If
        ' All ten pause bars share one instruction.
        If pbSender Is IconPauseBar0 Or _
           pbSender Is IconPauseBar1 Or _
           pbSender Is IconPauseBar2 Or _
           pbSender Is IconPauseBar3 Or _
           pbSender Is IconPauseBar4 Or _
           pbSender Is IconPauseBar5 Or _
           pbSender Is IconPauseBar6 Or _
           pbSender Is IconPauseBar7 Or _
           pbSender Is IconPauseBar8 Or _
           pbSender Is IconPauseBar9 Then cMainLabel = "Locate this Icon on the Data Line" & vbCrLf & _
                                        "Where You Want to Pause the Digiting Process..." & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
        If pbSender Is IconDivider Then cMainLabel = "Locate this Divider Icon Where You" & vbCrLf & _
                                        "Want to Automatically Switch Line Follow Sides" & vbCrLf & _
                                        "(hold mouse + arrow keys for fine movement)"
    End Sub

    ''' <summary>
    ''' Picks the hot spot offset for the icon in pbSender. PBShowCrosshair5 subtracts such offsets
    ''' from the crosshair when placing icons, so the hot spot is the icon pixel that lands on the
    ''' target. If nothing matches, ptHotSpot keeps its previous value.
    ''' </summary>
    Private Sub PBAssignHotSpot()
        If pbSender Is IconColor Then ptHotSpot = ptHotSpotIconColor
        If pbSender Is IconData Then ptHotSpot = ptHotSpotIconData
        If pbSender Is IconGrid Then ptHotSpot = ptHotSpotIconGrid
        If pbSender Is IconXmin Then ptHotSpot = ptHotSpotIconXmin
        If pbSender Is IconXmax Then ptHotSpot = ptHotSpotIconXmax
        If pbSender Is IconYmin Then ptHotSpot = ptHotSpotIconYmin
        If pbSender Is IconYmax Then ptHotSpot = ptHotSpotIconYmax
        If pbSender Is IconOrigin Then ptHotSpot = ptHotSpotIconOrigin
        If pbSender Is IconRTheta1 Then ptHotSpot = ptHotSpotIconRTheta1
        If pbSender Is IconRTheta2 Then ptHotSpot = ptHotSpotIconRTheta2
        If pbSender Is IconULim Then ptHotSpot = ptHotSpotIconULim
        If pbSender Is IconLLim Then ptHotSpot = ptHotSpotIconLLim
        If pbSender Is IconFlat Then ptHotSpot = ptHotSpotIconFlat
        If pbSender Is IconFlatGrid Then ptHotSpot = ptHotSpotIconFlatGrid
        If pbSender Is IconLLeft Then ptHotSpot = ptHotSpotIconLLeft
        If pbSender Is IconURight Then ptHotSpot = ptHotSpotIconURight
        If pbSender Is IconBegin Then ptHotSpot = ptHotSpotIconBegin
        If pbSender Is IconEnd Then ptHotSpot = ptHotSpotIconEnd
        ' The ten pause bars share one hot spot.
        If pbSender Is IconPauseBar0 Or _
           pbSender Is IconPauseBar1 Or _
           pbSender Is IconPauseBar2 Or _
           pbSender Is IconPauseBar3 Or _
           pbSender Is IconPauseBar4 Or _
           pbSender Is IconPauseBar5 Or _
           pbSender Is IconPauseBar6 Or _
           pbSender Is IconPauseBar7 Or _
           pbSender Is IconPauseBar8 Or _
           pbSender Is IconPauseBar9 Then ptHotSpot = ptHotSpotIconPauseBar
        If pbSender Is IconDivider Then ptHotSpot = ptHotSpotIconDivider
    End Sub

    ''' <summary>
    ''' Pause bars have no row entry here, so for them, and for any unmatched sender, iGridRow keeps
    ''' whatever value it already had.
    ''' </summary>
    Private Sub PBAssignGridRow()
        If pbSender Is IconColor Then iGridRow = iIconColorRow
        If pbSender Is IconData Then iGridRow = iIconDataRow
        If pbSender Is IconGrid Then iGridRow = iIconGridRow
        If pbSender Is IconXmin Then iGridRow = iIconXminRow
        If pbSender Is IconXmax Then iGridRow = iIconXmaxRow
        If pbSender Is IconYmin Then iGridRow = iIconYminRow
        If pbSender Is IconYmax Then iGridRow = iIconYmaxRow
        If pbSender Is IconOrigin Then iGridRow = iIconOriginRow
        If pbSender Is IconRTheta1 Then iGridRow = iIconRTheta1Row
        If pbSender Is IconRTheta2 Then iGridRow = iIconRTheta2Row
        If pbSender Is IconULim Then iGridRow = iIconULimRow
        If pbSender Is IconLLim Then iGridRow = iIconLLimRow
        If pbSender Is IconFlat Then iGridRow = iIconFlatRow
        If pbSender Is IconFlatGrid Then iGridRow = iIconFlatGridRow
        If pbSender Is IconLLeft Then iGridRow = iIconLLeftRow
        If pbSender Is IconURight Then iGridRow = iIconURightRow
        If pbSender Is IconBegin Then iGridRow = iIconBeginRow
        If pbSender Is IconEnd Then iGridRow = iIconEndRow
        If pbSender Is IconDivider Then iGridRow = iIconDividerRow
    End Sub

    ''' <summary>
    ''' Moves the crosshair lines to image pixel imVX, imVY. In a manual search mode it also places
    ''' the search box. It then reports the pixel's coordinates and color in the message labels.
    ''' </summary>
    Private Sub PBShowCrosshair()
        On Error GoTo PBShowCrosshair_Error

        Dim dColorString As String = ""
        Dim iWidthAdjustedXY, iHeightAdjustedXY As Integer

        ' With iShowLoop at 1, the second set of "Show" lines that PBShowCrosshair2 displays is
        ' hidden here.
        If iShowLoop = 1 Then
            LinepbXYPBVertShow.Visible = False
            LinepbXYPBHorizShow.Visible = False
        End If

        If iPanelWidth = iImageWidth Then
            iCrosshairX = imVX + iShiftPixelX
        Else
            ' Int truncates before the shift is added. Example: image 800 wide, panel 400, imVX
            ' 301 gives Int(150.5) = 150.
            iCrosshairX = CInt(Int(imVX / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = imVY + iShiftPixelY
        Else
            iCrosshairY = CInt(Int(imVY / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        LinepbXYPBHoriz.Location = New Point(iCrosshairX - 10, iCrosshairY)
        LinepbXYPBVert.Location = New Point(iCrosshairX, iCrosshairY - 10)

        ' This applies only to scan mode types 4 or 5 with manual method 3 while the search shape
        ' is visible. While pbSender is set the shape is parked far off-screen at x = -10000;
        ' otherwise it follows the crosshair.
        If (iXYScanModeType = 4 Or iXYScanModeType = 5) And (iXYManualMethod = 3) And ShapeSymbolSearch.Visible = True Then
            If pbSender IsNot Nothing Then
                ShapeSymbolSearch.Location = New Point(-10000, 0)
            End If
            If pbSender Is Nothing Then
                If iPanelWidth = iImageWidth Then
                    iWidthAdjustedXY = iXYManualSearchSize
                Else
                    ' CInt rounds here, unlike the Int truncation used for the crosshair itself.
                    ' Example: search size 10, image 800, panel 400 gives 5.
                    iWidthAdjustedXY = CInt(iXYManualSearchSize / iImageWidth * iPanelWidth)
                End If

                If iPanelHeight = iImageHeight Then
                    iHeightAdjustedXY = iXYManualSearchSize
                Else
                    iHeightAdjustedXY = CInt(iXYManualSearchSize / iImageHeight * iPanelHeight)
                End If

                ' The shape's top-left corner goes one scaled search size up and left of the
                ' crosshair.
                ShapeSymbolSearch.Location = New Point(iCrosshairX - iWidthAdjustedXY, iCrosshairY - iHeightAdjustedXY)

                ' Child index 0 is the front of the z-order, so BringToFront is called only when
                ' the control is not already there.
                If ShapeSymbolSearch.Parent.Controls.GetChildIndex(ShapeSymbolSearch) <> 0 Then
                    ShapeSymbolSearch.BringToFront()
                End If
            End If
        End If

        ' The lines are raised only while no icon has the mouse down, and only when neither line
        ' is already at index 0.
        If bIconMouseDown = False And LinepbXYPBHoriz.Parent.Controls.GetChildIndex(LinepbXYPBHoriz) <> 0 And LinepbXYPBVert.Parent.Controls.GetChildIndex(LinepbXYPBVert) <> 0 Then
            LinepbXYPBHoriz.BringToFront()
            LinepbXYPBVert.BringToFront()
        End If

        '*** verbose crosshair updates (on mouse down or copy/search) ***
        If imVX >= 0 And imVX <= iImageWidth - 1 And imVY >= 0 And imVY <= iImageHeight - 1 Then
            ' The y value is flipped so it counts up from the bottom row. Example: in a 600-high
            ' image, imVY 0 is reported as 599.
            dColorString = "(" & Trim(imVX) & "," & Trim(iImageHeight - (imVY + 1)) & ")  |  "
            ' Called before iRGB4–iRGB6 and sGPA are read below.
            IMGetPixel()

            '*** verbose crosshair updates (on mouse down or copy/search) ***
            If iXYColorType = 1 Then
                If iRGB4 = 0 Then
                    LabelXYCrosshairCoor.Text = dColorString & "Black"
                Else
                    LabelXYCrosshairCoor.Text = dColorString & "White"
                End If
            End If

            If iXYColorType = 2 Then
                LabelXYCrosshairCoor.Text = dColorString & Trim(sGPA)
            End If

            ' Types 3 and 4 both report the three channel values as "r,g,b".
            If iXYColorType = 3 Or iXYColorType = 4 Then
                LabelXYCrosshairCoor.Text = dColorString & Trim(iRGB4) & "," & Trim(iRGB5) & "," & Trim(iRGB6)
            End If

            ' The swatch sits just right of the coordinate label, overlapping it by 4 pixels and
            ' raised by 8.
            LabelXYCrosshairColor.Location = New Point(LabelXYCrosshairCoor.Left + LabelXYCrosshairCoor.Width - 4, LabelXYCrosshairCoor.Top - 8)
            If iXYColorType <> 2 Then
                LabelXYCrosshairColor.ForeColor = Color.FromArgb(iRGB4, iRGB5, iRGB6)
            Else
                ' The gray swatch uses 255 - sGPA on all channels. Example: sGPA 55 gives
                ' RGB(200,200,200). Color.FromArgb throws on values outside 0–255, and that error
                ' reaches the handler.
                LabelXYCrosshairColor.ForeColor = Color.FromArgb(CInt(CSng(255 - sGPA)), CInt(CSng(255 - sGPA)), CInt(CSng(255 - sGPA)))
            End If

        Else
            LabelXYCrosshairCoor.Text = ""
            LabelXYCrosshairColor.ForeColor = PanelXYMessageMain.BackColor
        End If
        '*** verbose crosshair updates (on mouse down or copy/search) ***

        Exit Sub

PBShowCrosshair_Error:
        cLocation = "formXY: PBShowCrosshair"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Maps iXATemp, iYATemp the same way, but raises the lines regardless of bIconMouseDown.
    ''' </summary>
    Private Sub PBShowCrosshair2()
        On Error GoTo PBShowCrosshair2_Error

        If iPanelWidth = iImageWidth Then
            iCrosshairX = iXATemp + iShiftPixelX
        Else
            iCrosshairX = CInt(Int(iXATemp / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = iYATemp + iShiftPixelY
        Else
            iCrosshairY = CInt(Int(iYATemp / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        LinepbXYPBHoriz.Location = New Point(iCrosshairX - 10, iCrosshairY)
        LinepbXYPBVert.Location = New Point(iCrosshairX, iCrosshairY - 10)

        If LinepbXYPBHoriz.Parent.Controls.GetChildIndex(LinepbXYPBHoriz) <> 0 And LinepbXYPBVert.Parent.Controls.GetChildIndex(LinepbXYPBVert) <> 0 Then
            LinepbXYPBHoriz.BringToFront()
            LinepbXYPBVert.BringToFront()
        End If

        ' With iShowLoop at 1, the Show lines are displayed one pixel up and left of the main
        ' lines. The other crosshair routines hide them again.
        If iShowLoop = 1 Then
            LinepbXYPBVertShow.Visible = True
            LinepbXYPBHorizShow.Visible = True
            LinepbXYPBHorizShow.Location = New Point(iCrosshairX - 10, iCrosshairY - 1)
            LinepbXYPBVertShow.Location = New Point(iCrosshairX - 1, iCrosshairY - 10)
            If LinepbXYPBHorizShow.Parent.Controls.GetChildIndex(LinepbXYPBHorizShow) <> 0 And LinepbXYPBVertShow.Parent.Controls.GetChildIndex(LinepbXYPBVertShow) <> 0 Then
                LinepbXYPBHorizShow.BringToFront()
                LinepbXYPBVertShow.BringToFront()
            End If
        End If

        Exit Sub

PBShowCrosshair2_Error:
        cLocation = "formXY: PBShowCrosshair2"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' The target is the sum iXA + iTXA (and iYA + iTYA). The sum is scaled as a whole, so
    ''' truncation happens once rather than per term.
    ''' </summary>
    Private Sub PBShowCrosshair3()
        On Error GoTo PBShowCrosshair3_Error

        If iShowLoop = 1 Then
            LinepbXYPBVertShow.Visible = False
            LinepbXYPBHorizShow.Visible = False
        End If

        If iPanelWidth = iImageWidth Then
            iCrosshairX = iXA + iTXA + iShiftPixelX
        Else
            iCrosshairX = CInt(Int((iXA + iTXA) / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If
        If iPanelHeight = iImageHeight Then
            iCrosshairY = iYA + iTYA + iShiftPixelY
        Else
            iCrosshairY = CInt(Int((iYA + iTYA) / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        LinepbXYPBHoriz.Location = New Point(iCrosshairX - 10, iCrosshairY)
        LinepbXYPBVert.Location = New Point(iCrosshairX, iCrosshairY - 10)
        If LinepbXYPBHoriz.Parent.Controls.GetChildIndex(LinepbXYPBHoriz) <> 0 And LinepbXYPBVert.Parent.Controls.GetChildIndex(LinepbXYPBVert) <> 0 Then
            LinepbXYPBHoriz.BringToFront()
            LinepbXYPBVert.BringToFront()
        End If

        Exit Sub

PBShowCrosshair3_Error:
        cLocation = "formXY: PBShowCrosshair3"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Uses the same mapping as PBShowCrosshair but moves no lines. PBDrawPoint paints at the
    ''' computed position instead.
    ''' </summary>
    Private Sub PBShowCrosshair4()
        On Error GoTo PBShowCrosshair4_Error

        If iShowLoop = 1 Then
            LinepbXYPBVertShow.Visible = False
            LinepbXYPBHorizShow.Visible = False
        End If

        If iPanelWidth = iImageWidth Then
            iCrosshairX = imVX + iShiftPixelX
        Else
            iCrosshairX = CInt(Int(imVX / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = imVY + iShiftPixelY
        Else
            iCrosshairY = CInt(Int(imVY / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If

        PBDrawPoint()

        Exit Sub

PBShowCrosshair4_Error:
        cLocation = "formXY: PBShowCrosshair4"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Places the lower and upper limit icons a window of iXYDashedVertWindow below and above row
    ''' iTemp2, at column iTemp1.
    ''' </summary>
    Private Sub PBShowCrosshair5()
        On Error GoTo PBShowCrosshair5_Error

        If iShowLoop = 1 Then
            LinepbXYPBVertShow.Visible = False
            LinepbXYPBHorizShow.Visible = False
        End If

        ' Screen y grows downward, so the lower limit gets the larger value. Example: iTemp2 200
        ' with window 15 gives LLim 215 and ULim 185.
        iYPosLLim = iTemp2 + iXYDashedVertWindow
        iYPosULim = iTemp2 - iXYDashedVertWindow
        iYPosLLimDashed = iYPosLLim
        iYPosULimDashed = iYPosULim

        If iPanelWidth = iImageWidth Then
            iCrosshairX = iTemp1 + iShiftPixelX
        Else
            iCrosshairX = CInt(Int(iTemp1 / iImageWidth * iPanelWidth)) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = iYPosLLimDashed + iShiftPixelY
        Else
            iCrosshairY = CInt(Int(iYPosLLimDashed / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If
        ' Subtracting the hot spot puts the icon's marked pixel exactly on the target point.
        IconLLim.Location = New Point(iCrosshairX - ptHotSpotIconLLim.X, iCrosshairY - ptHotSpotIconLLim.Y)

        If iPanelHeight = iImageHeight Then
            iCrosshairY = iYPosULimDashed + iShiftPixelY
        Else
            iCrosshairY = CInt(Int(iYPosULimDashed / iImageHeight * iPanelHeight)) + iShiftPixelY
        End If
        IconULim.Location = New Point(iCrosshairX - ptHotSpotIconULim.X, iCrosshairY - ptHotSpotIconULim.Y)

        ' An icon is made visible and raised only if it was hidden; an icon already showing is
        ' simply moved.
        If IconLLim.Visible = False Then
            IconLLim.Visible = True
            If IconLLim.Parent.Controls.GetChildIndex(IconLLim) <> 0 Then
                IconLLim.BringToFront()
            End If
        End If

        If IconULim.Visible = False Then
            IconULim.Visible = True
            If IconULim.Parent.Controls.GetChildIndex(IconULim) <> 0 Then
                IconULim.BringToFront()
            End If
        End If

        Exit Sub

PBShowCrosshair5_Error:
        cLocation = "formXY: PBShowCrosshair5"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Paints a point at iCrosshairX, iCrosshairY on both gphDirect and gphPersist, so the visible
    ''' and persistent surfaces match. A size of 1 gives a one-pixel square. A larger size gives a
    ''' circle whose corner is pulled back by iXYPenShift. Zero or a negative size paints nothing.
    ''' </summary>
    Private Sub PBDrawPoint()
        On Error GoTo PBDrawPoint_Error

        If iXYPointSize = 1 Then
            gphDirect.FillRectangle(xyBrush, iCrosshairX, iCrosshairY, iXYPointSize, iXYPointSize)
            gphPersist.FillRectangle(xyBrush, iCrosshairX, iCrosshairY, iXYPointSize, iXYPointSize)
        End If

        If iXYPointSize > 1 Then
            gphDirect.FillEllipse(xyBrush, iCrosshairX - iXYPenShift, iCrosshairY - iXYPenShift, iXYPointSize, iXYPointSize)
            gphPersist.FillEllipse(xyBrush, iCrosshairX - iXYPenShift, iCrosshairY - iXYPenShift, iXYPointSize, iXYPointSize)
        End If

        ' Passes the same point and shift on to PBSetupIconRefresh after painting.
        PBSetupIconRefresh(iCrosshairX, iCrosshairY, iXYPenShift)

        Exit Sub

PBDrawPoint_Error:
        cLocation = "formXY: PBDrawPoint"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Same painting as PBDrawPoint, but at iDrawPointX1, iDrawPointY1, and without calling
    ''' PBSetupIconRefresh.
    ''' </summary>
    Private Sub PBDrawPoint2()
        On Error GoTo PBDrawPoint2_Error

        If iXYPointSize = 1 Then
            gphDirect.FillRectangle(xyBrush, iDrawPointX1, iDrawPointY1, iXYPointSize, iXYPointSize)
            gphPersist.FillRectangle(xyBrush, iDrawPointX1, iDrawPointY1, iXYPointSize, iXYPointSize)
        End If

        If iXYPointSize > 1 Then
            gphDirect.FillEllipse(xyBrush, iDrawPointX1 - iXYPenShift, iDrawPointY1 - iXYPenShift, iXYPointSize, iXYPointSize)
            gphPersist.FillEllipse(xyBrush, iDrawPointX1 - iXYPenShift, iDrawPointY1 - iXYPenShift, iXYPointSize, iXYPointSize)
        End If

        Exit Sub

PBDrawPoint2_Error:
        cLocation = "formXY: PBDrawPoint2"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Draws a vertical bar with xyPen from iDrawPointY1 to iDrawPointY2 at column iDrawPointX1, on
    ''' both surfaces.
    ''' </summary>
    Private Sub PBDrawPoint2Bar()
        On Error GoTo PBDrawPoint2Bar_Error

        gphDirect.DrawLine(xyPen, iDrawPointX1, iDrawPointY1, iDrawPointX1, iDrawPointY2)
        gphPersist.DrawLine(xyPen, iDrawPointX1, iDrawPointY1, iDrawPointX1, iDrawPointY2)

        Exit Sub

PBDrawPoint2Bar_Error:
        cLocation = "formXY: PBDrawPoint2Bar"
        GeneralErrorHandler()

    End Sub

End Class
