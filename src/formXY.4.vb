' Loads an image file into the ImageMan viewer for digitizing, checks it, and records its size and
' colour class. It also keeps bmpGetPixel, a bitmap copy of the viewer's current image, in step
' with that image for pixel reads. IMScaleFull draws the whole image into the persistent
' picture-box graphics and works out pixel shifts and scroll steps, while the view routines scroll
' the viewer so a chosen point sits at its centre. The routines share form-wide state: name parts,
' iIMWidthHalf/iIMHeightHalf, imVX/imVY, and iXA/iYA with pending offsets iTXA/iTYA. IMLoadImageXY
' sets bImageLoaded, bmpGetPixel and the half sizes that the other routines read, and it signals a
' cancelled or failed load by setting iCancelFlag to 1.
Imports DTI.ImageMan
Imports DTI.ImageMan.Commands

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    Private r As Integer
    Private x As String

    ''' <summary>
    ''' In digitize mode ("D") this may first show the demo setup dialog and then the open-file
    ''' dialog. It splits the chosen name into folder and short name, loads the file, and rejects
    ''' empty or tiny images. It warns about multi-image files and images over 32000 pixels, then
    ''' classifies the colour type and refreshes the view; any error also sets iCancelFlag to 1.
    ''' </summary>
    Private Sub IMLoadImageXY()
        On Error GoTo ErrorHandler

        ' The previous name parts are kept so that cancelling the open dialog can put them back.
        Dim cImageNameXYOld, cImageNameXYShortOld, cImageNameXYPathOld As String
        cImageNameXYOld = cImageNameXY
        cImageNameXYShortOld = cImageNameXYShort
        cImageNameXYPathOld = cImageNameXYPath
        If cDigMode = "D" Then
            If bDemo Then
                iLocalExit = 0
                cSetupPage = "XYDemoSetup"
                ' The panel takes the size of its background image, and the form grows by its
                ' border and title size (outer size minus client size). For example, a form 516
                ' wide with client width 500 and a 600-wide panel becomes 616 wide.
                formXYSetup.PanelXYDemoSetup.Size = _
                    formXYSetup.PictureBoxXYDemoSetup.BackgroundImage.Size
                formXYSetup.Width = formXYSetup.PanelXYDemoSetup.Width + _
                    (formXYSetup.Width - formXYSetup.ClientSize.Width)
                formXYSetup.Height = formXYSetup.PanelXYDemoSetup.Height + _
                    (formXYSetup.Height - formXYSetup.ClientSize.Height)
                formXYSetup.ShowDialog()
                formXYSetup.Dispose()
                System.Windows.Forms.Application.DoEvents()
                iLocalExit = 0
                ' A cancel flag of 1 after the setup dialog stops the load before any file is
                ' chosen.
                If iCancelFlag = 1 Then Exit Sub
            End If
            ' The file dialog appears only when iBypass is 0, and in demo mode only while the name
            ' still holds the placeholder "Your Demo Image". Otherwise the existing cImageNameXY
            ' is loaded as it stands.
            If iBypass = 0 And (bDemo = False Or _
            (bDemo And cImageNameXY = "Your Demo Image")) Then
                formMain.MyDelay(100)
                ' The name is cleared first, so after a cancel it stays empty unless the return
                ' menu item is enabled and the old parts are restored.
                cImageNameXY = ""
                OpenImageDialogXY.Title = "Open Image File to Digitize"
                If DialogResult.OK = OpenImageDialogXY.ShowDialog(Me) Then
                    cImageNameXY = OpenImageDialogXY.FileName
                    System.Windows.Forms.Application.DoEvents()
                Else
                    If formMain.mnuMainDigitizeReturn.Enabled = True Then
                        cImageNameXY = cImageNameXYOld
                        cImageNameXYShort = cImageNameXYShortOld
                        cImageNameXYPath = cImageNameXYPathOld
                    End If
                    cDigMode = ""
                    iCancelFlag = 1
                    Exit Sub
                End If
            End If
            ' The bypass path loads a fixed demo file and forces a known set of scan, view and
            ' line settings, then reapplies the zoom properties and menu checks.
            If iBypass > 0 And _
                (bDemo = False Or _
                (bDemo And cImageNameXY = "Your Demo Image")) Then
                cImageNameXY = "c:\temp\Demo-curve.tif"
                iXYScanModeType = 4
                iXYScanModeValue = 9
                iXYViewType = 1
                iXYColorType = 3
                iXYScaleType = 1
                iXYPointMethod = 1
                iXYLineSide = 1
                iXYGridFilter = 1
                iXYLineDirection = 1
                iXYLineAlgorithm = 1
                iXYSpeed = 2
                SetZoomProperties()
                XYMenuCheck()
            End If
        End If
        ' Both parts are reset before the backward scan, so a name with no backslash leaves them
        ' empty. For "C:\data\plot.tif" the last backslash is at position 8, which gives a path of
        ' "C:\data\" with its trailing backslash and a short name of "plot.tif".
        cImageNameXYPath = ""
        cImageNameXYShort = ""
        Dim iCount As Integer
        If cImageNameXY <> "" Then
            For iCount = Len(cImageNameXY) To 1 Step -1
                If Mid(cImageNameXY, iCount, 1) = "\" Then
                    cImageNameXYPath = Microsoft.VisualBasic.Left(cImageNameXY, iCount)
                    cImageNameXYShort = Mid(cImageNameXY, iCount + 1, Len(cImageNameXY) - iCount)
                    Exit For
                End If
            Next
        End If
        If cImageNameXY <> "" Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ImagemanXYMain.Images.LoadAttributes = True
            ImagemanXYMain.Images.Load(cImageNameXY)
            ImagemanXYMain.Refresh()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            MessageBox.Show("No image selected.", "No Image", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            iCancelFlag = 1
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Only the current image is used, so the user may cancel when the file holds several.
        If ImagemanXYMain.Images.Count > 1 Then
            cMessage = "Caution! This image file contains " & ImagemanXYMain.Images.Count & " images." & vbCrLf & vbCrLf & _
                "This software will only digitize a single image." & vbCrLf & vbCrLf & _
                "Do you want to continue?"

            iMessageButton = MessageBox.Show(cMessage, "Multiple Images", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            If iMessageButton = DialogResult.Cancel Then
                iCancelFlag = 1
                Exit Sub
            End If
        End If
        ' OrElse checks Count first, so CurrentImage is never read when nothing loaded.
        If ImagemanXYMain.Images.Count = 0 OrElse _
        ImagemanXYMain.Images.CurrentImage.Width = 0 OrElse _
        ImagemanXYMain.Images.CurrentImage.Height = 0 OrElse _
        cImageNameXY = "" Then
            cMessage = "Caution! No image loaded..." & vbCrLf & vbCrLf & _
                "Make sure the file selected is a standard format image file (e.g. TIF, JPG, BMP, GIF, etc)."
            MessageBox.Show(cMessage, "Load Image", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            iCancelFlag = 1
            Exit Sub
        End If
        ' An image under 10 pixels on either side is rejected outright, while one over 32000 only
        ' asks for confirmation.
        If ImagemanXYMain.Images.CurrentImage.Width < 10 Or _
        ImagemanXYMain.Images.CurrentImage.Height < 10 Then
            cMessage = "Unable to read image or image too small..." & vbCrLf & vbCrLf & _
                "Try saving the image in a different format or as a larger image."
            MessageBox.Show(cMessage, "Load Image", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            iCancelFlag = 1
            Exit Sub
        End If
        If ImagemanXYMain.Images.CurrentImage.Width > 32000 Or _
        ImagemanXYMain.Images.CurrentImage.Height > 32000 Then
            cMessage = "Caution! This image is a very large image (" & ImagemanXYMain.Images.CurrentImage.Width & _
                " x " & ImagemanXYMain.Images.CurrentImage.Height & ")..." & vbCrLf & vbCrLf & _
                "You may want to consider using a lower resolution image." & vbCrLf & vbCrLf & _
                "Do you want to continue?"

            iMessageButton = MessageBox.Show(cMessage, "Load Image", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            If iMessageButton = DialogResult.Cancel Then
                iCancelFlag = 1
                Exit Sub
            End If
        End If

        ' Digitizing state is reset only in digitize mode, and only after the image has passed
        ' every check.
        If cDigMode = "D" Then
            ResetXYVariables()
        End If
        ' Other routines read pixels through this bitmap copy, and IMProcessImage replaces it
        ' whenever the image is changed.
        bmpGetPixel = ImagemanXYMain.Images.CurrentImage.GetBitmapImage
        bImageLoaded = True
        iImageWidth = ImagemanXYMain.Images.CurrentImage.Width
        iImageHeight = ImagemanXYMain.Images.CurrentImage.Height
        ' Colour class: 1 is 1-bit, 2 is a 4- or 8-bit grayscale palette, 3 is a 4- or 8-bit
        ' colour palette or any depth above 8. And binds tighter than Or, so the third test reads
        ' (4 or 8 bit And not grayscale) Or deeper than 8. Other depths, such as 2-bit, leave
        ' iXYImageColorType unchanged.
        If ImagemanXYMain.Images.CurrentImage.BitDepth = 1 Then
            iXYImageColorType = 1
        End If
        If (ImagemanXYMain.Images.CurrentImage.BitDepth = 4 Or ImagemanXYMain.Images.CurrentImage.BitDepth = 8) And ImagemanXYMain.Images.CurrentImage.Palette.Grayscale Then
            iXYImageColorType = 2
        End If
        If (ImagemanXYMain.Images.CurrentImage.BitDepth = 4 Or ImagemanXYMain.Images.CurrentImage.BitDepth = 8) And Not ImagemanXYMain.Images.CurrentImage.Palette.Grayscale Or ImagemanXYMain.Images.CurrentImage.BitDepth > 8 Then
            iXYImageColorType = 3
        End If
        ' A grayscale image deeper than 8 bits is still classed as 3, and only a warning is shown.
        If ImagemanXYMain.Images.CurrentImage.BitDepth > 8 And ImagemanXYMain.Images.CurrentImage.Palette.Grayscale Then
            cMessage = "This image appears to be a " & ImagemanXYMain.Images.CurrentImage.BitDepth & "-bit grayscale image." & vbCrLf & vbCrLf & _
                "The maximum grayscale bit depth supported by this softwaree is 8-bit (256) grayscale."
            MessageBox.Show(cMessage, "Grayscale Bit Depth", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' The viewer size less 2 is halved so that the view routines can subtract the half sizes
        ' from a point and centre it.
        iIMWidth = ImagemanXYMain.Width - 2
        iIMHeight = ImagemanXYMain.Height - 2
        iIMWidthHalf = iIMWidth / 2
        iIMHeightHalf = iIMHeight / 2
        PictureBoxXYMain.BackColor = System.Drawing.Color.White
        ' A view type of 1 or -1 replays the matching menu handler to lay out the view for the new
        ' image.
        If iXYViewType = 1 Then
            Call mnuXYView1_Click(Nothing, System.EventArgs.Empty)
        End If
        If iXYViewType = -1 Then
            Call mnuXYView0_Click(Nothing, System.EventArgs.Empty)
        End If
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMLoadImage"
        GeneralErrorHandler()
        iCancelFlag = 1
    End Sub

    ''' <summary>
    ''' Scales the whole current image to the picture box's client size and draws it into
    ''' gphPersist, then updates the panel size, pixel shifts and scroll steps. It does nothing
    ''' until an image has loaded.
    ''' </summary>
    Private Sub IMScaleFull()
        On Error GoTo ErrorHandler

        If Not bImageLoaded Then
            Exit Sub
        End If
        Dim iImageWidth_Renamed As Integer
        Dim iImageHeight_Renamed As Integer
        Dim command As ScaleCommand
        Dim bitnew As ImImage = Nothing
        ' The scale options go to the ScaleCommand at their default value.
        Dim uneccessary As ScaleOptions
        Dim area As Rectangle


        area.X = 0
        area.Y = 0
        area.Width = ImagemanXYMain.Images.CurrentImage.Width
        area.Height = ImagemanXYMain.Images.CurrentImage.Height

        ' iPBWidthRef and iPBHeightRef hold the last client size seen, so the picture size and
        ' main bitmap are rebuilt only after the box has been resized.
        If PictureBoxXYMain.ClientSize.Width <> iPBWidthRef Or PictureBoxXYMain.ClientSize.Height <> iPBHeightRef Then
            PBSetPictureSize()
            PBCreateMainBitmapTest()
        End If
        iPBWidthRef = PictureBoxXYMain.ClientSize.Width
        iPBHeightRef = PictureBoxXYMain.ClientSize.Height

        iImageWidth_Renamed = PictureBoxXYMain.ClientSize.Width
        iImageHeight_Renamed = PictureBoxXYMain.ClientSize.Height


        command = New ScaleCommand(iImageWidth_Renamed, iImageHeight_Renamed, uneccessary)
        ' The source area covers the whole image, so all of it is scaled to the client width and
        ' height.
        command.SourceArea = area
        command.BestFit = False
        bitnew = command.Process(ImagemanXYMain.Images.CurrentImage)

        ' The scaled image is drawn and disposed only when Process returned one.
        If Not bitnew Is Nothing Then
            bitnew.Draw(gphPersist, New Rectangle(0, 0, iImageWidth_Renamed, iImageHeight_Renamed))
            bitnew.Dispose()
        End If


        iPanelWidth = iImageWidth_Renamed
        iPanelHeight = iImageHeight_Renamed

        iIMWidth = ImagemanXYMain.Width - 2
        iIMHeight = ImagemanXYMain.Height - 2

        iIMWidthHalf = iIMWidth / 2
        iIMHeightHalf = iIMHeight / 2

        ' The shift is half the enlargement factor when the panel is larger than the image. For
        ' width 1000 over 400 the ratio is 2.5, and Int(1.25) gives 1. Vertically a whole ratio
        ' rounds down (1200/400 gives Int(1.5) = 1), and any other ratio rounds up (900/400 gives
        ' -Int(-1.125) = 2).
        iShiftPixelX = 0
        iShiftPixelY = 0
        If iPanelWidth > iImageWidth Then
            iShiftPixelX = Int((iPanelWidth / iImageWidth) / 2)
        End If
        If iPanelHeight > iImageHeight Then
            If iPanelHeight / iImageHeight = CInt(iPanelHeight / iImageHeight) Then
                iShiftPixelY = Int((iPanelHeight / iImageHeight) / 2)
            Else
                iShiftPixelY = -Int(-(iPanelHeight / iImageHeight) / 2)
            End If
        End If
        ' When the range would take more than 100 small changes, the step becomes one hundredth of
        ' the range. For example, a range of 5000 with SmallChange 10 is 500 changes, so the step
        ' is 50; otherwise the step is SmallChange itself.
        If CInt((PanelXYMain.HorizontalScroll.Maximum - PanelXYMain.HorizontalScroll.Minimum) / PanelXYMain.HorizontalScroll.SmallChange) > 100 Then
            iScrollStepHorizontal = Math.Abs(CInt((PanelXYMain.HorizontalScroll.Maximum - PanelXYMain.HorizontalScroll.Minimum) / 100))
        Else
            iScrollStepHorizontal = PanelXYMain.HorizontalScroll.SmallChange
        End If
        If CInt((PanelXYMain.VerticalScroll.Maximum - PanelXYMain.VerticalScroll.Minimum) / PanelXYMain.VerticalScroll.SmallChange) > 100 Then
            iScrollStepVertical = Math.Abs(CInt((PanelXYMain.VerticalScroll.Maximum - PanelXYMain.VerticalScroll.Minimum) / 100))
        Else
            iScrollStepVertical = PanelXYMain.VerticalScroll.SmallChange
        End If
        ' A floor of 1 makes sure each scroll step moves.
        If iScrollStepHorizontal < 1 Then iScrollStepHorizontal = 1
        If iScrollStepVertical < 1 Then iScrollStepVertical = 1
        ' The picture box is refreshed and shown only while the panel is visible.
        If PanelXYMain.Visible Then
            PictureBoxXYMain.Refresh()
            PictureBoxXYMain.Visible = True
        End If
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMScaleFull"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Scrolls the viewer so that (iXA, iYA) is at its centre and hides the crosshair lines. For
    ''' example, iXA 500 with a half width of 200 gives a left origin of 300.
    ''' </summary>
    Private Sub IMView()
        imScaleLeft = iXA - iIMWidthHalf
        imScaleTop = iYA - iIMHeightHalf
        ImagemanXYMain.ScrollableOrigin = New Point(imScaleLeft, imScaleTop)
        ImagemanXYMain.Refresh()
        If LinepbXYIMHoriz.Visible Or LinepbXYIMVert.Visible Then
            LinepbXYIMHoriz.Visible = False
            LinepbXYIMVert.Visible = False
        End If
    End Sub

    Private Sub IMView2()
        'imView2 - Use where iYA is variable in the imScaleTop calculation
        imScaleLeft = iXA - iIMWidthHalf
        ' Every caller has just set iYA (with iTYA cleared), so the view centres on it.
        imScaleTop = iYA - iIMHeightHalf
        ' The origin and line handling are the same as in IMView.
        ImagemanXYMain.ScrollableOrigin = New Point(imScaleLeft, imScaleTop)
        ImagemanXYMain.Refresh()
        If LinepbXYIMHoriz.Visible Or LinepbXYIMVert.Visible Then
            LinepbXYIMHoriz.Visible = False
            LinepbXYIMVert.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Once a pending offset reaches the half view size less (1 + iXYResolution), it is folded into
    ''' the anchor and cleared, bSearchFlag is set, and the view is recentred. With a half width of
    ''' 200 and a resolution of 2 the threshold is 197, so iXA 500 with iTXA 198 becomes iXA 698
    ''' with iTXA 0.
    ''' </summary>
    Private Sub IMRange()
        If System.Math.Abs(iTXA) >= iIMWidthHalf - (1 + iXYResolution) Then
            iXA = iXA + iTXA
            iTXA = 0
            bSearchFlag = True

            Call IMView()
        End If
        If System.Math.Abs(iTYA) >= iIMHeightHalf - (1 + iXYResolution) Then
            iYA = iYA + iTYA
            iTYA = 0
            bSearchFlag = True
            Call IMView()
        End If
        ' For scan mode 2 with dashed method 1, this pumps events until iLocalExit is 1 or no part
        ' of the test holds. By precedence the test is: direction 1 with the current x right of
        ' imVXTemp, or direction 2 with it left of imVXTemp, or iVSDum equal to 0.
        If iXYScanModeType = 2 And iXYDashedMethod = 1 Then
            System.Windows.Forms.Application.DoEvents()
            iVSDumCount = 1
            Do Until iLocalExit = 1
                If iXYLineDirection = 1 And iXA + iTXA > imVXTemp Or iVSDum = 0 Or (iXYLineDirection = 2 And iXA + iTXA < imVXTemp Or iVSDum = 0) Then
                    System.Windows.Forms.Application.DoEvents()
                Else
                    Exit Do
                End If
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Converts the image toward the target class in iXYImageColorTypeTemp: 1 gives 1-bit, 2 gives
    ''' 8-bit and 3 gives 24-bit, each with dithering 0. It then reclassifies using the same rules
    ''' as the load, with the menus switched off while the work runs.
    ''' </summary>
    Private Sub IMConvertBitDepth()
        On Error GoTo ErrorHandler
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call XYMenuOff()
        Dim command As ModifyBitDepthCommand
        command = New ModifyBitDepthCommand()

        If iXYImageColorTypeTemp = 1 Then
            command.BitDepth = 1
            command.PaletteOption = 16
            command.DitherOption = 0
            Call IMProcessImage(command)
        End If
        If iXYImageColorTypeTemp = 2 Then
            command.BitDepth = 8
            command.PaletteOption = 8
            command.DitherOption = 0
            Call IMProcessImage(command)
        End If
        If iXYImageColorTypeTemp = 3 Then
            command.BitDepth = 24
            command.PaletteOption = 16
            command.DitherOption = 0
            Call IMProcessImage(command)
        End If

        If ImagemanXYMain.Images.CurrentImage.BitDepth = 1 Then
            iXYImageColorType = 1
        End If
        If (ImagemanXYMain.Images.CurrentImage.BitDepth = 4 Or ImagemanXYMain.Images.CurrentImage.BitDepth = 8) And ImagemanXYMain.Images.CurrentImage.Palette.Grayscale Then
            iXYImageColorType = 2
        End If
        If (ImagemanXYMain.Images.CurrentImage.BitDepth = 4 Or ImagemanXYMain.Images.CurrentImage.BitDepth = 8) And Not ImagemanXYMain.Images.CurrentImage.Palette.Grayscale Or ImagemanXYMain.Images.CurrentImage.BitDepth > 8 Then
            iXYImageColorType = 3
        End If
        Call XYMenuOn()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMModifyBitDepth"
        GeneralErrorHandler()
    End Sub


    ''' <summary>
    ''' Applies the processor only when one is given and an image is loaded, then takes a fresh
    ''' bitmap copy of the current image in either case.
    ''' </summary>
    Private Sub IMProcessImage(ByVal processor As IProcessImage)
        On Error GoTo ErrorHandler
        Dim iProcess As Integer
        If processor Is Nothing OrElse ImagemanXYMain.Images.Count <= 0 Then
            iProcess = 0
        Else
            iProcess = 1
        End If
        ' iProcess is an Integer, so any nonzero value counts as True here.
        If iProcess Then
            ImagemanXYMain.Images.ProcessImage(processor)
            ImagemanXYMain.Refresh()
        End If
        ' The old bitmap is kept until the new one is taken. It is then disposed unless it is the
        ' very object just assigned.
        Dim bmpOld As IDisposable = bmpGetPixel
        bmpGetPixel = ImagemanXYMain.Images.CurrentImage.GetBitmapImage
        If Not bmpOld Is Nothing AndAlso Not bmpOld Is bmpGetPixel Then bmpOld.Dispose()
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMProcessImage"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Samples points along both diagonals of the image, adds selected colour channels of seven
    ''' nearby pixels per point, and builds iDemoRandom from the digits of that sum. The message
    ''' label and cursor show progress and are restored at the end.
    ''' </summary>
    Private Sub IMDemoCodeRandom()
        On Error GoTo ErrorHandler
        Dim sDemoSum As Single
        Dim sTemp As String
        Dim iCountX, iCountY As Integer
        sDemoSum = 0
        sTemp = LabelXYMessageMain.Text
        iDemoRandom = 0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        LabelXYMessageMain.Text = "Please Wait - Calculating Imagecode..."
        ' The step is one 25th of the width, so about 25 points are visited per diagonal. Points
        ' within 5 pixels of an edge are skipped so that the ±3 pixel reads stay inside the
        ' bitmap.
        For iCountX = 1 To iImageWidth Step iImageWidth / 25
            imVX = iCountX
            imVY = iCountX / iImageWidth * iImageHeight
            If imVX >= 5 And imVX < iImageWidth - 5 And imVY >= 5 And imVY < iImageHeight - 5 Then
                ' Each sample point is scrolled to the viewer centre before its pixels are read.
                Call IMMoveWithoutCrosshair()
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX, imVY).R
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 1, imVY + 1).G
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 1, imVY - 1).B
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 2, imVY + 2).R
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 2, imVY - 2).G
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 3, imVY + 3).B
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 3, imVY - 3).R
            End If
        Next iCountX
        ' The second pass walks the other diagonal, from the bottom-left corner upward, because
        ' imVY is the height minus the scaled x.
        For iCountY = 1 To iImageWidth Step iImageWidth / 25
            imVX = iCountY
            imVY = iImageHeight - iCountY / iImageWidth * iImageHeight
            If imVX >= 5 And imVX < iImageWidth - 5 And imVY >= 5 And imVY < iImageHeight - 5 Then
                Call IMMoveWithoutCrosshair()
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX, imVY).R
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 1, imVY + 1).G
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 1, imVY - 1).B
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 2, imVY + 2).R
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 2, imVY - 2).G
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX + 3, imVY + 3).B
                sDemoSum = sDemoSum + bmpGetPixel.GetPixel(imVX - 3, imVY - 3).R
            End If
        Next iCountY
        ' Characters 4 to 9 of the sum's text form are each passed through myCInt and added up,
        ' and a zero sum forces -999.
        For iCountX = 4 To 9
            iDemoRandom = iDemoRandom + myCInt(Mid(CStr(sDemoSum), iCountX, 1))
        Next iCountX
        If sDemoSum = 0 Then iDemoRandom = -999
        ' The routine finishes with the view centred on the middle of the image and the crosshair
        ' shown.
        imVX = iImageWidth / 2
        imVY = iImageHeight / 2
        IMMoveWithCrosshair()
        LabelXYMessageMain.Text = sTemp
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMDemoCodeRandom"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Centres the viewer on (imVX, imVY) without touching the crosshair lines. bSkipMove stays
    ''' True only while the origin changes and the viewer refreshes.
    ''' </summary>
    Private Sub IMMoveWithoutCrosshair()
        On Error GoTo ErrorHandler
        bSkipMove = True
        imScaleLeft = imVX - iIMWidthHalf
        imScaleTop = imVY - iIMHeightHalf
        ImagemanXYMain.ScrollableOrigin = New Point(imScaleLeft, imScaleTop)
        ImagemanXYMain.Refresh()
        bSkipMove = False
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMMoveWithoutCrosshair"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Centres the viewer like IMMoveWithoutCrosshair, then makes both crosshair lines visible and
    ''' calls PBShowCrosshair before clearing bSkipMove.
    ''' </summary>
    Private Sub IMMoveWithCrosshair()
        On Error GoTo ErrorHandler
        bSkipMove = True
        imScaleLeft = imVX - iIMWidthHalf
        imScaleTop = imVY - iIMHeightHalf
        ImagemanXYMain.ScrollableOrigin = New Point(imScaleLeft, imScaleTop)
        ImagemanXYMain.Refresh()
        If Not LinepbXYIMHoriz.Visible Then
            LinepbXYIMHoriz.Visible = True
            LinepbXYIMVert.Visible = True
        End If
        Call PBShowCrosshair()
        bSkipMove = False
        Exit Sub
ErrorHandler:
        cLocation = "formXY: IMMoveWithCrosshair"
        GeneralErrorHandler()
    End Sub

End Class
