' Handles the controls on several pages of this message form used during XY setup. On the colors
' page, clicks on three palette strips pick the crosshair color, point color and point size, which
' are kept in shared variables; SetXYSetColors then moves the selection markers and applies the
' choices to preview lines here and to the crosshair lines on formXY. On the slide page, clicks on
' arrow regions shift every placed setup icon by 1 or 10 pixels, but only after checking that no
' icon would leave the image, and then formXY is redrawn. The begin/end and tilt pages record the
' user's choice in shared flags or tilt angles before calling CloseFormXYMessages, which is how
' the choice reaches the code that opened the form. Their help buttons build the message text from
' cMessagePage.
#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Win32
Imports DTIImageManCore
Imports DTIMathParser

#End Region

Partial Public Class formXYMessages
    Inherits System.Windows.Forms.Form

#Region "/* SetColors */"

    ''' <summary>
    ''' Each color swatch in the strip is 18 pixels wide, so the click's X divided by 18 and floored
    ''' gives the swatch index: x 0 to 17 gives 0, and x 40 gives 40 / 18 = 2.22, floored to 2. The
    ''' index is later passed to formMain.myQBColor.
    ''' </summary>
    Private Sub PictureBoxXYSetColors1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYSetColors1.MouseDown
        iXYCrosshairColor = Floor(e.X / 18)
        SetXYSetColors()
    End Sub

    ''' <summary>
    ''' Uses the same 18-pixel swatch mapping as the crosshair strip, but stores the index as the
    ''' point color.
    ''' </summary>
    Private Sub PictureBoxXYSetColors2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYSetColors2.MouseDown
        iXYPointColor = Floor(e.X / 18)
        SetXYSetColors()
    End Sub

    ''' <summary>
    ''' Point size is chosen by clicking a strip of 18-pixel cells, like the color strips, but its
    ''' scale starts at 1 rather than 0.
    ''' </summary>
    Private Sub PictureBoxXYSetColors3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxXYSetColors3.MouseDown
        ' Sizes start at 1, hence Ceiling: x 1 to 18 gives 1, and x 19 to 36 gives 2. A click at
        ' exactly x = 0 also gives 1.
        iXYPointSize = Max(1, Ceiling(e.X / 18))
        ' Refreshes the markers and previews right away so the new size is visible.
        SetXYSetColors()
    End Sub

    ''' <summary>
    ''' Turns the three stored choices into screen state. It places a marker under each selected
    ''' cell, paints every crosshair line on this form and on formXY with the crosshair color, and
    ''' restyles the sample label with the point color and size. The click handlers and the Default
    ''' button all call it after changing a value.
    ''' </summary>
    Private Sub SetXYSetColors()
        ' The marker's left edge is the selected index times the 18-pixel cell width, measured
        ' from the strip's left edge plus a 3-pixel inset. For example, index 2 on a strip at Left
        ' 10 gives 2 * 18 + 10 + 3 = 49.
        PictureBoxXYSetColors1a.Left = iXYCrosshairColor * 18 + PictureBoxXYSetColors1.Left + 3
        PictureBoxXYSetColors2a.Left = iXYPointColor * 18 + PictureBoxXYSetColors2.Left + 3
        ' Size 1 sits in the first cell, so one is subtracted before scaling. For example, size 3
        ' gives (3 - 1) * 18 = 36 pixels from the strip's edge, plus a 4-pixel inset.
        PictureBoxXYSetColors3a.Left = (iXYPointSize - 1) * 18 + PictureBoxXYSetColors2.Left + 4
        
        Dim RGB As System.Drawing.Color

        ' The four preview lines on this form all take the crosshair color, so they match the
        ' crosshair lines on formXY set below.
        LinepbXYSetColors1.BackColor = formMain.myQBColor(iXYCrosshairColor) 'formatXY
        LinepbXYSetColors2.BackColor = formMain.myQBColor(iXYCrosshairColor) 'Margins
        LinepbXYSetColors3.BackColor = formMain.myQBColor(iXYCrosshairColor) 'work image
        LinepbXYSetColors4.BackColor = formMain.myQBColor(iXYCrosshairColor) 'work image, slide icons

        ' Changes the crosshair lines on formXY directly, so the new color shows there without any
        ' further call.
        formXY.LinepbXYIMHoriz.BackColor = formMain.myQBColor(iXYCrosshairColor)
        formXY.LinepbXYIMVert.BackColor = formMain.myQBColor(iXYCrosshairColor)
        formXY.LinepbXYPBHoriz.BackColor = formMain.myQBColor(iXYCrosshairColor)
        formXY.LinepbXYPBVert.BackColor = formMain.myQBColor(iXYCrosshairColor)
        formXY.LinepbXYPBHorizShow.BackColor = formMain.myQBColor(iXYCrosshairColor)
        formXY.LinepbXYPBVertShow.BackColor = formMain.myQBColor(iXYCrosshairColor)

        ' The sample label shows the point style: it is drawn in the point color, and its font is
        ' three points per size step, so size 3 gives a 9-point font.
        LabelXYSetColors1.ForeColor = formMain.myQBColor(iXYPointColor)
        LabelXYSetColors1.Font = New System.Drawing.Font("Microsoft Sans Serif", iXYPointSize * 3)
        ' On displays where sSystemDpiRatio is not 1, the font size is divided by that ratio,
        ' which keeps the sample the same visual size as at a ratio of 1. Name and style are
        ' copied from the font just set.
        If sSystemDpiRatio <> 1 Then LabelXYSetColors1.Font = New System.Drawing.Font(LabelXYSetColors1.Font.Name, LabelXYSetColors1.Font.Size / +sSystemDpiRatio, LabelXYSetColors1.Font.Style)
        ' Centers the label in a 136 by 107 area using its current Width and Height, which is why
        ' this comes after the font change. The division gives a Double, which is converted to the
        ' integer position when assigned.
        LabelXYSetColors1.Left = (136 - LabelXYSetColors1.Width) / 2
        LabelXYSetColors1.Top = (107 - LabelXYSetColors1.Height) / 2

    End Sub

    ''' <summary>
    ''' The color choices already live in the shared variables once they are clicked, so OK only has
    ''' to close the form.
    ''' </summary>
    Private Sub ButtonXYSetColorsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYSetColorsOK.Click
        CloseFormXYMessages()
    End Sub

    ''' <summary>
    ''' Restores the default choices of crosshair color index 12, point color index 12 and point
    ''' size 3, then refreshes the display through SetXYSetColors.
    ''' </summary>
    Private Sub ButtonXYSetColorsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYSetColorsDefault.Click
        iXYCrosshairColor = 12
        iXYPointColor = 12
        iXYPointSize = 3
        SetXYSetColors()

    End Sub

#End Region

#Region "/* SlideIcons */"

    ''' <summary>
    ''' Maps a click on the arrow-pad picture to a pixel offset, shifts all placed setup icons
    ''' together by that offset, and asks formXY to redraw them.
    ''' </summary>
    Private Sub PanelXYSlideIcons_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelXYSlideIcons.MouseDown
        'select arrow button or setup image that uses pixel coordinates

        'slide pixel coordinate setup icons on main image
        'bring up formXYMessage to allow the user to slide the position of 
        'the setup icons with that point as the target graph location

        On Error GoTo ErrorHandler

        ' iX and iY stay 0 when the click misses every arrow region, and in that case the slide
        ' block below is skipped entirely.
        Dim iX As Integer = 0
        Dim iY As Integer = 0

        'determine the number of pixels to slide the icons
        If e.X >= 12 And e.X <= 52 And e.Y >= 85 And e.Y <= 127 Then iX = -10
        If e.X >= 117 And e.X <= 156 And e.Y >= 85 And e.Y <= 127 Then iX = 10
        If e.X >= 64 And e.X <= 108 And e.Y >= 34 And e.Y <= 73 Then iY = -10
        If e.X >= 64 And e.X <= 108 And e.Y >= 139 And e.Y <= 177 Then iY = 10

        ' The inner regions are the fine 1-pixel arrows, and the outer regions above are the
        ' coarse 10-pixel arrows. None of the eight rectangles overlap, so a click sets at most
        ' one of iX or iY. For example, a click at (60, 100) falls only in the fine-left region,
        ' giving iX = -1.
        If e.X >= 53 And e.X <= 72 And e.Y >= 98 And e.Y <= 114 Then iX = -1
        If e.X >= 97 And e.X <= 116 And e.Y >= 98 And e.Y <= 114 Then iX = 1
        If e.X >= 77 And e.X <= 96 And e.Y >= 74 And e.Y <= 93 Then iY = -1
        If e.X >= 77 And e.X <= 96 And e.Y >= 118 And e.Y <= 138 Then iY = 1

        'slide the icons
        If iX <> 0 Or iY <> 0 Then

            'if any icon extends beyond limits of image
            If ((iXPosColor <> 0 Or iYPosColor <> 0) _
                    AndAlso (iXPosColor + iX < 0 Or iXPosColor + iX > iImageWidth - 1 _
                    Or iYPosColor + iY < 0 Or iYPosColor + iY > iImageHeight - 1)) Or _
                ((iXPosColorGrid <> 0 Or iYPosColorGrid <> 0) _
                    AndAlso (iXPosColorGrid + iX < 0 Or iXPosColorGrid + iX > iImageWidth - 1 _
                    Or iYPosColorGrid + iY < 0 Or iYPosColorGrid + iY > iImageHeight - 1)) Or _
                ((iXPosXmin <> 0 Or iYPosXmin <> 0) _
                    AndAlso (iXPosXmin + iX < 0 Or iXPosXmin + iX > iImageWidth - 1 _
                    Or iYPosXmin + iY < 0 Or iYPosXmin + iY > iImageHeight - 1)) Or _
                ((iXPosXmax <> 0 Or iYPosXmax <> 0) _
                    AndAlso (iXPosXmax + iX < 0 Or iXPosXmax + iX > iImageWidth - 1 _
                    Or iYPosXmax + iY < 0 Or iYPosXmax + iY > iImageHeight - 1)) Or _
                ((iXPosYmin <> 0 Or iYPosYmin <> 0) _
                    AndAlso (iXPosYmin + iX < 0 Or iXPosYmin + iX > iImageWidth - 1 _
                    Or iYPosYmin + iY < 0 Or iYPosYmin + iY > iImageHeight - 1)) Or _
                ((iXPosYmax <> 0 Or iYPosYmax <> 0) _
                    AndAlso (iXPosYmax + iX < 0 Or iXPosYmax + iX > iImageWidth - 1 _
                    Or iYPosYmax + iY < 0 Or iYPosYmax + iY > iImageHeight - 1)) Or _
                ((iXPosOrigin <> 0 Or iYPosOrigin <> 0) _
                    AndAlso (iXPosOrigin + iX < 0 Or iXPosOrigin + iX > iImageWidth - 1 _
                    Or iYPosOrigin + iY < 0 Or iYPosOrigin + iY > iImageHeight - 1)) Or _
                ((iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0) _
                    AndAlso (iXPosRTheta1 + iX < 0 Or iXPosRTheta1 + iX > iImageWidth - 1 _
                    Or iYPosRTheta1 + iY < 0 Or iYPosRTheta1 + iY > iImageHeight - 1)) Or _
                ((iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0) _
                    AndAlso (iXPosRTheta2 + iX < 0 Or iXPosRTheta2 + iX > iImageWidth - 1 _
                    Or iYPosRTheta2 + iY < 0 Or iYPosRTheta2 + iY > iImageHeight - 1)) Or _
                ((iXPosULim <> 0 Or iYPosULim <> 0) _
                    AndAlso (iXPosULim + iX < 0 Or iXPosULim + iX > iImageWidth - 1 _
                    Or iYPosULim + iY < 0 Or iYPosULim + iY > iImageHeight - 1)) Or _
                ((iXPosLLim <> 0 Or iYPosLLim <> 0) _
                    AndAlso (iXPosLLim + iX < 0 Or iXPosLLim + iX > iImageWidth - 1 _
                    Or iYPosLLim + iY < 0 Or iYPosLLim + iY > iImageHeight - 1)) Or _
                ((iXPosFlat <> 0 Or iYPosFlat <> 0) _
                    AndAlso (iXPosFlat + iX < 0 Or iXPosFlat + iX > iImageWidth - 1 _
                    Or iYPosFlat + iY < 0 Or iYPosFlat + iY > iImageHeight - 1)) Or _
                ((iXPosFlatGrid <> 0 Or iYPosFlatGrid <> 0) _
                    AndAlso (iXPosFlatGrid + iX < 0 Or iXPosFlatGrid + iX > iImageWidth - 1 _
                    Or iYPosFlatGrid + iY < 0 Or iYPosFlatGrid + iY > iImageHeight - 1)) Or _
                ((iXPosLLeft <> 0 Or iYPosLLeft <> 0) _
                    AndAlso (iXPosLLeft + iX < 0 Or iXPosLLeft + iX > iImageWidth - 1 _
                    Or iYPosLLeft + iY < 0 Or iYPosLLeft + iY > iImageHeight - 1)) Or _
                ((iXPosURight <> 0 Or iYPosURight <> 0) _
                    AndAlso (iXPosURight + iX < 0 Or iXPosURight + iX > iImageWidth - 1 _
                    Or iYPosURight + iY < 0 Or iYPosURight + iY > iImageHeight - 1)) Or _
                ((iXPosBegin <> 0 Or iYPosBegin <> 0) _
                    AndAlso (iXPosBegin + iX < 0 Or iXPosBegin + iX > iImageWidth - 1 _
                    Or iYPosBegin + iY < 0 Or iYPosBegin + iY > iImageHeight - 1)) Or _
                ((iXPosEnd <> 0 Or iYPosEnd <> 0) _
                    AndAlso (iXPosEnd + iX < 0 Or iXPosEnd + iX > iImageWidth - 1 _
                    Or iYPosEnd + iY < 0 Or iYPosEnd + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(0) <> 0 Or iYPosPauseBar(0) <> 0) _
                    AndAlso (iXPosPauseBar(0) + iX < 0 Or iXPosPauseBar(0) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(0) + iY < 0 Or iYPosPauseBar(0) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(1) <> 0 Or iYPosPauseBar(1) <> 0) _
                    AndAlso (iXPosPauseBar(1) + iX < 0 Or iXPosPauseBar(1) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(1) + iY < 0 Or iYPosPauseBar(1) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(2) <> 0 Or iYPosPauseBar(2) <> 0) _
                    AndAlso (iXPosPauseBar(2) + iX < 0 Or iXPosPauseBar(2) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(2) + iY < 0 Or iYPosPauseBar(2) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(3) <> 0 Or iYPosPauseBar(3) <> 0) _
                    AndAlso (iXPosPauseBar(3) + iX < 0 Or iXPosPauseBar(3) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(3) + iY < 0 Or iYPosPauseBar(3) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(4) <> 0 Or iYPosPauseBar(4) <> 0) _
                    AndAlso (iXPosPauseBar(4) + iX < 0 Or iXPosPauseBar(4) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(4) + iY < 0 Or iYPosPauseBar(4) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(5) <> 0 Or iYPosPauseBar(5) <> 0) _
                    AndAlso (iXPosPauseBar(5) + iX < 0 Or iXPosPauseBar(5) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(5) + iY < 0 Or iYPosPauseBar(5) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(6) <> 0 Or iYPosPauseBar(6) <> 0) _
                    AndAlso (iXPosPauseBar(6) + iX < 0 Or iXPosPauseBar(6) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(6) + iY < 0 Or iYPosPauseBar(6) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(7) <> 0 Or iYPosPauseBar(7) <> 0) _
                    AndAlso (iXPosPauseBar(7) + iX < 0 Or iXPosPauseBar(7) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(7) + iY < 0 Or iYPosPauseBar(7) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(8) <> 0 Or iYPosPauseBar(8) <> 0) _
                    AndAlso (iXPosPauseBar(8) + iX < 0 Or iXPosPauseBar(8) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(8) + iY < 0 Or iYPosPauseBar(8) + iY > iImageHeight - 1)) Or _
                ((iXPosPauseBar(9) <> 0 Or iYPosPauseBar(9) <> 0) _
                    AndAlso (iXPosPauseBar(9) + iX < 0 Or iXPosPauseBar(9) + iX > iImageWidth - 1 _
                    Or iYPosPauseBar(9) + iY < 0 Or iYPosPauseBar(9) + iY > iImageHeight - 1)) Or _
                ((iXPosDivider <> 0 Or iYPosDivider <> 0) _
                    AndAlso (iXPosDivider + iX < 0 Or iXPosDivider + iX > iImageWidth - 1 _
                    Or iYPosDivider + iY < 0 Or iYPosDivider + iY > iImageHeight - 1)) Then

                MessageBox.Show("One or more Setup Icon positions would be located beyond the limits of the current image if slid." & vbCrLf & _
                                vbCrLf & "Sliding Canceled!", "Icon Positions", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' An icon whose X and Y are both 0 is treated as not placed, so it is neither
            ' bounds-checked above nor moved here. Because every icon was checked before any was
            ' moved, the icons either all slide or none do.
            If iXPosColor <> 0 Or iYPosColor <> 0 Then
                iXPosColor = iXPosColor + iX
                iYPosColor = iYPosColor + iY
            End If
            If iXPosColorGrid <> 0 Or iYPosColorGrid <> 0 Then
                iXPosColorGrid = iXPosColorGrid + iX
                iYPosColorGrid = iYPosColorGrid + iY
            End If
            If iXPosXmin <> 0 Or iYPosXmin <> 0 Then
                iXPosXmin = iXPosXmin + iX
                iYPosXmin = iYPosXmin + iY
            End If
            If iXPosXmax <> 0 Or iYPosXmax <> 0 Then
                iXPosXmax = iXPosXmax + iX
                iYPosXmax = iYPosXmax + iY
            End If
            If iXPosYmin <> 0 Or iYPosYmin <> 0 Then
                iXPosYmin = iXPosYmin + iX
                iYPosYmin = iYPosYmin + iY
            End If
            If iXPosYmax <> 0 Or iYPosYmax <> 0 Then
                iXPosYmax = iXPosYmax + iX
                iYPosYmax = iYPosYmax + iY
            End If
            If iXPosOrigin <> 0 Or iYPosOrigin <> 0 Then
                iXPosOrigin = iXPosOrigin + iX
                iYPosOrigin = iYPosOrigin + iY
            End If
            If iXPosRTheta1 <> 0 Or iYPosRTheta1 <> 0 Then
                iXPosRTheta1 = iXPosRTheta1 + iX
                iYPosRTheta1 = iYPosRTheta1 + iY
            End If
            If iXPosRTheta2 <> 0 Or iYPosRTheta2 <> 0 Then
                iXPosRTheta2 = iXPosRTheta2 + iX
                iYPosRTheta2 = iYPosRTheta2 + iY
            End If
            If iXPosULim <> 0 Or iYPosULim <> 0 Then
                iXPosULim = iXPosULim + iX
                iYPosULim = iYPosULim + iY
            End If
            If iXPosLLim <> 0 Or iYPosLLim <> 0 Then
                iXPosLLim = iXPosLLim + iX
                iYPosLLim = iYPosLLim + iY
            End If
            If iXPosFlat <> 0 Or iYPosFlat <> 0 Then
                iXPosFlat = iXPosFlat + iX
                iYPosFlat = iYPosFlat + iY
            End If
            If iXPosFlatGrid <> 0 Or iYPosFlatGrid <> 0 Then
                iXPosFlatGrid = iXPosFlatGrid + iX
                iYPosFlatGrid = iYPosFlatGrid + iY
            End If
            If iXPosLLeft <> 0 Or iYPosLLeft <> 0 Then
                iXPosLLeft = iXPosLLeft + iX
                iYPosLLeft = iYPosLLeft + iY
            End If
            If iXPosURight <> 0 Or iYPosURight <> 0 Then
                iXPosURight = iXPosURight + iX
                iYPosURight = iYPosURight + iY
            End If
            If iXPosBegin <> 0 Or iYPosBegin <> 0 Then
                iXPosBegin = iXPosBegin + iX
                iYPosBegin = iYPosBegin + iY
            End If
            If iXPosEnd <> 0 Or iYPosEnd <> 0 Then
                iXPosEnd = iXPosEnd + iX
                iYPosEnd = iYPosEnd + iY
            End If
            ' Each of the ten pause-bar positions gets the same placed-only shift as the single
            ' icons. This loop must cover the same indices 0 to 9 as the bounds test above, or an
            ' unchecked position could be pushed off the image.
            For i As Integer = 0 To 9
                If iXPosPauseBar(i) <> 0 Or iYPosPauseBar(i) <> 0 Then
                    iXPosPauseBar(i) = iXPosPauseBar(i) + iX
                    iYPosPauseBar(i) = iYPosPauseBar(i) + iY
                End If
            Next
            If iXPosDivider <> 0 Or iYPosDivider <> 0 Then
                iXPosDivider = iXPosDivider + iX
                iYPosDivider = iYPosDivider + iY
            End If

            'redraw setup icons
            formXY.PBDrawMain()
            ' Redrawing happens once, after every position has been updated, so formXY never shows
            ' a half-slid set of icons.
            formXY.DrawSetupGrid()

        End If

        ' Exits before the label so a successful run does not fall into the error handler.
        Exit Sub

' Any runtime error in the handler jumps here. cLocation is set first so that GeneralErrorHandler
' can report which routine failed.
ErrorHandler:
        cLocation = "formXYMessages: PanelXYSlideIcons_MouseDown"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' The icons were already moved with each click, so Done only closes the form.
    ''' </summary>
    Private Sub ButtonXYSlideIconsDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYSlideIconsDone.Click
        CloseFormXYMessages()
    End Sub

#End Region

#Region "/* XBeginEnd */"

    ''' <summary>
    ''' Sets iMessageReturnFlag1 to ReturnToSetup before closing. The code that opened this form
    ''' reads the flag to go back to setup instead of continuing.
    ''' </summary>
    Private Sub ButtonXYBeginEndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBeginEndReturn.Click
        iMessageReturnFlag1 = EnumXYBezierMessagesReturnsType.ReturnToSetup
        CloseFormXYMessages()
    End Sub

    ''' <summary>
    ''' Closes without touching iMessageReturnFlag1, so whatever value the flag held before is left
    ''' in place.
    ''' </summary>
    Private Sub ButtonXYBeginEndIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBeginEndIgnore.Click
        CloseFormXYMessages()
    End Sub

    ''' <summary>
    ''' Sets iWarningTemp7 to 1 before closing; this flag is the only state that separates Disable
    ''' from Ignore.
    ''' </summary>
    Private Sub ButtonXYBeginEndDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYBeginEndDisable.Click
        iWarningTemp7 = 1
        CloseFormXYMessages()
    End Sub


#End Region

#Region "/* Tilt */"

    ''' <summary>
    ''' Picks the help text by cMessagePage: one text for a cartesian page and one for a polar page.
    ''' If cMessagePage matches neither, cMessage keeps whatever text it held before.
    ''' </summary>
    Private Sub ButtonXYTiltCorrectHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltCorrectHelp.Click
        'show help message when user clicks on help button for correcting for tilt 
        If cMessagePage = "XYTilt" Then cMessage = "Select this option to allow the software to adjust the digitized (x,y) values based upon the apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by the user's placement of the Xmin and Xmax setup icons on the image (delta Y / delta X)." & _
            "If these icons were not properly placed along the X axis (or the X axis was defined arbitrarily), then either Return" & _
            "to Setup and relocate the Xmin and Xmax Icons, or select Ignore Tilt to disable tilt correction." & vbCrLf & vbCrLf & _
            "Although a Tilt Correction for large angles is possible, it is always best to use an image that was scanned relatively straight and is tilted just a few degrees or less."
        If cMessagePage = "XYTiltPolar" Then cMessage = "Select this option to allow the software to adjust the digitized polar values based upon the apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by comparing the input Theta values to the measured Theta values based on user's placement" & _
            "of the (r," & Chr(216) & ") setup icons on the image. If these icons were not properly placed (or were placed arbitrarily), then either" & _
            "Return to Setup and relocate the (r," & Chr(216) & ") Icons, or select Ignore Tilt to disable tilt correction." & vbCrLf & vbCrLf & _
            "Although a Tilt Correction for large angles is possible, it is always best to use an image that was scanned relatively straight and is tilted just a few degrees or less."

        ' The hint about rotating the image is added only when the tilt magnitude is 2 degrees or
        ' more. For example, a tilt of -2.5 has an absolute value of 2.5, so the hint is appended,
        ' while a tilt of 1.9 is not.
        If Abs(sThetaDegrees) >= 2 Then cMessage = cMessage & vbCrLf & vbCrLf & _
        "The original image can be Rotated to reduce the tilt. To Rotate the image, return to the Main " & cProductName & " File Menu, and select Modify Image."

        ' The box is modal, and showing it changes no setup state. The user stays on the tilt page
        ' to pick an option.
        MessageBox.Show(cMessage, "Correct for Tilt", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Works like the Correct help, choosing text by cMessagePage, but explains what ignoring the
    ''' tilt means.
    ''' </summary>
    Private Sub ButtonXYTiltIgnoreHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltIgnoreHelp.Click
        'show help message when user clicks on help button for ignoring tilt correction

        If cMessagePage = "XYTilt" Then cMessage = "Select this option to disable tilt correction and prevent the software from adjusting" & _
            " the digitized (x,y) values based upon the apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by the user's placement of the Xmin and Xmax setup icons on the image (delta Y / delta X)." & _
            " If these icons were not properly placed along the X axis, you may Return to Setup and relocate the Xmin and Xmax Icons." & _
            vbCrLf & vbCrLf & "Caution: Ignoring the Tilt may result in inaccurate values of the digitized values if the graph is actually tilted."
        If cMessagePage = "XYTiltPolar" Then cMessage = "Select this option to disable tilt correction and prevent the software from adjusting" & _
            " the digitized polar values based upon the apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by comparing the input Theta values to the measured Theta values based on user's placement" & _
            " of the (r," & Chr(216) & ") setup icons on the image. If these icons were not properly placed (or were placed arbitrarily)," & _
            " then you may Return to Setup and relocate the (r," & Chr(216) & ") Icons." & _
            vbCrLf & vbCrLf & "Caution: Ignoring the Tilt may result in inaccurate values of the digitized values if the graph is actually tilted."

        ' Uses the same rule as the Correct help: the rotation hint is appended only when the tilt
        ' is 2 degrees or more in either direction.
        If Abs(sThetaDegrees) >= 2 Then cMessage = cMessage & vbCrLf & vbCrLf & _
        "The original image can be Rotated to reduce the tilt. To Rotate the image, return to the Main " & cProductName & " File Menu, and select Modify Image."

        MessageBox.Show(cMessage, "Ignore Tilt", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Works like the other two help buttons, but explains the Return to Setup option for either
    ''' the cartesian or the polar page.
    ''' </summary>
    Private Sub ButtonXYTiltReturnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltReturnHelp.Click
        'show help message when user clicks on help button for returning to setup to relocate icons

        If cMessagePage = "XYTilt" Then cMessage = "Select this option to relocate the Xmin and Xmax Icons which adjusts the" & _
            " apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by the user's placement of the Xmin and Xmax setup icons on the image (delta Y / delta X)." & _
            " If these icons were not properly placed along the X axis (or the X axis was defined arbitrarily), then relocating the Xmin" & _
            " and Xmax Icons can provide a more accurate calculation of the apparent Tilt of the graph" & vbCrLf & vbCrLf & _
            "Although a Tilt Correction for large angles is possible, it is always best to use an image that was scanned relatively straight and is tilted just a few degrees or less."
        If cMessagePage = "XYTiltPolar" Then cMessage = "Select this option to relocate or edit the values for the (r," & Chr(216) & ") Icons" & _
            " which adjusts the apparent Tilt of the graph." & vbCrLf & vbCrLf & _
            "The Tilt is determined by comparing the input Theta values to the measured Theta values based on user's placement" & _
            " of the (r," & Chr(216) & ") setup icons on the image. If these icons were not properly placed (or were placed arbitrarily)," & _
            " then relocating the (r," & Chr(216) & ") Icons can provide a more accurate calculation of the apparent Tilt of the graph" & vbCrLf & vbCrLf & _
            "Although a Tilt Correction for large angles is possible, it is always best to use an image that was scanned relatively straight and is tilted just a few degrees or less."

        ' Uses the same 2-degree rule for adding the rotation hint as the other help buttons.
        If Abs(sThetaDegrees) >= 2 Then cMessage = cMessage & vbCrLf & vbCrLf & _
        "The original image can be Rotated to reduce the tilt. To Rotate the image, return to the Main " & cProductName & " File Menu, and select Modify Image."

        MessageBox.Show(cMessage, "Return to Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Leaves sThetaRadians and sThetaDegrees as they are, so the tilt that was measured stays in
    ''' effect after the form closes.
    ''' </summary>
    Private Sub ButtonXYTiltCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltCorrect.Click
        CloseFormXYMessages()
    End Sub

    Private Sub ButtonXYTiltIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltIgnore.Click
        'unload message box without making any changes to the Icon's location/values
        sThetaRadians = 0
        ' Both angle variables are cleared together so that code reading either one sees no tilt.
        sThetaDegrees = 0
        ' Redraws the setup grid on formXY so it reflects the zero tilt before this form closes.
        formXY.DrawSetupGrid()
        CloseFormXYMessages()

    End Sub

    ''' <summary>
    ''' Uses the same ReturnToSetup signal as the begin/end page, and the tilt angles are left
    ''' unchanged.
    ''' </summary>
    Private Sub ButtonXYTiltReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXYTiltReturn.Click
        iMessageReturnFlag1 = EnumXYBezierMessagesReturnsType.ReturnToSetup
        CloseFormXYMessages()
    End Sub

#End Region

End Class
