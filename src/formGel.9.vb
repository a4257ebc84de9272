Option Strict Off
Option Explicit On

Imports System
Imports System.Math
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports DTI.ImageMan
Imports System.Windows.Forms
Imports DTI.ImageMan.Commands
Imports DTI.ImageMan.Codecs

Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    Private Sub IMLoadImageGel()
        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler

        Dim cImageNameGelLocal As String
        Dim cImageNameGelShortLocal As String
        Dim cImageNameGelPathLocal As String
        Dim iTempA As Integer

        cImageNameGelLocal = cImageNameGel
        cImageNameGelShortLocal = cImageNameGelShort
        cImageNameGelPathLocal = cImageNameGelPath

        If cDigMode = "G" Then

            If bDemo = True Then

                iLocalExit = 0
                cSetupPage = "GelDemoSetup"
                formGelSetup.PanelGelDemoSetup.Size = formGelSetup.PictureBoxGelDemoSetup.BackgroundImage.Size
                ' The form's outer size is the panel size plus the frame. For example, a form 520
                ' wide with a 504 client area has a 16 pixel frame, so a 600 pixel panel needs a
                ' 616 wide form.
                formGelSetup.Width = formGelSetup.PanelGelDemoSetup.Width + (formGelSetup.Width - formGelSetup.ClientSize.Width)
                formGelSetup.Height = formGelSetup.PanelGelDemoSetup.Height + (formGelSetup.Height - formGelSetup.ClientSize.Height)
                formGelSetup.ShowDialog()
                formGelSetup.Dispose()
                System.Windows.Forms.Application.DoEvents()
                iLocalExit = 0
                ' A cancel chosen in the demo setup dialog ends the load before any file is
                ' opened.
                If iCancelFlag = 1 Then Exit Sub

            End If

            ' The file dialog is shown only when not bypassed, and then only outside demo mode or
            ' when the demo placeholder name is still set.
            If iBypass = 0 And (bDemo = False Or cImageNameGel = "Your Demo Image") Then

                formMain.MyDelay(100)

                ' The name stays empty unless a file is actually chosen.
                cImageNameGel = ""
                OpenImageDialogGel.Title = "Open Image File to Analyze"
                If System.Windows.Forms.DialogResult.OK = OpenImageDialogGel.ShowDialog(Me) Then
                    cImageNameGel = OpenImageDialogGel.FileName
                    System.Windows.Forms.Application.DoEvents()
                Else
                    ' Cancelling the dialog clears the mode and sets iCancelFlag, so callers stop
                    ' the load sequence.
                    cDigMode = ""
                    iCancelFlag = 1
                    Exit Sub
                End If

            End If

        End If

        cImageNameGelPath = ""
        cImageNameGelShort = ""
        If cImageNameGel <> "" Then
            ' The loop scans backwards for the last backslash. The path keeps that backslash and
            ' the short name is everything after it. For example, "C:\gels\a.tif" gives "C:\gels\"
            ' and "a.tif". A name with no backslash leaves both empty.
            For iTempA = Len(cImageNameGel) To 1 Step -1
                If Mid(cImageNameGel, iTempA, 1) = "\" Then
                    cImageNameGelPath = Microsoft.VisualBasic.Left(cImageNameGel, iTempA)
                    cImageNameGelShort = Mid(cImageNameGel, iTempA + 1, Len(cImageNameGel) - iTempA)
                    Exit For
                End If
            Next iTempA
        End If

        If cImageNameGel <> "" Then
            Me.Cursor = Cursors.WaitCursor

            ImagemanGelMain.Images.LoadAttributes = True
            ImagemanGelMain.Images.Load(cImageNameGel)

            ImagemanGelMain.Refresh()

            Me.Cursor = Cursors.Default
        Else
            Dim result As Integer = System.Windows.Forms.MessageBox.Show("No image selected.", "No Image", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            iCancelFlag = 1
            Exit Sub
        End If

        Me.Cursor = Cursors.Default

        ' Only CurrentImage is used from here on, so the other images in a multi-image file are
        ' ignored.
        If ImagemanGelMain.Images.Count > 1 Then
            cMessage = "Caution! This image file contains " & ImagemanGelMain.Images.Count & " images." & vbCrLf & vbCrLf & _
                "This software will only analyze a single image." & vbCrLf & vbCrLf & _
                "Do you want to continue?"
            iMessageButton = System.Windows.Forms.MessageBox.Show(cMessage, "Multiple Images", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Exclamation)
            ' A result of 2 is DialogResult.Cancel.
            If iMessageButton = 2 Then
                iCancelFlag = 1
                Exit Sub
            End If
        End If

        If ImagemanGelMain.Images.Count = 0 OrElse ImagemanGelMain.Images.CurrentImage.Width = 0 OrElse ImagemanGelMain.Images.CurrentImage.Height = 0 OrElse cImageNameGel = "" Then
            cMessage = "Caution! No image loaded..." & vbCrLf & vbCrLf & _
                "Make sure the file selected is a standard format image file (e.g. TIF, JPG, BMP, GIF, etc)."
            Dim result As Integer = System.Windows.Forms.MessageBox.Show(cMessage, "Load Image", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            iCancelFlag = 1
            Exit Sub
        Else
            ' Images under 10 pixels on either side are rejected. This also keeps the later
            ' divisions by image width and height away from zero.
            If ImagemanGelMain.Images.CurrentImage.Width < 10 Or ImagemanGelMain.Images.CurrentImage.Height < 10 Then
                cMessage = "Unable to read image or image too small..." & vbCrLf & vbCrLf & _
                    "Try saving the image in a different format or as a larger image."
                Dim result As Integer = System.Windows.Forms.MessageBox.Show(cMessage, "Load Image", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                iCancelFlag = 1
                Exit Sub
            End If
            ' Images over 32000 pixels on a side are not rejected. The user may choose to
            ' continue.
            If ImagemanGelMain.Images.CurrentImage.Width > 32000 Or ImagemanGelMain.Images.CurrentImage.Height > 32000 Then
                cMessage = "Caution! This image is a very large image (" & ImagemanGelMain.Images.CurrentImage.Width & " x " & ImagemanGelMain.Images.CurrentImage.Height & _
                    ")..." & vbCrLf & vbCrLf & _
                    "You may want to consider using a lower resolution image." & vbCrLf & vbCrLf & _
                    "Do you want to continue?"
                iMessageButton = System.Windows.Forms.MessageBox.Show(cMessage, "Load Image", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Exclamation)
                If iMessageButton = 2 Then
                    iCancelFlag = 1
                    Exit Sub
                End If
            End If
        End If


        If cDigMode = "G" Then

            ' The analysis variables are reset only after every check has passed. Any earlier exit
            ' leaves the previous analysis state in place, even though the control may already
            ' hold the new file.
            Call ResetGelVariables()

        End If


        ' bImageLoaded is set only after the pixel bitmap exists. The scaling routines do nothing
        ' while it is False.
        bmpGetPixel = ImagemanGelMain.Images.CurrentImage.GetBitmapImage()
        bImageLoaded = True

        iImageWidth = ImagemanGelMain.Images.CurrentImage.Width
        iImageHeight = ImagemanGelMain.Images.CurrentImage.Height

        If ImagemanGelMain.Images.CurrentImage.BitDepth = 1 Then iGelImageColorMode = 1 '1-bit, monochrome
        If (ImagemanGelMain.Images.CurrentImage.BitDepth = 4 Or ImagemanGelMain.Images.CurrentImage.BitDepth = 8) And ImagemanGelMain.Images.CurrentImage.Palette.Grayscale = True Then iGelImageColorMode = 2 '4 or 8-bit, grayscale
        ' And binds tighter than Or here. So any depth above 8 becomes mode 3, including
        ' high-depth grayscale, which is then only warned about below. A depth matched by none of
        ' these three lines, such as 2, leaves iGelImageColorMode at whatever value it held
        ' before.
        If (ImagemanGelMain.Images.CurrentImage.BitDepth = 4 Or ImagemanGelMain.Images.CurrentImage.BitDepth = 8) And ImagemanGelMain.Images.CurrentImage.Palette.Grayscale = False Or ImagemanGelMain.Images.CurrentImage.BitDepth > 8 Then iGelImageColorMode = 3 '4 or 8-bit, indexed color, or 16 through 24 bit RGB
        ' This is a warning only. The image still loads, in colour mode 3.
        If ImagemanGelMain.Images.CurrentImage.BitDepth > 8 And ImagemanGelMain.Images.CurrentImage.Palette.Grayscale = True Then
            'NOTE: Although Imageman 8.1.0 supports up to 32-bit images for grayscale, at this time, the Imageman grayscale filters, including Contrast and Brightness,
            'only support using up to 8-bit grayscale.
            cMessage = "This image appears to be a " & ImagemanGelMain.Images.CurrentImage.BitDepth & "-bit grayscale image." & vbCrLf & vbCrLf & _
                "The maximum grayscale bit depth supported by this softwaree is 8-bit grayscale."
            Dim result As Integer = System.Windows.Forms.MessageBox.Show(cMessage, "Grayscale Bit Depth", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If


        iIMWidth = (ImagemanGelMain.Width - 2)
        iIMHeight = (ImagemanGelMain.Height - 2)
        iIMWidthHalf = iIMWidth / 2
        iIMHeightHalf = iIMHeight / 2

        PictureBoxGelMain.BackColor = Color.White
        ' Only view types 1 and -1 are re-applied here, which rebuilds that view for the new
        ' image.
        If iGelViewType = 1 Then Call mnuGelView1_Click(Nothing, System.EventArgs.Empty)
        If iGelViewType = -1 Then Call mnuGelView0_Click(Nothing, System.EventArgs.Empty)
        ' The clone offsets cannot exceed the image dimensions.
        NumericUpDownCloneHoriz.Maximum = iImageWidth
        NumericUpDownCloneVert.Maximum = iImageHeight
        System.Windows.Forms.Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMLoadImageGel"
        ' Any runtime error in the load is reported with this location and treated as a cancelled
        ' load.
        Call GeneralErrorHandler()
        iCancelFlag = 1
    End Sub


    Private Sub IMScaleFull()
        'Purpose: Scales the image within imman control but does not alter the image related to ImagemanGelMain.Images.CurrentImage.

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler

        Dim h As Integer
        Dim w As Integer
        Dim sc As ScaleCommand
        Dim rect As Rectangle
        Dim imReference As ImImage = Nothing
        Dim opts As ScaleOptions

        If bImageLoaded = False Then Exit Sub

        ' The source area is the whole current image, so the full image is stretched into the
        ' picture box. The loaded image itself is left unchanged.
        rect.X = 0
        rect.Y = 0
        rect.Width = ImagemanGelMain.Images.CurrentImage.Width
        rect.Height = ImagemanGelMain.Images.CurrentImage.Height

        ' The drawing surfaces are rebuilt only when the client size differs from the size seen on
        ' the previous call. The stored size is updated afterwards, so an unchanged size skips the
        ' rebuild.
        If PictureBoxGelMain.ClientSize.Width <> iPBWidthRef Or PictureBoxGelMain.ClientSize.Height <> iPBHeightRef Then
            Call PBSetPictureSize()
            Call PBCreateMainBitmapTest()
        End If
        iPBWidthRef = PictureBoxGelMain.ClientSize.Width
        iPBHeightRef = PictureBoxGelMain.ClientSize.Height

        w = PictureBoxGelMain.ClientSize.Width
        h = PictureBoxGelMain.ClientSize.Height

        sc = New ScaleCommand(w, h, opts)

        'Set the Bounding rectangle
        sc.SourceArea = rect

        'Set to true for maximum resolution bestfit else it uses the largest image to build the thumbnail from. 
        'This is a trade off between speed and accuracy. 
        sc.BestFit = False


        'At last process the command
        imReference = sc.Process(ImagemanGelMain.Images.CurrentImage)

        ' The scaled copy is drawn into the persistent bitmap, not onto the screen, and is
        ' disposed once drawn.
        If Not (imReference Is Nothing) Then
            imReference.Draw(gphMainPersist, New Rectangle(0, 0, w, h))
            imReference.Dispose()
        End If


        iPanelWidth = w
        iPanelHeight = h

        iIMWidth = (ImagemanGelMain.Width - 2)
        iIMHeight = (ImagemanGelMain.Height - 2)
        iIMWidthHalf = iIMWidth / 2
        iIMHeightHalf = iIMHeight / 2
        iShiftPixelX = 0
        iShiftPixelY = 0
        ' The shift is half of one source pixel's on-screen size, and the horizontal one always
        ' rounds down. For example, a panel 800 wide showing an image 200 wide gives 800 / 200 / 2
        ' = 2. A panel 500 wide showing 200 gives 1.25, which becomes 1. The divisor is never
        ' zero, because loading rejects images narrower than 10 pixels.
        If iPanelWidth > iImageWidth Then
            iShiftPixelX = CInt(Math.Floor(((iPanelWidth / iImageWidth / 2))))
        End If
        If iPanelHeight > iImageHeight Then
            ' The vertical shift rounds down only when the panel height is an exact multiple of
            ' the image height. Otherwise it rounds up. For example, 600 / 200 = 3 gives
            ' Floor(1.5) = 1, while 500 / 200 = 2.5 gives Ceiling(1.25) = 2. A horizontal shift of
            ' 1 for the same numbers would differ, so keep the two rules apart if either is
            ' changed.
            If (iPanelHeight / iImageHeight) = CInt(iPanelHeight / iImageHeight) Then
                iShiftPixelY = CInt(Math.Floor(((iPanelHeight / iImageHeight / 2))))
            Else
                iShiftPixelY = CInt(Math.Ceiling(((iPanelHeight / iImageHeight / 2))))
            End If
        End If

        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.HorizontalScroll.SmallChange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.HorizontalScroll.Minimum. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.HorizontalScroll.Maximum. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If CInt((PanelGelMain.HorizontalScroll.Maximum - PanelGelMain.HorizontalScroll.Minimum) / PanelGelMain.HorizontalScroll.SmallChange) > 100 Then
            ' When the scroll range spans more than 100 SmallChange steps, the step becomes one
            ' hundredth of the range. For example, a range of 5000 with SmallChange 10 is 500
            ' steps, so the step becomes 50.
            iScrollStepHorizontal = Abs(CInt((PanelGelMain.HorizontalScroll.Maximum - PanelGelMain.HorizontalScroll.Minimum) / 100))
            'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.HorizontalScroll.SmallChange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Else
            iScrollStepHorizontal = PanelGelMain.HorizontalScroll.SmallChange
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.VerticalScroll.Maximum. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.VerticalScroll.Minimum. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.VerticalScroll.SmallChange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If CInt((PanelGelMain.VerticalScroll.Maximum - PanelGelMain.VerticalScroll.Minimum) / PanelGelMain.VerticalScroll.SmallChange) > 100 Then
            iScrollStepVertical = Abs(CInt((PanelGelMain.VerticalScroll.Maximum - PanelGelMain.VerticalScroll.Minimum) / 100))
            'UPGRADE_WARNING: Couldn't resolve default property of object PanelGelMain.VerticalScroll.SmallChange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Else
            iScrollStepVertical = PanelGelMain.VerticalScroll.SmallChange
        End If

        ' A zero or tiny scroll range can yield a step of 0 above, so the step is held at 1 or
        ' more.
        If iScrollStepHorizontal < 1 Then iScrollStepHorizontal = 1
        If iScrollStepVertical < 1 Then iScrollStepVertical = 1

        ' The picture box is refreshed only while its panel is shown.
        If PanelGelMain.Visible = True Then
            PictureBoxGelMain.Refresh()
            PictureBoxGelMain.Visible = True
        End If

        Exit Sub

ErrorHandler:
        ' Unlike the load routine, a scaling error does not set iCancelFlag.
        cLocation = "formGel: IMScaleFull"
        Call GeneralErrorHandler()

    End Sub

    Private Sub IMScaleDensity()
        'Purpose: Scales the images within imman controls for the density line plot but does not alter the image related to ImagemanGelMain.Images.CurrentImage.

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler

        Dim h As Integer
        Dim w As Integer
        Dim sc As ScaleCommand
        Dim rect As Rectangle
        Dim imReference As ImImage = Nothing
        Dim opts As ScaleOptions

        If bImageLoaded = False Then Exit Sub

        rect.X = 0
        rect.Y = 0
        rect.Width = ImagemanGelMain.Images.CurrentImage.Width
        rect.Height = ImagemanGelMain.Images.CurrentImage.Height

        ' The bottom bitmap is rebuilt only when its client size has changed.
        If PictureBoxDensityBottom.ClientSize.Width <> iPBDensityBottomWidthRef Or PictureBoxDensityBottom.ClientSize.Height <> iPBDensityBottomHeightRef Then
            Call PBCreateDensityBottomBitmap()
        End If
        iPBDensityBottomWidthRef = PictureBoxDensityBottom.ClientSize.Width
        iPBDensityBottomHeightRef = PictureBoxDensityBottom.ClientSize.Height

        w = PictureBoxDensityBottom.ClientSize.Width
        h = PictureBoxDensityBottom.ClientSize.Height

        sc = New ScaleCommand(w, h, opts)

        'Set the Bounding rectangle
        sc.SourceArea = rect

        'Set to true for maximum resolution bestfit else it uses the largest image to build the thumbnail from. 
        'This is a trade off between speed and accuracy. 
        sc.BestFit = False


        'At last process the command
        imReference = sc.Process(ImagemanGelMain.Images.CurrentImage)

        If Not (imReference Is Nothing) Then
            imReference.Draw(gphDensityBottomPersist, New Rectangle(0, 0, w, h))
            imReference.Dispose()
        End If

        If PanelDensityBottom.Visible = True Then
            PictureBoxDensityBottom.Refresh()
            PictureBoxDensityBottom.Visible = True
        End If

        ' The side density plot samples only the current segment box rather than the whole image.
        ' X moves in by one only for boxes wider than 1, while Y always moves in by one. For
        ' example, left 10, right 40, top 5 and bottom 105 give a source area of (11, 6, 30, 100).
        If iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex) <= 1 Then rect.X = iGelBoxLeft(iSegBoxIndex) + 0
        If iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex) > 1 Then rect.X = iGelBoxLeft(iSegBoxIndex) + 1
        rect.Y = iGelBoxTop(iSegBoxIndex) + 1
        rect.Width = iGelBoxRight(iSegBoxIndex) - iGelBoxLeft(iSegBoxIndex)
        rect.Height = iGelBoxBottom(iSegBoxIndex) - iGelBoxTop(iSegBoxIndex)

        ' The side bitmap is rebuilt only when its client size has changed.
        If PictureBoxDensitySide.ClientSize.Width <> iPBDensitySideWidthRef Or PictureBoxDensitySide.ClientSize.Height <> iPBDensitySideHeightRef Then
            Call PBCreateDensitySideBitmap()
        End If
        iPBDensitySideWidthRef = PictureBoxDensitySide.ClientSize.Width
        iPBDensitySideHeightRef = PictureBoxDensitySide.ClientSize.Height

        w = PictureBoxDensitySide.ClientSize.Width
        h = PictureBoxDensitySide.ClientSize.Height

        sc = New ScaleCommand(w, h, opts)

        'Set the Bounding rectangle
        sc.SourceArea = rect

        'Set to true for maximum resolution bestfit else it uses the largest image to build the thumbnail from. 
        'This is a trade off between speed and accuracy. 
        sc.BestFit = False

        'At last process the command
        imReference = sc.Process(ImagemanGelMain.Images.CurrentImage)

        If Not (imReference Is Nothing) Then
            imReference.Draw(gphDensitySidePersist, New Rectangle(0, 0, w, h))
            imReference.Dispose()
        End If

        If PanelDensitySide.Visible = True Then
            PictureBoxDensitySide.Refresh()
            PictureBoxDensitySide.Visible = True
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formGel: IMScaleDensity"
        Call GeneralErrorHandler()

    End Sub


    Private Sub PBCreateMainBitmap()

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        If Not (bmpMainPersist Is Nothing) Then
            ' When the existing bitmap already matches the client size, both surfaces are only
            ' cleared. This avoids freeing and reallocating a possibly large bitmap.
            If bmpMainPersist.Width = PictureBoxGelMain.ClientSize.Width And bmpMainPersist.Height = PictureBoxGelMain.ClientSize.Height Then

                gphMainDirect.Clear(PictureBoxGelMain.BackColor)
                gphMainPersist.Clear(PictureBoxGelMain.BackColor)
                Exit Sub

            End If
        End If

        If Not (bmpMainPersist Is Nothing) Then
            bmpMainPersist.Dispose()
        End If
        If Not (gphMainPersist Is Nothing) Then
            gphMainPersist.Dispose()
        End If
        If Not (gphMainDirect Is Nothing) Then
            gphMainDirect.Dispose()
        End If
        If Not PictureBoxGelMain.Image Is Nothing Then
            PictureBoxGelMain.Image.Dispose()
            PictureBoxGelMain.Image = Nothing
        End If

        ' The direct graphics paints the control's screen surface and is lost on the next repaint.
        ' The persistent graphics draws into a bitmap that is shown as the box's Image, so its
        ' content survives repaints.
        gphMainDirect = PictureBoxGelMain.CreateGraphics
        bmpMainPersist = New Bitmap(PictureBoxGelMain.ClientSize.Width, PictureBoxGelMain.ClientSize.Height)
        gphMainPersist = Graphics.FromImage(bmpMainPersist)
        gphMainDirect.Clear(PictureBoxGelMain.BackColor)
        gphMainPersist.Clear(PictureBoxGelMain.BackColor)
        ' The bitmap becomes the box's Image, so the picture box repaints from it.
        PictureBoxGelMain.Image = bmpMainPersist

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBCreateMainBitmap"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' This creates a throwaway bitmap 2.5 times the picture box client size before the real one is
    ''' allocated. For example, a 2000 x 1500 client area tries 5000 x 3750. If that allocation
    ''' fails, the handler falls back to view type 1 instead of leaving the main view without a
    ''' surface.
    ''' </summary>
    Private Sub PBCreateMainBitmapTest()
        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        Dim picTest As System.Windows.Forms.PictureBox

        ' Sizes no larger in both directions than the last size that passed the probe skip the
        ' test and go straight to the real allocation.
        If PictureBoxGelMain.ClientSize.Width <= iTestMemoryWidth And PictureBoxGelMain.ClientSize.Height <= iTestMemoryHeight Then
            Call PBCreateMainBitmap()
            Exit Sub
        End If

        picTest = New PictureBox
        picTest.BackColor = Me.BackColor
        picTest.Location = New Point(ClientSize.Width - 10, ClientSize.Height - 10)
        picTest.Visible = True
        Me.Controls.Add(picTest)

        picTest.Width = PictureBoxGelMain.ClientSize.Width * 2.5
        picTest.Height = PictureBoxGelMain.ClientSize.Height * 2.5

        gphMainDirectTest = picTest.CreateGraphics
        'UPGRADE_WARNING: bmpMainPersistTest could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        bmpMainPersistTest = New Bitmap(picTest.ClientSize.Width, picTest.ClientSize.Height)
        'UPGRADE_WARNING: gphMainPersistTest could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        gphMainPersistTest = Graphics.FromImage(bmpMainPersistTest)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphMainPersistTest.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphMainPersistTest.Clear(picTest.BackColor)
        picTest.Image = bmpMainPersistTest

        ' Only whether the allocation succeeds matters. The probe's bitmap, graphics and control
        ' are released immediately afterwards.
        If Not (bmpMainPersistTest Is Nothing) Then
            bmpMainPersistTest.Dispose()
        End If
        If Not (gphMainPersistTest Is Nothing) Then
            gphMainPersistTest.Dispose()
        End If
        If Not (gphMainDirectTest Is Nothing) Then
            gphMainDirectTest.Dispose()
        End If
        If Not (picTest.Image Is Nothing) Then
            picTest.Image.Dispose()
            picTest.Image = Nothing
        End If
        Me.Controls.Remove(picTest)
        picTest.Dispose()
        ' This records the client size, not the 2.5x probe size, as the limit that later calls may
        ' skip testing under.
        iTestMemoryWidth = PictureBoxGelMain.ClientSize.Width
        iTestMemoryHeight = PictureBoxGelMain.ClientSize.Height
        Call PBCreateMainBitmap()

        Exit Sub

' Any error raised while probing lands here and is treated as a memory shortage. The probe objects
' are released, the test control is removed and the view is reset.
ErrorHandler:
        If Not (bmpMainPersistTest Is Nothing) Then
            bmpMainPersistTest.Dispose()
        End If
        If Not (gphMainPersistTest Is Nothing) Then
            gphMainPersistTest.Dispose()
        End If
        If Not (gphMainDirectTest Is Nothing) Then
            gphMainDirectTest.Dispose()
        End If
        If Not (picTest.Image Is Nothing) Then
            picTest.Image.Dispose()
            picTest.Image = Nothing
        End If
        cMessage = "The current Zoom Level of " & iGelViewType & "x and the current Window Size require more memory than is presently available in this portion of the application." & vbCrLf & vbCrLf & _
            "The application will Set Main Image View to... Maintain Aspect Ratio  |  1x Zoom"
        Dim result As Integer = System.Windows.Forms.MessageBox.Show(cMessage, "Memory Status Alert", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Err().Clear()
        Me.Controls.Remove(picTest)
        If Not (picTest Is Nothing) Then picTest.Dispose()
        Call mnuGelView1_Click(Nothing, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' This always frees and recreates the surfaces, even when the size has not changed.
    ''' </summary>
    Private Sub PBCreateDensityMainBitmap()

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        If Not (bmpDensityPersist Is Nothing) Then
            bmpDensityPersist.Dispose()
        End If
        If Not (gphDensityMainPersist Is Nothing) Then
            gphDensityMainPersist.Dispose()
        End If
        If Not (gphDensityMainDirect Is Nothing) Then
            gphDensityMainDirect.Dispose()
        End If
        If Not PictureBoxDensityMain.Image Is Nothing Then
            PictureBoxDensityMain.Image.Dispose()
            PictureBoxDensityMain.Image = Nothing
        End If

        gphDensityMainDirect = PictureBoxDensityMain.CreateGraphics
        'UPGRADE_WARNING: bmpDensityPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        bmpDensityPersist = New Bitmap(PictureBoxDensityMain.ClientSize.Width, PictureBoxDensityMain.ClientSize.Height)
        'UPGRADE_WARNING: gphDensityMainPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        gphDensityMainPersist = Graphics.FromImage(bmpDensityPersist)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphDensityMainDirect.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphDensityMainDirect.Clear(PictureBoxDensityMain.BackColor)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphDensityMainPersist.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphDensityMainPersist.Clear(PictureBoxDensityMain.BackColor)
        PictureBoxDensityMain.Image = bmpDensityPersist

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBCreateDensityBitmap"
        Call GeneralErrorHandler()

    End Sub

    Private Sub PBCreateDensityBottomBitmap()

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        If Not (bmpDensityBottomPersist Is Nothing) Then
            bmpDensityBottomPersist.Dispose()
        End If
        If Not (gphDensityBottomPersist Is Nothing) Then
            gphDensityBottomPersist.Dispose()
        End If
        If Not (gphDensityBottomDirect Is Nothing) Then
            gphDensityBottomDirect.Dispose()
        End If
        If Not PictureBoxDensityBottom.Image Is Nothing Then
            PictureBoxDensityBottom.Image.Dispose()
            PictureBoxDensityBottom.Image = Nothing
        End If

        gphDensityBottomDirect = PictureBoxDensityBottom.CreateGraphics
        'UPGRADE_WARNING: bmpDensityBottomPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        bmpDensityBottomPersist = New Bitmap(PictureBoxDensityBottom.ClientSize.Width, PictureBoxDensityBottom.ClientSize.Height)
        'UPGRADE_WARNING: gphDensityBottomPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        gphDensityBottomPersist = Graphics.FromImage(bmpDensityBottomPersist)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphDensityBottomDirect.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphDensityBottomDirect.Clear(PictureBoxDensityBottom.BackColor)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphDensityBottomPersist.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphDensityBottomPersist.Clear(PictureBoxDensityBottom.BackColor)
        PictureBoxDensityBottom.Image = bmpDensityBottomPersist

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBCreateDensityBottomBitmap"
        Call GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Unlike the other surfaces, the side density plot gets only a persistent bitmap surface. No
    ''' direct screen graphics is created here.
    ''' </summary>
    Private Sub PBCreateDensitySideBitmap()

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        If Not (bmpDensitySidePersist Is Nothing) Then
            bmpDensitySidePersist.Dispose()
        End If
        If Not (gphDensitySidePersist Is Nothing) Then
            gphDensitySidePersist.Dispose()
        End If
        If Not PictureBoxDensitySide.Image Is Nothing Then
            PictureBoxDensitySide.Image.Dispose()
            PictureBoxDensitySide.Image = Nothing
        End If

        'UPGRADE_WARNING: bmpDensitySidePersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        bmpDensitySidePersist = New Bitmap(PictureBoxDensitySide.ClientSize.Width, PictureBoxDensitySide.ClientSize.Height)
        'UPGRADE_WARNING: gphDensitySidePersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        gphDensitySidePersist = Graphics.FromImage(bmpDensitySidePersist)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphDensitySidePersist.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphDensitySidePersist.Clear(PictureBoxDensitySide.BackColor)
        PictureBoxDensitySide.Image = bmpDensitySidePersist

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBCreateDensitySideBitmap"
        Call GeneralErrorHandler()

    End Sub

    Private Sub PBCreateACGTBitmap()

        'UPGRADE_NOTE: On Error GoTo was upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9E6A401-A00E-476A-8118-0ACF43F2ECB2"'
        On Error GoTo ErrorHandler
        'Create bitmap image and define graphics context

        If Not (bmpACGTPersist Is Nothing) Then
            bmpACGTPersist.Dispose()
        End If
        If Not (gphACGTPersist Is Nothing) Then
            gphACGTPersist.Dispose()
        End If
        If Not (gphACGTDirect Is Nothing) Then
            gphACGTDirect.Dispose()
        End If
        If Not PictureBoxACGT.Image Is Nothing Then
            PictureBoxACGT.Image.Dispose()
            PictureBoxACGT.Image = Nothing
        End If

        gphACGTDirect = PictureBoxACGT.CreateGraphics
        'UPGRADE_WARNING: bmpACGTPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        bmpACGTPersist = New Bitmap(PictureBoxACGT.ClientSize.Width, PictureBoxACGT.ClientSize.Height)
        'UPGRADE_WARNING: gphACGTPersist could not be verified. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="397A2CC3-A08F-44ED-A858-A67069EC9021"'
        gphACGTPersist = Graphics.FromImage(bmpACGTPersist)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphACGTDirect.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphACGTDirect.Clear(PictureBoxACGT.BackColor)
        'UPGRADE_WARNING: Couldn't resolve default property of object gphACGTPersist.Clear(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gphACGTPersist.Clear(PictureBoxACGT.BackColor)
        PictureBoxACGT.Image = bmpACGTPersist

        Exit Sub

ErrorHandler:
        cLocation = "formGel: PBCreateACGTBitmap"
        Call GeneralErrorHandler()

    End Sub

End Class
