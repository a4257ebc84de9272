' Keeps formXY's setup icons in step with the loaded image and the display panel. A single routine
' first range-checks every stored marker position in image pixels, zeroing any pair that falls off
' the image and warning once. It then places each icon control by scaling into panel pixels either
' the marker or, when the marker is (0, 0), the icon's own default point. It reads and writes
' form-level state throughout: the marker fields, the image and panel sizes, the pixel shift, each
' icon's hot spot, objIgnore and the gphPersist drawing surface. Each icon's location must be set
' before its copy is painted into gphPersist, and PictureBoxXYMain is refreshed only after every
' icon is placed, before the prompt label is updated.
Partial Public Class formXY
    Inherits Form

#Region "           ***** Icon Routines *****"

    ''' <summary>
    ''' Validates every setup marker against the current image, then places, paints and shows each
    ''' icon on the display panel, and finally updates the prompt. The validation pass runs first so
    ''' that drawing only ever sees in-range or reset positions.
    ''' </summary>
    Private Sub PBDrawIcons()
        ' Any runtime error jumps to ErrorHandler. The icons not yet reached keep their old
        ' location and visibility, PictureBoxXYMain is not refreshed, and objIgnore is not
        ' cleared.
        On Error GoTo ErrorHandler

        ' The method does nothing until iFormXYShown is nonzero. That includes the range check, so
        ' out-of-range positions are neither reset nor reported before then.
        If iFormXYShown = 0 Then Return

        ' iError is local, so each call starts clear. A marker reset in one call becomes (0, 0),
        ' and that pair passes the check on later calls as long as both image dimensions are at
        ' least 1. The warning therefore does not repeat for it and appears again only when some
        ' marker is found out of range anew, for example after a smaller image is loaded.
        Dim iError As Integer

        ' iError works as a flag. Every failing marker sets it to 1, so the message box below
        ' appears at most once per call, however many markers were reset.
        iError = 0

        ' The valid range is 0 to iImageWidth - 1 and 0 to iImageHeight - 1 in image pixels. A
        ' marker sitting exactly on x = iImageWidth is already out. If iImageWidth or iImageHeight
        ' is 0, every marker fails this test and is reset. Both coordinates of a failing marker
        ' are set to 0, even when only one was out of range.
        If (iXPosColor > iImageWidth - 1 Or iYPosColor > iImageHeight - 1) _
        Or iXPosColor < 0 Or iYPosColor < 0 Then
            ' Worked case: with an 800 by 600 image the limits are 799 and 599. A Color marker at
            ' (120, 600) fails on Y alone and becomes (0, 0), while a marker at (799, 599), on the
            ' very last pixel, passes untouched.
            iXPosColor = 0
            iYPosColor = 0
            iError = 1
        End If
        ' Each marker pair is tested and reset independently. A failing Color marker leaves the
        ' ColorGrid pair untouched, and the reverse holds too, so one bad pair never clears a
        ' neighbour.
        If (iXPosColorGrid > iImageWidth - 1 Or iYPosColorGrid > iImageHeight - 1) _
        Or iXPosColorGrid < 0 Or iYPosColorGrid < 0 Then
            iXPosColorGrid = 0
            iYPosColorGrid = 0
            iError = 1
        End If
        ' A pair zeroed here reaches the drawing pass as (0, 0), which is the unplaced case there.
        ' A reset Xmin marker therefore makes IconXmin fall back to its scaled ptIconXmin point,
        ' not to the image's top-left corner, provided ptIconXmin is not ptInvisible.
        If (iXPosXmin > iImageWidth - 1 Or iYPosXmin > iImageHeight - 1) _
        Or iXPosXmin < 0 Or iYPosXmin < 0 Then
            iXPosXmin = 0
            iYPosXmin = 0
            iError = 1
        End If
        ' Xmax is checked against the same image limits as Xmin. Nothing here compares Xmin with
        ' Xmax, so their relative order is neither required nor changed by this pass.
        If (iXPosXmax > iImageWidth - 1 Or iYPosXmax > iImageHeight - 1) _
        Or iXPosXmax < 0 Or iYPosXmax < 0 Then
            iXPosXmax = 0
            iYPosXmax = 0
            iError = 1
        End If
        ' Ymin and Ymax are handled the same way as the X pair: each is bounded by the image on
        ' its own, with no test of one against the other.
        If (iXPosYmin > iImageWidth - 1 Or iYPosYmin > iImageHeight - 1) _
        Or iXPosYmin < 0 Or iYPosYmin < 0 Then
            iXPosYmin = 0
            iYPosYmin = 0
            iError = 1
        End If
        If (iXPosYmax > iImageWidth - 1 Or iYPosYmax > iImageHeight - 1) _
        Or iXPosYmax < 0 Or iYPosYmax < 0 Then
            iXPosYmax = 0
            iYPosYmax = 0
            iError = 1
        End If
        ' Zeroing happens before any scaling, so every test compares raw image pixels. The outcome
        ' does not depend on iPanelWidth, iPanelHeight or the pixel shift.
        If (iXPosOrigin > iImageWidth - 1 Or iYPosOrigin > iImageHeight - 1) _
        Or iXPosOrigin < 0 Or iYPosOrigin < 0 Then
            iXPosOrigin = 0
            iYPosOrigin = 0
            iError = 1
        End If
        ' RTheta1 and RTheta2 are validated separately. One can be reset while the other keeps a
        ' valid position, and each then follows its own placed or unplaced branch when drawn.
        If (iXPosRTheta1 > iImageWidth - 1 Or iYPosRTheta1 > iImageHeight - 1) _
        Or iXPosRTheta1 < 0 Or iYPosRTheta1 < 0 Then
            iXPosRTheta1 = 0
            iYPosRTheta1 = 0
            iError = 1
        End If
        If (iXPosRTheta2 > iImageWidth - 1 Or iYPosRTheta2 > iImageHeight - 1) _
        Or iXPosRTheta2 < 0 Or iYPosRTheta2 < 0 Then
            iXPosRTheta2 = 0
            iYPosRTheta2 = 0
            iError = 1
        End If
        ' A Y of -1 exempts ULim from the range check. Its X is then left untouched, whatever its
        ' value. Any other negative Y still fails and is reset.
        If iYPosULim <> -1 Then
            ' Once ULim is reset here its Y becomes 0, not -1. The exemption then no longer
            ' applies on later calls unless the Y is set to -1 again.
            If (iXPosULim > iImageWidth - 1 Or iYPosULim > iImageHeight - 1) _
            Or iXPosULim < 0 Or iYPosULim < 0 Then
                iXPosULim = 0
                iYPosULim = 0
                iError = 1
            End If
        End If
        ' LLim gets no exemption like ULim. A Y of -1 fails the below-zero test, and the pair is
        ' reset to (0, 0) and counted in the warning.
        If (iXPosLLim > iImageWidth - 1 Or iYPosLLim > iImageHeight - 1) _
        Or iXPosLLim < 0 Or iYPosLLim < 0 Then
            iXPosLLim = 0
            iYPosLLim = 0
            iError = 1
        End If
        ' Flat and FlatGrid each keep their own marker pair and are reset independently. FlatGrid
        ' does not borrow Flat's marker when drawn.
        If (iXPosFlat > iImageWidth - 1 Or iYPosFlat > iImageHeight - 1) _
        Or iXPosFlat < 0 Or iYPosFlat < 0 Then
            iXPosFlat = 0
            iYPosFlat = 0
            iError = 1
        End If
        If (iXPosFlatGrid > iImageWidth - 1 Or iYPosFlatGrid > iImageHeight - 1) _
        Or iXPosFlatGrid < 0 Or iYPosFlatGrid < 0 Then
            iXPosFlatGrid = 0
            iYPosFlatGrid = 0
            iError = 1
        End If
        ' LLeft and URight are bounded by the image individually. The check does not require LLeft
        ' to lie to the left of or below URight.
        If (iXPosLLeft > iImageWidth - 1 Or iYPosLLeft > iImageHeight - 1) _
        Or iXPosLLeft < 0 Or iYPosLLeft < 0 Then
            iXPosLLeft = 0
            iYPosLLeft = 0
            iError = 1
        End If
        If (iXPosURight > iImageWidth - 1 Or iYPosURight > iImageHeight - 1) _
        Or iXPosURight < 0 Or iYPosURight < 0 Then
            iXPosURight = 0
            iYPosURight = 0
            iError = 1
        End If
        ' Begin and End are checked like every other single marker. Nothing compares them, so
        ' Begin may sit after End in either direction without being reset.
        If (iXPosBegin > iImageWidth - 1 Or iYPosBegin > iImageHeight - 1) _
        Or iXPosBegin < 0 Or iYPosBegin < 0 Then
            iXPosBegin = 0
            iYPosBegin = 0
            iError = 1
        End If
        If (iXPosEnd > iImageWidth - 1 Or iYPosEnd > iImageHeight - 1) _
        Or iXPosEnd < 0 Or iYPosEnd < 0 Then
            iXPosEnd = 0
            iYPosEnd = 0
            iError = 1
        End If
        ' Checks all ten pause-bar slots, so iXPosPauseBar and iYPosPauseBar must hold at least
        ' indices 0 to 9. Each slot is reset on its own; a bad slot does not clear the others.
        For i As Integer = 0 To 9
            ' An index past the end of either array raises an error that jumps to ErrorHandler
            ' before the warning. Markers and slots already reset stay reset, but no message is
            ' shown and no icon is drawn in that call.
            If (iXPosPauseBar(i) > iImageWidth - 1 Or iYPosPauseBar(i) > iImageHeight - 1) _
            Or iXPosPauseBar(i) < 0 Or iYPosPauseBar(i) < 0 Then
                iXPosPauseBar(i) = 0
                iYPosPauseBar(i) = 0
                iError = 1
            End If
        Next
        If (iXPosDivider > iImageWidth - 1 Or iYPosDivider > iImageHeight - 1) _
        Or iXPosDivider < 0 Or iYPosDivider < 0 Then
            ' Divider is tested after the pause-bar loop. An index error inside the loop therefore
            ' leaves Divider unchecked for that call.
            iXPosDivider = 0
            iYPosDivider = 0
            iError = 1
        End If
        ' The dialog is modal, so drawing waits until the user closes it. The reset values are
        ' already in place by then.
        If iError = 1 Then
            ' The message names no marker. Which icons were reset shows only through their new
            ' positions once drawing follows.
            MessageBox.Show("One or more Setup Icon positions are located " _
                & "beyond the limits of the current image." _
                & vbCrLf & vbCrLf & "These Setup Icon positions will be set to zero." _
                , "Icon Positions", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' iXPos and iYPos are the icon's own point (ptIcon...) scaled to the panel. iXPosPB and
        ' iYPosPB are the marker's image position scaled to the panel. Each block below picks one
        ' of the two pairs.
        Dim iXPos, iYPos, iXPosPB, iYPosPB As Integer
        ' An icon whose point equals ptInvisible is skipped entirely. It is not moved, painted or
        ' made visible. It also keeps whatever Visible state it had, because nothing here sets it
        ' to False.
        If ptIconColor <> ptInvisible Then
            ' When the panel width equals the image width, the value is copied directly. This
            ' keeps an unscaled panel out of the floating-point divide and floor, so a position
            ' cannot drift by a pixel from round-off.
            If iPanelWidth = iImageWidth Then
                ' Copying is exact because both sides already use the same pixel units. For an
                ' 800-wide image in an 800-wide panel, a ptIconColor.X of 412 stays 412.
                iXPos = ptIconColor.X
            Else
                ' Scales image pixels to panel pixels with a floating divide followed by Int,
                ' which floors toward negative infinity. For example, with an image 2000 wide and
                ' a panel 500 wide, X = 1234 gives 1234 / 2000 * 500 = 308.5, and Int gives 308.
                ' The ptIcon points are not range-checked above, so a negative one floors away
                ' from zero.
                iXPos = Int(ptIconColor.X / iImageWidth * iPanelWidth)
            End If
            ' This repeats the width test made just above. Neither iPanelWidth nor iImageWidth
            ' changes between the two, so both Ifs take the same branch, and the same holds for
            ' the paired height tests in every block.
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosColor
            Else
                ' With a 2000-wide image and a 500-wide panel, the largest valid marker X of 1999
                ' gives 1999 / 2000 * 500 = 499.75, floored to 499, inside the panel. If
                ' iImageWidth is 0 while iPanelWidth is not, the division yields a non-finite
                ' Double. Its conversion to Integer then raises an error that jumps to
                ' ErrorHandler.
                iXPosPB = Int(iXPosColor / iImageWidth * iPanelWidth)
            End If
            ' Width and height are tested separately. A panel that matches the image in width only
            ' still copies X exactly and scales Y, and the reverse case copies Y and scales X.
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconColor.Y
            Else
                iYPos = Int(ptIconColor.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosColor
            Else
                ' With a 1024-high image in a 512-high panel, marker Y = 1000 gives 1000 / 1024 *
                ' 512 = 500 exactly. Y = 1001 gives 500.5, floored to 500, so neighbouring image
                ' rows can share one panel row when the panel is smaller than the image.
                iYPosPB = Int(iYPosColor / iImageHeight * iPanelHeight)
            End If
            ' A marker at (0, 0) counts as unplaced. That covers markers reset above and a marker
            ' genuinely placed on the image's top-left pixel. In that case the icon is shown at
            ' its own scaled ptIcon point rather than at the marker.
            If iXPosColor = 0 And iYPosColor = 0 Then
                ' Location is the control's top-left corner. Subtracting the hot spot puts the
                ' icon's hot-spot pixel on the target point, and iShiftPixelX and iShiftPixelY
                ' offset it from the panel origin. For example, a target of 308, a shift of 10 and
                ' a hot spot of 8 give Left = 310.
                IconColor.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconColor.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconColor.Y)
            Else
                ' With iShiftPixelX and iShiftPixelY at 0 and a hot spot of (4, 4), a marker
                ' scaled to (499, 250) gives Location (495, 246). That puts the icon's hot-spot
                ' pixel exactly on the marker's panel position.
                IconColor.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconColor.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconColor.Y)
            End If
            ' The control equal to objIgnore is still positioned and shown but is not painted into
            ' gphPersist. Every other icon is painted at its new Left, Top, Width and Height,
            ' which must therefore be set before this call.
            If objIgnore IsNot IconColor Then _
            gphPersist.DrawImage(IconColor.Image, IconColor.Left, IconColor.Top, IconColor.Width, IconColor.Height)
            ' Visibility is set only after painting, and only inside the ptInvisible test.
            IconColor.Visible = True
        End If
        ' IconData has no marker of its own in this routine. Both its branch test and its scaled
        ' marker position come from iXPosColor and iYPosColor. It sits on the Color marker when
        ' that is placed and falls back to its own scaled ptIconData point only while the Color
        ' marker is (0, 0).
        If ptIconData <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconData.X
            Else
                iXPos = Int(ptIconData.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosColor
            Else
                iXPosPB = Int(iXPosColor / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconData.Y
            Else
                iYPos = Int(ptIconData.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosColor
            Else
                iYPosPB = Int(iYPosColor / iImageHeight * iPanelHeight)
            End If
            If iXPosColor = 0 And iYPosColor = 0 Then
                IconData.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconData.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconData.Y)
            Else
                IconData.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconData.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconData.Y)
            End If
            ' IconData is painted after IconColor, so where the two overlap in gphPersist IconData
            ' is drawn over it. The same later-wins order runs through the whole sequence, ending
            ' with IconDivider.
            If objIgnore IsNot IconData Then _
            gphPersist.DrawImage(IconData.Image, IconData.Left, IconData.Top, IconData.Width, IconData.Height)
            IconData.Visible = True
        End If


        ' IconGrid takes its marker position from iXPosColorGrid and iYPosColorGrid, the same pair
        ' that the ColorGrid range check resets.
        If ptIconGrid <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconGrid.X
            Else
                iXPos = Int(ptIconGrid.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosColorGrid
            Else
                iXPosPB = Int(iXPosColorGrid / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconGrid.Y
            Else
                iYPos = Int(ptIconGrid.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosColorGrid
            Else
                iYPosPB = Int(iYPosColorGrid / iImageHeight * iPanelHeight)
            End If
            If iXPosColorGrid = 0 And iYPosColorGrid = 0 Then
                IconGrid.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconGrid.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconGrid.Y)
            Else
                IconGrid.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconGrid.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconGrid.Y)
            End If
            If objIgnore IsNot IconGrid Then _
            gphPersist.DrawImage(IconGrid.Image, IconGrid.Left, IconGrid.Top, IconGrid.Width, IconGrid.Height)
            IconGrid.Visible = True
        End If

        ' All four locals are reassigned in every block before they are read. Values left over
        ' from the previous icon never reach this one, so blocks can be reordered without carrying
        ' stale positions, apart from the pause-bar slot-to-control pairing.
        If ptIconXmin <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconXmin.X
            Else
                iXPos = Int(ptIconXmin.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosXmin
            Else
                iXPosPB = Int(iXPosXmin / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconXmin.Y
            Else
                iYPos = Int(ptIconXmin.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosXmin
            Else
                iYPosPB = Int(iYPosXmin / iImageHeight * iPanelHeight)
            End If
            ' The unplaced test uses the raw image values, not the scaled ones. With a 2000-wide
            ' image and a 500-wide panel, a marker at (1, 1) scales to (0, 0) because 1 / 2000 *
            ' 500 = 0.25. It still counts as placed and takes the marker branch, ending at the
            ' same panel point that a (0, 0) marker would scale to.
            If iXPosXmin = 0 And iYPosXmin = 0 Then
                IconXmin.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconXmin.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconXmin.Y)
            Else
                IconXmin.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconXmin.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconXmin.Y)
            End If
            If objIgnore IsNot IconXmin Then _
            gphPersist.DrawImage(IconXmin.Image, IconXmin.Left, IconXmin.Top, IconXmin.Width, IconXmin.Height)
            IconXmin.Visible = True
        End If
        If ptIconXmax <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconXmax.X
            Else
                iXPos = Int(ptIconXmax.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosXmax
            Else
                iXPosPB = Int(iXPosXmax / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconXmax.Y
            Else
                iYPos = Int(ptIconXmax.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosXmax
            Else
                iYPosPB = Int(iYPosXmax / iImageHeight * iPanelHeight)
            End If
            If iXPosXmax = 0 And iYPosXmax = 0 Then
                IconXmax.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconXmax.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconXmax.Y)
            Else
                IconXmax.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconXmax.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconXmax.Y)
            End If
            If objIgnore IsNot IconXmax Then _
            gphPersist.DrawImage(IconXmax.Image, IconXmax.Left, IconXmax.Top, IconXmax.Width, IconXmax.Height)
            IconXmax.Visible = True
        End If
        ' Ymin and Ymax are laid out exactly like Xmin and Xmax, each with its own marker pair,
        ' default ptIcon point and hot spot. Nothing couples the four, so any subset can be on its
        ' markers while the rest fall back.
        If ptIconYmin <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconYmin.X
            Else
                iXPos = Int(ptIconYmin.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosYmin
            Else
                iXPosPB = Int(iXPosYmin / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconYmin.Y
            Else
                iYPos = Int(ptIconYmin.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosYmin
            Else
                iYPosPB = Int(iYPosYmin / iImageHeight * iPanelHeight)
            End If
            If iXPosYmin = 0 And iYPosYmin = 0 Then
                IconYmin.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconYmin.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconYmin.Y)
            Else
                IconYmin.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconYmin.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconYmin.Y)
            End If
            If objIgnore IsNot IconYmin Then _
            gphPersist.DrawImage(IconYmin.Image, IconYmin.Left, IconYmin.Top, IconYmin.Width, IconYmin.Height)
            IconYmin.Visible = True
        End If
        If ptIconYmax <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconYmax.X
            Else
                iXPos = Int(ptIconYmax.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosYmax
            Else
                iXPosPB = Int(iXPosYmax / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconYmax.Y
            Else
                iYPos = Int(ptIconYmax.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosYmax
            Else
                iYPosPB = Int(iYPosYmax / iImageHeight * iPanelHeight)
            End If
            If iXPosYmax = 0 And iYPosYmax = 0 Then
                IconYmax.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconYmax.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconYmax.Y)
            Else
                IconYmax.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconYmax.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconYmax.Y)
            End If
            If objIgnore IsNot IconYmax Then _
            gphPersist.DrawImage(IconYmax.Image, IconYmax.Left, IconYmax.Top, IconYmax.Width, IconYmax.Height)
            IconYmax.Visible = True
        End If

        If ptIconOrigin <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconOrigin.X
            Else
                iXPos = Int(ptIconOrigin.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosOrigin
            Else
                iXPosPB = Int(iXPosOrigin / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconOrigin.Y
            Else
                iYPos = Int(ptIconOrigin.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosOrigin
            Else
                iYPosPB = Int(iYPosOrigin / iImageHeight * iPanelHeight)
            End If
            If iXPosOrigin = 0 And iYPosOrigin = 0 Then
                IconOrigin.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconOrigin.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconOrigin.Y)
            Else
                IconOrigin.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconOrigin.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconOrigin.Y)
            End If
            If objIgnore IsNot IconOrigin Then _
            gphPersist.DrawImage(IconOrigin.Image, IconOrigin.Left, IconOrigin.Top, IconOrigin.Width, IconOrigin.Height)
            IconOrigin.Visible = True
        End If

        If ptIconRTheta1 <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconRTheta1.X
            Else
                iXPos = Int(ptIconRTheta1.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosRTheta1
            Else
                iXPosPB = Int(iXPosRTheta1 / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconRTheta1.Y
            Else
                iYPos = Int(ptIconRTheta1.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosRTheta1
            Else
                iYPosPB = Int(iYPosRTheta1 / iImageHeight * iPanelHeight)
            End If
            If iXPosRTheta1 = 0 And iYPosRTheta1 = 0 Then
                IconRTheta1.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconRTheta1.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconRTheta1.Y)
            Else
                IconRTheta1.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconRTheta1.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconRTheta1.Y)
            End If
            If objIgnore IsNot IconRTheta1 Then _
            gphPersist.DrawImage(IconRTheta1.Image, IconRTheta1.Left, IconRTheta1.Top, IconRTheta1.Width, IconRTheta1.Height)
            IconRTheta1.Visible = True
        End If

        If ptIconRTheta2 <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconRTheta2.X
            Else
                iXPos = Int(ptIconRTheta2.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosRTheta2
            Else
                iXPosPB = Int(iXPosRTheta2 / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconRTheta2.Y
            Else
                iYPos = Int(ptIconRTheta2.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosRTheta2
            Else
                iYPosPB = Int(iYPosRTheta2 / iImageHeight * iPanelHeight)
            End If
            If iXPosRTheta2 = 0 And iYPosRTheta2 = 0 Then
                IconRTheta2.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconRTheta2.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconRTheta2.Y)
            Else
                IconRTheta2.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconRTheta2.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconRTheta2.Y)
            End If
            If objIgnore IsNot IconRTheta2 Then _
            gphPersist.DrawImage(IconRTheta2.Image, IconRTheta2.Left, IconRTheta2.Top, IconRTheta2.Width, IconRTheta2.Height)
            IconRTheta2.Visible = True
        End If

        ' A ULim Y of -1 passes through scaling as a negative value. For example, with an image
        ' 1000 high and a panel 500 high, -1 / 1000 * 500 = -0.5, and Int gives -1. It is also not
        ' treated as unplaced, because only the pair (0, 0) is.
        If ptIconULim <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconULim.X
            Else
                iXPos = Int(ptIconULim.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosULim
            Else
                iXPosPB = Int(iXPosULim / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconULim.Y
            Else
                iYPos = Int(ptIconULim.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosULim
            Else
                iYPosPB = Int(iYPosULim / iImageHeight * iPanelHeight)
            End If
            If iXPosULim = 0 And iYPosULim = 0 Then
                IconULim.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconULim.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconULim.Y)
            Else
                ' With a ULim marker of (300, -1), equal panel and image heights, no Y shift and a
                ' hot spot Y of 8, Top becomes -1 - 8 = -9. The control then starts above the
                ' panel's top edge, and its painted copy is drawn at that same negative Top.
                IconULim.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconULim.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconULim.Y)
            End If
            If objIgnore IsNot IconULim Then _
            gphPersist.DrawImage(IconULim.Image, IconULim.Left, IconULim.Top, IconULim.Width, IconULim.Height)
            IconULim.Visible = True
        End If

        ' LLim has no special case in drawing either. Its (0, 0) test and its scaling match the
        ' ordinary blocks, which is consistent with its check above.
        If ptIconLLim <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconLLim.X
            Else
                iXPos = Int(ptIconLLim.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosLLim
            Else
                iXPosPB = Int(iXPosLLim / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconLLim.Y
            Else
                iYPos = Int(ptIconLLim.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosLLim
            Else
                iYPosPB = Int(iYPosLLim / iImageHeight * iPanelHeight)
            End If
            If iXPosLLim = 0 And iYPosLLim = 0 Then
                IconLLim.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconLLim.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconLLim.Y)
            Else
                IconLLim.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconLLim.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconLLim.Y)
            End If
            If objIgnore IsNot IconLLim Then _
            gphPersist.DrawImage(IconLLim.Image, IconLLim.Left, IconLLim.Top, IconLLim.Width, IconLLim.Height)
            IconLLim.Visible = True
        End If

        If ptIconFlat <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconFlat.X
            Else
                iXPos = Int(ptIconFlat.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosFlat
            Else
                iXPosPB = Int(iXPosFlat / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconFlat.Y
            Else
                iYPos = Int(ptIconFlat.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosFlat
            Else
                iYPosPB = Int(iYPosFlat / iImageHeight * iPanelHeight)
            End If
            If iXPosFlat = 0 And iYPosFlat = 0 Then
                IconFlat.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconFlat.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconFlat.Y)
            Else
                IconFlat.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconFlat.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconFlat.Y)
            End If
            If objIgnore IsNot IconFlat Then _
            gphPersist.DrawImage(IconFlat.Image, IconFlat.Left, IconFlat.Top, IconFlat.Width, IconFlat.Height)
            IconFlat.Visible = True
        End If

        ' FlatGrid scales and tests its own iXPosFlatGrid and iYPosFlatGrid. Unlike IconData with
        ' the Color marker, it is not tied to Flat's position.
        If ptIconFlatGrid <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconFlatGrid.X
            Else
                iXPos = Int(ptIconFlatGrid.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosFlatGrid
            Else
                iXPosPB = Int(iXPosFlatGrid / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconFlatGrid.Y
            Else
                iYPos = Int(ptIconFlatGrid.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosFlatGrid
            Else
                iYPosPB = Int(iYPosFlatGrid / iImageHeight * iPanelHeight)
            End If
            If iXPosFlatGrid = 0 And iYPosFlatGrid = 0 Then
                IconFlatGrid.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconFlatGrid.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconFlatGrid.Y)
            Else
                IconFlatGrid.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconFlatGrid.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconFlatGrid.Y)
            End If
            If objIgnore IsNot IconFlatGrid Then _
            gphPersist.DrawImage(IconFlatGrid.Image, IconFlatGrid.Left, IconFlatGrid.Top, IconFlatGrid.Width, IconFlatGrid.Height)
            IconFlatGrid.Visible = True
        End If
        If ptIconLLeft <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconLLeft.X
            Else
                iXPos = Int(ptIconLLeft.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosLLeft
            Else
                iXPosPB = Int(iXPosLLeft / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconLLeft.Y
            Else
                iYPos = Int(ptIconLLeft.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosLLeft
            Else
                iYPosPB = Int(iYPosLLeft / iImageHeight * iPanelHeight)
            End If
            If iXPosLLeft = 0 And iYPosLLeft = 0 Then
                IconLLeft.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconLLeft.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconLLeft.Y)
            Else
                IconLLeft.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconLLeft.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconLLeft.Y)
            End If
            If objIgnore IsNot IconLLeft Then _
            gphPersist.DrawImage(IconLLeft.Image, IconLLeft.Left, IconLLeft.Top, IconLLeft.Width, IconLLeft.Height)
            IconLLeft.Visible = True
        End If
        If ptIconURight <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconURight.X
            Else
                iXPos = Int(ptIconURight.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosURight
            Else
                iXPosPB = Int(iXPosURight / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconURight.Y
            Else
                iYPos = Int(ptIconURight.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosURight
            Else
                iYPosPB = Int(iYPosURight / iImageHeight * iPanelHeight)
            End If
            If iXPosURight = 0 And iYPosURight = 0 Then
                IconURight.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconURight.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconURight.Y)
            Else
                IconURight.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconURight.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconURight.Y)
            End If
            If objIgnore IsNot IconURight Then _
            gphPersist.DrawImage(IconURight.Image, IconURight.Left, IconURight.Top, IconURight.Width, IconURight.Height)
            IconURight.Visible = True
        End If
        ' IconBegin and IconEnd are placed independently. Each can fall back to its own default
        ' point while the other sits on its marker.
        If ptIconBegin <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconBegin.X
            Else
                iXPos = Int(ptIconBegin.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosBegin
            Else
                iXPosPB = Int(iXPosBegin / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconBegin.Y
            Else
                iYPos = Int(ptIconBegin.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosBegin
            Else
                iYPosPB = Int(iYPosBegin / iImageHeight * iPanelHeight)
            End If
            If iXPosBegin = 0 And iYPosBegin = 0 Then
                IconBegin.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconBegin.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconBegin.Y)
            Else
                IconBegin.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconBegin.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconBegin.Y)
            End If
            If objIgnore IsNot IconBegin Then _
            gphPersist.DrawImage(IconBegin.Image, IconBegin.Left, IconBegin.Top, IconBegin.Width, IconBegin.Height)
            IconBegin.Visible = True
        End If
        If ptIconEnd <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconEnd.X
            Else
                iXPos = Int(ptIconEnd.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosEnd
            Else
                iXPosPB = Int(iXPosEnd / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconEnd.Y
            Else
                iYPos = Int(ptIconEnd.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosEnd
            Else
                iYPosPB = Int(iYPosEnd / iImageHeight * iPanelHeight)
            End If
            If iXPosEnd = 0 And iYPosEnd = 0 Then
                IconEnd.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconEnd.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconEnd.Y)
            Else
                IconEnd.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconEnd.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconEnd.Y)
            End If
            If objIgnore IsNot IconEnd Then _
            gphPersist.DrawImage(IconEnd.Image, IconEnd.Left, IconEnd.Top, IconEnd.Width, IconEnd.Height)
            IconEnd.Visible = True
        End If
        ' All ten pause-bar controls share the single ptIconPauseBar point and the single
        ' ptHotSpotIconPauseBar. One ptInvisible test therefore shows or hides the whole set
        ' together, and every unplaced slot lands on the same spot.
        If ptIconPauseBar <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                ' iXPos and iYPos are computed once here and reused as the fallback for every
                ' unplaced pause-bar slot. Only iXPosPB and iYPosPB are recomputed per slot.
                iXPos = ptIconPauseBar.X
            Else
                iXPos = Int(ptIconPauseBar.X / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconPauseBar.Y
            Else
                iYPos = Int(ptIconPauseBar.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelWidth = iImageWidth Then
                ' Slot 0's marker is scaled only after the shared fallback point is computed.
                ' Because iXPos and iYPos are not touched again in this block, the same fallback
                ' reaches all ten slots.
                iXPosPB = iXPosPauseBar(0)
            Else
                iXPosPB = Int(iXPosPauseBar(0) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(0)
            Else
                iYPosPB = Int(iYPosPauseBar(0) / iImageHeight * iPanelHeight)
            End If

            ' Each slot is tested on its own (0, 0) pair. Some bars can sit on their markers while
            ' others stack at the shared fallback point.
            If iXPosPauseBar(0) = 0 And iYPosPauseBar(0) = 0 Then
                ' When several slots are (0, 0) they all get this same Location. For example, a
                ' scaled fallback of (100, 40), no shift and a hot spot of (2, 2) put every
                ' unplaced bar at (98, 38), stacked exactly on one another.
                IconPauseBar0.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar0.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            ' Slot index n always maps to control IconPauseBarn. Reordering these blocks must keep
            ' that pairing, or bars will be drawn at another slot's marker.
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(1)
            Else
                iXPosPB = Int(iXPosPauseBar(1) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(1)
            Else
                iYPosPB = Int(iYPosPauseBar(1) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(1) = 0 And iYPosPauseBar(1) = 0 Then
                IconPauseBar1.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar1.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(2)
            Else
                iXPosPB = Int(iXPosPauseBar(2) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(2)
            Else
                iYPosPB = Int(iYPosPauseBar(2) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(2) = 0 And iYPosPauseBar(2) = 0 Then
                IconPauseBar2.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar2.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(3)
            Else
                iXPosPB = Int(iXPosPauseBar(3) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(3)
            Else
                iYPosPB = Int(iYPosPauseBar(3) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(3) = 0 And iYPosPauseBar(3) = 0 Then
                IconPauseBar3.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar3.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(4)
            Else
                iXPosPB = Int(iXPosPauseBar(4) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(4)
            Else
                iYPosPB = Int(iYPosPauseBar(4) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(4) = 0 And iYPosPauseBar(4) = 0 Then
                IconPauseBar4.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar4.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(5)
            Else
                iXPosPB = Int(iXPosPauseBar(5) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(5)
            Else
                iYPosPB = Int(iYPosPauseBar(5) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(5) = 0 And iYPosPauseBar(5) = 0 Then
                IconPauseBar5.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar5.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(6)
            Else
                iXPosPB = Int(iXPosPauseBar(6) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(6)
            Else
                iYPosPB = Int(iYPosPauseBar(6) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(6) = 0 And iYPosPauseBar(6) = 0 Then
                IconPauseBar6.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar6.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(7)
            Else
                iXPosPB = Int(iXPosPauseBar(7) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(7)
            Else
                iYPosPB = Int(iYPosPauseBar(7) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(7) = 0 And iYPosPauseBar(7) = 0 Then
                IconPauseBar7.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar7.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(8)
            Else
                iXPosPB = Int(iXPosPauseBar(8) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(8)
            Else
                iYPosPB = Int(iYPosPauseBar(8) / iImageHeight * iPanelHeight)
            End If
            If iXPosPauseBar(8) = 0 And iYPosPauseBar(8) = 0 Then
                IconPauseBar8.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar8.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosPauseBar(9)
            Else
                iXPosPB = Int(iXPosPauseBar(9) / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosPauseBar(9)
            Else
                iYPosPB = Int(iYPosPauseBar(9) / iImageHeight * iPanelHeight)
            End If
            ' Slot 9 is the last array index this block reads, matching the ten slots validated in
            ' the loop above.
            If iXPosPauseBar(9) = 0 And iYPosPauseBar(9) = 0 Then
                IconPauseBar9.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            Else
                IconPauseBar9.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconPauseBar.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconPauseBar.Y)
            End If
            ' Painting is deferred until all ten locations are set, so each DrawImage uses that
            ' control's final position. objIgnore can exempt any one bar.
            If objIgnore IsNot IconPauseBar0 Then _
            gphPersist.DrawImage(IconPauseBar0.Image, IconPauseBar0.Left, IconPauseBar0.Top, IconPauseBar0.Width, IconPauseBar0.Height)
            ' Each painted copy uses that control's own Image, Width and Height. Bars with
            ' different images or sizes keep those differences in gphPersist even though all ten
            ' share one hot spot.
            If objIgnore IsNot IconPauseBar1 Then _
            gphPersist.DrawImage(IconPauseBar1.Image, IconPauseBar1.Left, IconPauseBar1.Top, IconPauseBar1.Width, IconPauseBar1.Height)
            If objIgnore IsNot IconPauseBar2 Then _
            gphPersist.DrawImage(IconPauseBar2.Image, IconPauseBar2.Left, IconPauseBar2.Top, IconPauseBar2.Width, IconPauseBar2.Height)
            If objIgnore IsNot IconPauseBar3 Then _
            gphPersist.DrawImage(IconPauseBar3.Image, IconPauseBar3.Left, IconPauseBar3.Top, IconPauseBar3.Width, IconPauseBar3.Height)
            If objIgnore IsNot IconPauseBar4 Then _
            gphPersist.DrawImage(IconPauseBar4.Image, IconPauseBar4.Left, IconPauseBar4.Top, IconPauseBar4.Width, IconPauseBar4.Height)
            If objIgnore IsNot IconPauseBar5 Then _
            gphPersist.DrawImage(IconPauseBar5.Image, IconPauseBar5.Left, IconPauseBar5.Top, IconPauseBar5.Width, IconPauseBar5.Height)
            If objIgnore IsNot IconPauseBar6 Then _
            gphPersist.DrawImage(IconPauseBar6.Image, IconPauseBar6.Left, IconPauseBar6.Top, IconPauseBar6.Width, IconPauseBar6.Height)
            If objIgnore IsNot IconPauseBar7 Then _
            gphPersist.DrawImage(IconPauseBar7.Image, IconPauseBar7.Left, IconPauseBar7.Top, IconPauseBar7.Width, IconPauseBar7.Height)
            If objIgnore IsNot IconPauseBar8 Then _
            gphPersist.DrawImage(IconPauseBar8.Image, IconPauseBar8.Left, IconPauseBar8.Top, IconPauseBar8.Width, IconPauseBar8.Height)
            If objIgnore IsNot IconPauseBar9 Then _
            gphPersist.DrawImage(IconPauseBar9.Image, IconPauseBar9.Left, IconPauseBar9.Top, IconPauseBar9.Width, IconPauseBar9.Height)
            ' All ten bars become visible together, including slots left at the fallback point.
            IconPauseBar0.Visible = True
            IconPauseBar1.Visible = True
            IconPauseBar2.Visible = True
            IconPauseBar3.Visible = True
            IconPauseBar4.Visible = True
            IconPauseBar5.Visible = True
            IconPauseBar6.Visible = True
            IconPauseBar7.Visible = True
            IconPauseBar8.Visible = True
            IconPauseBar9.Visible = True
        End If
        ' Divider is the last icon painted. Its copy therefore lies on top of any earlier icon it
        ' overlaps in gphPersist.
        If ptIconDivider <> ptInvisible Then
            If iPanelWidth = iImageWidth Then
                iXPos = ptIconDivider.X
            Else
                iXPos = Int(ptIconDivider.X / iImageWidth * iPanelWidth)
            End If
            If iPanelWidth = iImageWidth Then
                iXPosPB = iXPosDivider
            Else
                iXPosPB = Int(iXPosDivider / iImageWidth * iPanelWidth)
            End If
            If iPanelHeight = iImageHeight Then
                iYPos = ptIconDivider.Y
            Else
                iYPos = Int(ptIconDivider.Y / iImageHeight * iPanelHeight)
            End If
            If iPanelHeight = iImageHeight Then
                iYPosPB = iYPosDivider
            Else
                iYPosPB = Int(iYPosDivider / iImageHeight * iPanelHeight)
            End If
            If iXPosDivider = 0 And iYPosDivider = 0 Then
                IconDivider.Location = New Point(iXPos + iShiftPixelX - ptHotSpotIconDivider.X _
                    , iYPos + iShiftPixelY - ptHotSpotIconDivider.Y)
            Else
                IconDivider.Location = New Point(iXPosPB + iShiftPixelX - ptHotSpotIconDivider.X _
                    , iYPosPB + iShiftPixelY - ptHotSpotIconDivider.Y)
            End If
            If objIgnore IsNot IconDivider Then _
            gphPersist.DrawImage(IconDivider.Image, IconDivider.Left, IconDivider.Top, IconDivider.Width, IconDivider.Height)
            IconDivider.Visible = True
        End If

        ' objIgnore affects a single pass only. It is cleared after the last icon so the next call
        ' paints every icon, unless it is set again. It is not cleared if an error jumps to
        ' ErrorHandler first.
        objIgnore = Nothing
        ' Refresh repaints PictureBoxXYMain synchronously, after all icons have been painted into
        ' gphPersist and moved.
        PictureBoxXYMain.Refresh()

        ' The prompt changes only while no icon is being dragged and PBTestIconsReady returns
        ' True. Otherwise, including for any iDigitizeStarted value other than 0 or 1, the label
        ' keeps its previous text. The call order matters: And evaluates every operand, so
        ' PBTestIconsReady runs even while bIconMouseDown is True.
        If iDigitizeStarted = 0 And Not bIconMouseDown And PBTestIconsReady() Then
            LabelXYMessageMain.Text = "Click the Digitize Button to Begin >>>"
        End If

        ' This is the same test as the one above, for the state where iDigitizeStarted is 1. The
        ' two conditions cannot both hold, so at most one message is written.
        If iDigitizeStarted = 1 And Not bIconMouseDown And PBTestIconsReady() Then
            ' PBTestIconsReady appears in both Ifs, and And evaluates every operand. It is
            ' therefore called twice in every call that reaches this point, whatever the values of
            ' iDigitizeStarted and bIconMouseDown.
            LabelXYMessageMain.Text = "Adjust any of the above Setup Icons and" _
                & vbCrLf & "Click the Digitize Button to Begin >>>"
        End If

        ' This explicit Return keeps normal completion from falling through into ErrorHandler.
        Return

' The label is reached only through On Error. The error is still active here without a Resume, so
' an error raised inside GeneralErrorHandler is not caught by this handler and passes to the
' caller.
ErrorHandler:
        ' cLocation is set before GeneralErrorHandler is called, so the handler can name the
        ' failing routine.
        cLocation = "formXY: PBDrawIcons"
        ' After GeneralErrorHandler returns, execution reaches End Sub. Every icon, refresh and
        ' label update after the failing statement is skipped for this call, and the next call
        ' starts again from the range checks.
        GeneralErrorHandler()

    End Sub

#End Region

End Class
