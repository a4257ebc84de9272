' Sizes and scrolls the main gel image view, maps image coordinates to the crosshair and its pixel
' readout, converts the image's bit depth, derives a numeric image code from sampled pixels, and
' converts RGB to hue, saturation and brightness. Callers set imVX and imVY before calling either
' IMMove routine, which scroll the ImageMan view to that point. PBSetPictureSize stores the
' picture box size in iPanelWidth and iPanelHeight, and IMMoveWithCrosshair reads them to place
' the crosshair. IMProcessImage replaces bmpGetPixel after each image change, and IMDemoCodeRandom
' reads pixels from it. Most routines report errors by setting cLocation and then calling
' GeneralErrorHandler.
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

#Region " Picturebox Functions "

#Region "set picture box size/scalemode/vector"

    ''' <summary>
    ''' Sizes and positions PictureBoxGelMain for the current view type. The image fills the panel
    ''' along its limiting side and keeps its aspect ratio.
    ''' </summary>
    Private Sub PBSetPictureSize()

        'this procedure sets imagebox size to image dimensions based on zoom factor

        Dim iImageFitFlag As Integer

        On Error GoTo ErrorHandler

        Call TestFormSize()

        ' Flag 1 means the image is width-limited and flag 2 means it is height-limited. For
        ' example, a 400x300 panel and an 800x400 image give 400*0.5 = 200, which is at most 300,
        ' so the flag is 1.
        If (PanelGelMain.ClientSize.Width * (iImageHeight / iImageWidth)) <= PanelGelMain.ClientSize.Height Then

            iImageFitFlag = 1

        End If

        If (PanelGelMain.ClientSize.Width * (iImageHeight / iImageWidth)) > PanelGelMain.ClientSize.Height Then

            iImageFitFlag = 2

        End If

        ' The zoomed views use the numeric value of iGelViewType directly as the size multiplier
        ' on the panel dimension.
        If iGelViewType = eGelView.GelView100 Or iGelViewType = eGelView.GelView200 Or iGelViewType = eGelView.GelView400 Or iGelViewType = eGelView.GelView800 Then

            If iImageFitFlag = 1 Then
                PictureBoxGelMain.Width = PanelGelMain.ClientSize.Width * iGelViewType
                PictureBoxGelMain.Height = (PanelGelMain.ClientSize.Width * iGelViewType) * (iImageHeight / iImageWidth)

                ' A negative offset equal to the scroll value keeps the box in step with the
                ' panel's scrollbars.
                PictureBoxGelMain.Left = 0 - PanelGelMain.HorizontalScroll.Value

                ' The box is centred when it is shorter than the panel. With the example's
                ' 200-high box in a 300-high panel, Top is (300-200)/2 = 50.
                If PanelGelMain.ClientSize.Height - PictureBoxGelMain.ClientSize.Height > 0 Then
                    PictureBoxGelMain.Top = (PanelGelMain.ClientSize.Height - PictureBoxGelMain.ClientSize.Height) / 2
                Else
                    PictureBoxGelMain.Top = 0 - PanelGelMain.VerticalScroll.Value
                End If

            End If

            If iImageFitFlag = 2 Then
                PictureBoxGelMain.Width = (PanelGelMain.ClientSize.Height * iGelViewType) * (iImageWidth / iImageHeight)
                PictureBoxGelMain.Height = PanelGelMain.ClientSize.Height * iGelViewType

                If PanelGelMain.ClientSize.Width - PictureBoxGelMain.ClientSize.Width > 0 Then
                    PictureBoxGelMain.Left = (PanelGelMain.ClientSize.Width - PictureBoxGelMain.ClientSize.Width) / 2
                Else
                    PictureBoxGelMain.Left = 0 - PanelGelMain.HorizontalScroll.Value
                End If

                PictureBoxGelMain.Top = 0 - PanelGelMain.VerticalScroll.Value

            End If

        End If

        ' At actual size each axis is centred separately when smaller than the panel, and is
        ' otherwise offset by that axis's scroll value.
        If iGelViewType = eGelView.GelViewActual Then

            PictureBoxGelMain.Width = iImageWidth
            PictureBoxGelMain.Height = iImageHeight

            If PanelGelMain.ClientSize.Width - PictureBoxGelMain.ClientSize.Width > 0 Then
                PictureBoxGelMain.Left = (PanelGelMain.ClientSize.Width - PictureBoxGelMain.ClientSize.Width) / 2
            Else
                PictureBoxGelMain.Left = 0 - PanelGelMain.HorizontalScroll.Value
            End If

            If PanelGelMain.ClientSize.Height - PictureBoxGelMain.ClientSize.Height > 0 Then
                PictureBoxGelMain.Top = (PanelGelMain.ClientSize.Height - PictureBoxGelMain.ClientSize.Height) / 2
            Else
                PictureBoxGelMain.Top = 0 - PanelGelMain.VerticalScroll.Value
            End If

        End If

        ' This view type changes nothing here, so the box keeps whatever size it already had.
        If iGelViewType = eGelView.GelView50 Then
        End If

        'sets ranges for crosshair move
        iPanelWidth = PictureBoxGelMain.ClientSize.Width
        ' IMMoveWithCrosshair compares these values with the image size to decide whether
        ' crosshair coordinates need scaling.
        iPanelHeight = PictureBoxGelMain.ClientSize.Height

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBSetPictureSize"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Builds iDemoRandom from channel values sampled along both image diagonals. It scrolls the
    ''' view to each sample point, then re-centres the view with the crosshair.
    ''' </summary>
    Private Sub IMDemoCodeRandom()

        'this gets a random number and summation of pixel values for Image ID

        Dim z As Single
        Dim i As Integer
        Dim w As Integer
        Dim m As String
        Dim m1 As Integer

        On Error GoTo ErrorHandler

        z = 0
        iDemoRandom = 0

        Me.Cursor = Cursors.WaitCursor

        ' The message text and help flag are saved so they can be restored after the wait message.
        m = LabelGelMessageMain.Text
        m1 = iMessageMainHelpFlag
        LabelGelMessageMain.Text = "Please Wait - Calculating Imagecode..."
        If bTutorialFlag = True Then Call formFloating.ShowTutorialMessageGel("GelMainMessage")
        ButtonGelMessageMainHelp.Visible = False

        ' The loop walks the top-left to bottom-right diagonal in about 25 steps. The step is
        ' rounded to an Integer because i is an Integer.
        For i = 1 To iImageWidth Step iImageWidth / 25

            imVX = i
            imVY = (imVX / iImageWidth) * iImageHeight
            ' The 5-pixel margin keeps the neighbours at offsets up to ±3 inside the bitmap.
            If imVX >= 5 And imVX < iImageWidth - 5 And imVY >= 5 And imVY < iImageHeight - 5 Then
                ' Scrolling the view to each sample point animates the calculation. The sum is
                ' read from bmpGetPixel, not from the view.
                Call IMMoveWithoutCrosshair()
                z += bmpGetPixel.GetPixel(imVX, imVY).R
                z += bmpGetPixel.GetPixel(imVX + 1, imVY + 1).G
                z += bmpGetPixel.GetPixel(imVX - 1, imVY - 1).B
                z += bmpGetPixel.GetPixel(imVX + 2, imVY + 2).R
                z += bmpGetPixel.GetPixel(imVX - 2, imVY - 2).G
                z += bmpGetPixel.GetPixel(imVX + 3, imVY + 3).B
                z += bmpGetPixel.GetPixel(imVX - 3, imVY - 3).R
            End If

        Next

        ' This loop walks the bottom-left to top-right diagonal with the same sampling.
        For i = 1 To iImageWidth Step iImageWidth / 25

            imVX = i
            imVY = iImageHeight - (imVX / iImageWidth) * iImageHeight
            If imVX >= 5 And imVX < iImageWidth - 5 And imVY >= 5 And imVY < iImageHeight - 5 Then
                Call IMMoveWithoutCrosshair()
                z += bmpGetPixel.GetPixel(imVX, imVY).R
                z += bmpGetPixel.GetPixel(imVX + 1, imVY + 1).G
                z += bmpGetPixel.GetPixel(imVX - 1, imVY - 1).B
                z += bmpGetPixel.GetPixel(imVX + 2, imVY + 2).R
                z += bmpGetPixel.GetPixel(imVX - 2, imVY - 2).G
                z += bmpGetPixel.GetPixel(imVX + 3, imVY + 3).B
                z += bmpGetPixel.GetPixel(imVX - 3, imVY - 3).R
            End If

        Next

        ' This sums characters 4 to 9 of the text of z. Positions past the end come back from Mid
        ' as empty strings; for z = 12345, only "4" and "5" are real digits.
        For w = 4 To 9

            iDemoRandom += myCInt(Mid(CStr(z), w, 1))

        Next

        ' A zero total is marked with -999 instead of a digit sum.
        If z = 0 Then iDemoRandom = -999

        imVX = iImageWidth / 2
        imVY = iImageHeight / 2

        Call IMMoveWithCrosshair()

        LabelGelMessageMain.Text = m
        If bTutorialFlag = True Then Call formFloating.ShowTutorialMessageGel("GelMainMessage")
        iMessageMainHelpFlag = m1
        ButtonGelMessageMainHelp.Visible = True

        Me.Cursor = Cursors.Default

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMDemoCodeRandom"
        GeneralErrorHandler()

    End Sub

#End Region

#Region "message main "

    ''' <summary>
    ''' Scrolls the ImageMan view so that image point (imVX, imVY) lies iIMWidthHalf and
    ''' iIMHeightHalf from the view's top-left corner. The crosshair and readout are left untouched.
    ''' </summary>
    Private Sub IMMoveWithoutCrosshair()

        'PB1 has been reset - move pic and recalibrate scale

        Dim P As System.Drawing.Point

        On Error GoTo ErrorHandler

        ' bSkipMove is raised for the duration of the scroll and refresh and lowered afterwards.
        bSkipMove = True

        'reset PB1
        imScaleLeft = imVX - iIMWidthHalf
        imScaleTop = imVY - iIMHeightHalf

        P.X = imScaleLeft
        P.Y = imScaleTop
        ImagemanGelMain.ScrollableOrigin = P
        ImagemanGelMain.Refresh()

        bSkipMove = False

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMMoveWithoutCrosshair"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Scrolls the view like IMMoveWithoutCrosshair, stores the crosshair position in picture-box
    ''' pixels, and updates the coordinate and colour readout.
    ''' </summary>
    Private Sub IMMoveWithCrosshair()

        'PB1 has been reset - move pic, recalibrate scale and crosshair

        Dim P As System.Drawing.Point
        Dim t As String

        On Error GoTo ErrorHandler

        t = ""

        bSkipMove = True

        'reset PB1
        imScaleLeft = imVX - iIMWidthHalf
        imScaleTop = imVY - iIMHeightHalf

        P.X = imScaleLeft
        P.Y = imScaleTop
        ImagemanGelMain.ScrollableOrigin = P
        ImagemanGelMain.Refresh()

        If LinepbGelIMHoriz.Visible = False Then
            LinepbGelIMHoriz.Visible = True
            LinepbGelIMVert.Visible = True
        End If

        ' Equal sizes mean actual-size view, so no scaling is needed. Otherwise the point is
        ' scaled; for example, imVX 400 on an 800-wide image in a 1200-wide box gives 600 plus
        ' iShiftPixelX.
        If iPanelWidth = iImageWidth Then
            iCrosshairX = imVX + iShiftPixelX
        Else
            iCrosshairX = Int(imVX / iImageWidth * iPanelWidth) + iShiftPixelX
        End If

        If iPanelHeight = iImageHeight Then
            iCrosshairY = imVY + iShiftPixelY
        Else
            iCrosshairY = Int(imVY / iImageHeight * iPanelHeight) + iShiftPixelY
        End If

        ' The readout is updated only after the tutorial's main message is finished, or while
        ' measuring distance or setting the background.
        If iGelProgressFlag = eGelTutorial.GelMainMessageFinished Or bDistanceMeasureFlag = True Or bSetBackgroundFlag = True Then

            ' Points outside the image blank the readout instead of reading a pixel.
            If imVX >= 0 And imVX <= iImageWidth - 1 And imVY >= 0 And imVY <= iImageHeight - 1 Then

                'display location
                If LabelGelCrosshairCoor.Visible = False Or LabelGelCrosshairColor.Visible = False Then
                    LabelGelCrosshairCoor.Visible = True
                    LabelGelCrosshairColor.Visible = True
                End If
                t = "(" & Trim(CStr(imVX)) & "," & Trim(CStr(imVY)) & ")  |  "
                ' IMGetPixel supplies sGPA, and in colour mode it also supplies iRGB4 to iRGB6,
                ' for the text and swatch below.
                Call IMGetPixel()
                If iGelOptical = 1 Then
                    ' An asterisk is added when background correction applies outside background
                    ' setting, and always in optical mode 2.
                    If iGelBackCorrection > 1 And bSetBackgroundFlag = False Then
                        LabelGelCrosshairCoor.Text = t & Trim(CStr(sGPA)) & "*"
                    Else
                        LabelGelCrosshairCoor.Text = t & Trim(CStr(sGPA))
                    End If
                End If
                If iGelOptical = 2 Then
                    LabelGelCrosshairCoor.Text = t & Trim(CStr(sGPA)) & "*"
                End If
                ' The colour label is placed just right of the coordinate text, overlapping it by
                ' 4 pixels and raised by 2.
                LabelGelCrosshairColor.Location = New Point(LabelGelCrosshairCoor.Left + LabelGelCrosshairCoor.Width - 4, LabelGelCrosshairCoor.Top - 2)
                If iGelColorMode = 3 Then
                    LabelGelCrosshairColor.ForeColor = Color.FromArgb(iRGB4, iRGB5, iRGB6)
                Else
                    ' Non-colour modes show the inverse grey 255 - sGPA. A result outside 0 to 255
                    ' makes FromArgb raise an error, which goes to the handler.
                    LabelGelCrosshairColor.ForeColor = Color.FromArgb(CType(255 - sGPA, Single), CType(255 - sGPA, Single), CType(255 - sGPA, Single))
                End If

            Else

                'black out location
                LabelGelCrosshairCoor.Text = ""
                ' Matching the panel background hides the colour swatch.
                LabelGelCrosshairColor.ForeColor = PanelGelMessageMain.BackColor

            End If

        End If

        bSkipMove = False

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMMoveWithCrosshair"
        GeneralErrorHandler()

    End Sub

#End Region

#Region "PROCESS IMAGE: nothing happens with status - send to main form code"

    ''' <summary>
    ''' Converts the image to 8-bit grey or 24-bit colour according to iGelImageColorModeTemp, then
    ''' re-reads iGelImageColorMode from the image itself. The menus stay off during the work.
    ''' </summary>
    Private Sub IMConvertBitDepth()

        'this sub converts the image to the selected bit depth
        'and then updates the image color mode

        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Call GelMenuOff()

        Dim pbdCommand As New DTI.ImageMan.Commands.ModifyBitDepthCommand()

        ' Other values of iGelImageColorModeTemp skip conversion, but the colour mode is still
        ' re-read below.
        If iGelImageColorModeTemp = 2 Then
            pbdCommand.BitDepth = 8
            pbdCommand.PaletteOption = CType(8, DTI.ImageMan.Commands.PaletteOptions)
            pbdCommand.DitherOption = DTI.ImageMan.Commands.DitherOptions.None
            Call IMProcessImage(pbdCommand)
            ' The grey-conversion flag is cleared only on the 8-bit path.
            bConvertToGrayFlag = False
        End If

        If iGelImageColorModeTemp = 3 Then
            pbdCommand.BitDepth = 24
            pbdCommand.PaletteOption = CType(16, DTI.ImageMan.Commands.PaletteOptions)
            pbdCommand.DitherOption = DTI.ImageMan.Commands.DitherOptions.None
            Call IMProcessImage(pbdCommand)
        End If

        ' The mode comes from the image's actual bit depth and palette. Depths not tested here
        ' leave the mode unchanged.
        If ImagemanGelMain.Images.CurrentImage.BitDepth = 1 Then
            iGelImageColorMode = 1
        End If
        If (ImagemanGelMain.Images.CurrentImage.BitDepth = 4 Or ImagemanGelMain.Images.CurrentImage.BitDepth = 8) And ImagemanGelMain.Images.CurrentImage.Palette.Grayscale = True Then
            iGelImageColorMode = 2
        End If
        ' And binds tighter than Or, so this reads as (4- or 8-bit with a non-grey palette) or
        ' deeper than 8 bits.
        If (ImagemanGelMain.Images.CurrentImage.BitDepth = 4 Or ImagemanGelMain.Images.CurrentImage.BitDepth = 8) And ImagemanGelMain.Images.CurrentImage.Palette.Grayscale = False Or ImagemanGelMain.Images.CurrentImage.BitDepth > 8 Then
            iGelImageColorMode = 3
        End If

        Call GelMenuOn()

        Me.Cursor = Cursors.Default

        Exit Sub

ErrorHandler:
        ' The menus are turned back on before reporting, so an error does not leave them disabled.
        Call GelMenuOn()
        cLocation = "formGel: IMModifyBitDepth"
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Applies an ImageMan processing command to the current image, then refreshes bmpGetPixel so
    ''' pixel reads match the new image.
    ''' </summary>
    Private Sub IMProcessImage(ByVal processor As DTI.ImageMan.IProcessImage)

        On Error GoTo ErrorHandler

        Dim i As Integer
        If processor IsNot Nothing AndAlso ImagemanGelMain.Images.Count > 0 Then
            i = 1
        Else
            i = 0
        End If
        ' Any nonzero Integer counts as True, so the command runs only when a processor was given
        ' and an image is loaded.
        If i Then
            Call ImagemanGelMain.Images.ProcessImage(processor)
            Call ImagemanGelMain.Refresh()
        End If

        ' The new bitmap is fetched before the old one is disposed. The old one is skipped if the
        ' same object comes back.
        Dim bmpOld As IDisposable = bmpGetPixel
        bmpGetPixel = ImagemanGelMain.Images.CurrentImage.GetBitmapImage()
        If bmpOld IsNot Nothing AndAlso bmpOld IsNot bmpGetPixel Then bmpOld.Dispose()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMProcessImage"
        GeneralErrorHandler()

    End Sub

#End Region

    ''' <summary>
    ''' Scrolls the view to (iXA, iYA) and hides the crosshair lines. It has no error handler of its
    ''' own.
    ''' </summary>
    Private Sub IMView()

        Dim P As System.Drawing.Point

        'crosshair and grid move
        imScaleLeft = iXA - iIMWidthHalf
        imScaleTop = iYA - iIMHeightHalf
        P.X = imScaleLeft
        P.Y = imScaleTop
        ImagemanGelMain.ScrollableOrigin = P
        ImagemanGelMain.Refresh()

        'if visible set invisible
        If LinepbGelIMHoriz.Visible = True Or LinepbGelIMVert.Visible = True Then
            LinepbGelIMHoriz.Visible = False
            LinepbGelIMVert.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Moves accumulated offsets into the view centre once they near the half-view size. With
    ''' iIMWidthHalf 100 and iGelResolution 2 the threshold is 97, so iTXA of -98 moves iXA by -98.
    ''' </summary>
    Private Sub IMRange()

        If Math.Abs(iTXA) >= iIMWidthHalf - (1 + iGelResolution) Then
            iXA = iXA + iTXA
            iTXA = 0
            Call IMView()
        End If
        If Math.Abs(iTYA) >= iIMHeightHalf - (1 + iGelResolution) Then
            iYA = iYA + iTYA
            iTYA = 0
            Call IMView()
        End If

    End Sub

#Region "Hue/Brightness/Saturation Stuff"

    ''' <summary>
    ''' Converts an RGB triple to hue in degrees and saturation and brightness in percent. Flag 0
    ''' writes the iHSB4 to iHSB6 set and flag 1 writes the A set; any other flag writes neither.
    ''' </summary>
    Private Sub IMRGBtoHSB(ByVal myRed As Integer, ByVal myGreen As Integer, ByVal myBlue As Integer, ByVal myFlag As Integer)

        Dim myHue As Double
        Dim myBright As Double
        Dim mySat As Double

        Dim myChroma As Double
        Dim myDelta As Double

        myChroma = 0
        myHue = 0

        myDelta = System.Math.Min(System.Math.Min(myRed, myGreen), myBlue)
        myChroma = System.Math.Max(System.Math.Max(myRed, myGreen), myBlue)
        myBright = myChroma

        ' myDelta held the minimum until here and now becomes max minus min. For (255,128,0) it is
        ' 255, giving saturation 100 and hue (128/255)*60 ≈ 30.1.
        myDelta = myChroma - myDelta

        mySat = 0
        If Not myChroma = 0 Then
            mySat = 255 * myDelta / myChroma
        End If

        If Not (mySat = 0) Then
            'chromatic color
            If (CDbl(myRed) = myChroma) Then
                ' resulting color between yellow and magenta
                myHue = ((myGreen - myBlue) / myDelta)
            ElseIf (CDbl(myGreen) = myChroma) Then
                ' resulting color between cyan and yellow
                myHue = (2 + (myBlue - myRed) / myDelta)
            ElseIf (CDbl(myBlue) = myChroma) Then
                ' resulting color between magenta and cyan
                myHue = (4 + (myRed - myGreen) / myDelta)
            End If
        Else
            ' For a grey input this -1 becomes -60 after scaling, then 300 after the wrap below.
            myHue = -1
        End If

        myHue *= 60
        If (myHue < 0) Then myHue += 360

        If myFlag = 0 Then

            iHSB4 = myHue
            iHSB5 = mySat * 100 / 255
            iHSB6 = myBright * 100 / 255

        End If

        If myFlag = 1 Then

            iHSB4A = myHue
            iHSB5A = mySat * 100 / 255
            iHSB6A = myBright * 100 / 255

        End If

    End Sub

#End Region

#End Region

End Class
