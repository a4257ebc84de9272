' Lets the user open one image file, change it with bit-depth, brightness, rotation, mirror and
' invert commands, and save it in a chosen format while the main form is hidden. Shown opens the
' file dialog at once. Each edit handler builds an imaging-library command and passes it to
' IMProcessImage, which applies it to the viewer's current image, refreshes the info label and
' marks the image as changed. Closing goes through CloseFormModify, which offers to save a changed
' image, records window bounds in shared globals and shows formMain again at those bounds. Shared
' globals such as iCancelFlag, cMessage, iMessageButton and cLocation carry results and error
' context between these routines.
Imports DTI.ImageMan
Imports DTI.ImageMan.Commands
Imports DTI.ImageMan.Codecs

Public Class formModify

    'Modify Image
    Private iLocalExit As Integer = 0
    Private iAutoExitFlag As Integer = 0

    ''' <summary>
    ''' Full path of the last file chosen in the open dialog. Restore reloads from this path, so it
    ''' must stay set after a successful open.
    ''' </summary>
    Private cImageNameModify As String = ""

    ''' <summary>
    ''' Set only around the call in mnuModifyRestore_Click, so that mnuModifyOpen_Click reloads
    ''' cImageNameModify without showing the dialog.
    ''' </summary>
    Private bBypassLoadPrompt As Boolean = False
    ''' <summary>
    ''' While False, cancelling the open dialog closes the whole form, because there is nothing on
    ''' screen to edit.
    ''' </summary>
    Private bModifyImageLoaded As Boolean = False

    ''' <summary>
    ''' Makes sure the high-bit-depth grayscale warning appears at most once for each instance of
    ''' this form.
    ''' </summary>
    Private bModifyGrayscaleWarning As Boolean = False

    ''' <summary>
    ''' Set by every pass through IMProcessImage and cleared by a finished save or a successful
    ''' restore. CloseFormModify reads it to decide whether to offer a save.
    ''' </summary>
    Private bImageModifiedFlag As Boolean = False
    Private Sub formModify_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When both conditions hold, the pending close is cancelled and replaced by the normal
        ' close routine, which can still ask about saving.
        If iAutoExitFlag = 1 And iLocalExit = 0 Then
            e.Cancel = True
            iAutoExitFlag = 0
            CloseFormModify()
            Exit Sub
        End If

        ' A close started anywhere except CloseFormModify is sent through CloseFormModify. That
        ' routine sets iLocalExit to 1 and calls Me.Close again, and the nested event passes
        ' straight through. If the user cancels the save prompt, iLocalExit stays 0 and the close
        ' is cancelled.
        If iLocalExit = 0 Then
            CloseFormModify()        'Normal Form X Exit
            If iLocalExit = 0 Then e.Cancel = True
        End If

    End Sub

    Private Sub formModify_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Shrinks the label font by the DPI ratio, so a 10-point font at a ratio of 1.25 becomes 8
        ' points.
        If sSystemDpiRatio <> 1 Then
            LabelModifyImageInfo.Font = New Font(LabelModifyImageInfo.Font.Name, LabelModifyImageInfo.Font.Size / sSystemDpiRatio, LabelModifyImageInfo.Font.Style)
        End If

        iLocalExit = 0
        iCancelFlag = 0

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Blocks here while the window is minimized, before the saved bounds are applied.
        TestFormSize()

        ' While bSkipSub is True, CheckWindowSize returns at once, so the bounds being applied
        ' here are not captured back into the globals.
        bSkipSub = True

        Me.Left = iWindowLeft
        Me.Top = iWindowTop
        Me.Width = iWindowWidth
        Me.Height = iWindowHeight
        ' iWindowState codes are 0 for Normal, 1 for Minimized and 2 for Maximized, matching
        ' CheckWindowSize.
        If iWindowState = 0 Then Me.WindowState = FormWindowState.Normal
        If iWindowState = 1 Then Me.WindowState = FormWindowState.Minimized
        If iWindowState = 2 Then Me.WindowState = FormWindowState.Maximized

        bSkipSub = False

        'Set up ImageManMain separately for each form

        ImagemanModifyMain.Images.ClearOnLoad = True
        ' ClearOnLoad makes each Load replace the images already in the viewer, so the viewer
        ' holds only the newest file.
        ImagemanModifyMain.AutoScaleMode = 1
        ImagemanModifyMain.AutoRefresh = True

        ImagemanModifyMain.Left = 0
        ' Places the viewer under the menu and toolbar and above the info panel. With a client
        ' height of 600, a menu of 24, a toolbar of 30 and a panel of 40, the viewer gets top 54
        ' and height 506.
        ImagemanModifyMain.Top = 0 + (mnuModify.Height + tbrModify.Height)
        ImagemanModifyMain.Width = Me.ClientSize.Width
        ImagemanModifyMain.Height = Me.ClientSize.Height - (mnuModify.Height + tbrModify.Height) - PanelModifyInfo.Height

        'Display the infobox above the statusbar
        PanelModifyInfo.Top = Me.ClientSize.Height - PanelModifyInfo.Height
        LabelModifyImageInfo.Text = "Open Image File to Modify"

    End Sub

    Private Sub formModify_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Hides the main form and opens the file dialog as soon as this form first appears, so the
        ' user starts by choosing an image.
        formMain.Visible = False
        mnuModifyOpen_Click(Nothing, System.EventArgs.Empty)               'Force load image automatically
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the toolbar button. Every early exit sets iCancelFlag to 1,
    ''' which mnuModifyRestore_Click reads to tell whether the reload worked.
    ''' </summary>
    Private Sub mnuModifyOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuModifyOpen.Click, tbrModifyOpen.Click
        On Error GoTo ErrorHandler

        If bBypassLoadPrompt = False Then
            cImageNameModify = ""

            OpenImageDialogModify.Title = "Open Image File to Modify"

            ' Cancelling the dialog keeps the current image if there is one. If nothing was ever
            ' loaded, it closes the form.
            If Windows.Forms.DialogResult.OK = OpenImageDialogModify.ShowDialog(Me) Then
                cImageNameModify = OpenImageDialogModify.FileName
                Application.DoEvents()
            Else
                iCancelFlag = 1
                If bModifyImageLoaded = False Then
                    CloseFormModify()
                End If
                Exit Sub
            End If

        End If

        If cImageNameModify <> "" Then
            Me.Cursor = Cursors.WaitCursor

            ' LoadAttributes is turned on because the save routine reads img.Attributes to carry
            ' GIF, PNG or TIFF settings over to a matching encoder.
            ImagemanModifyMain.Images.LoadAttributes = True
            ImagemanModifyMain.Images.Load(cImageNameModify)
            ImagemanModifyMain.Refresh()

            Me.Cursor = Cursors.Default
        Else
            MessageBox.Show("No image selected.", "No Image", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iCancelFlag = 1
            Exit Sub
        End If

        Me.Cursor = Cursors.Default

        ' Count above 1 means the file holds several images. Only the viewer's current image is
        ' edited and saved, so the user is asked whether to go on.
        If ImagemanModifyMain.Images.Count > 1 Then
            cMessage = "Caution! This image file contains " & ImagemanModifyMain.Images.Count & " images." & vbCrLf & vbCrLf & "This software can only modify a single image." & vbCrLf & vbCrLf & "Do you want to continue?"
            iMessageButton = MessageBox.Show(cMessage, "Multiple Images", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

            ' A value of 2 is DialogResult.Cancel from the OK/Cancel box.
            If iMessageButton = 2 Then
                iCancelFlag = 1
                Exit Sub
            End If

        End If

        ' Catches files that loaded without producing a usable image, such as an empty collection
        ' or a zero width or height.
        If ImagemanModifyMain.Images.Count = 0 OrElse ImagemanModifyMain.Images.CurrentImage.Width = 0 OrElse ImagemanModifyMain.Images.CurrentImage.Height = 0 OrElse cImageNameModify = "" Then
            cMessage = "Caution! No image loaded..." & vbCrLf & vbCrLf & "Make sure the file selected is a standard format image file (e.g. TIF, JPG, BMP, GIF, etc)."
            MessageBox.Show(cMessage, "Load Image", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iCancelFlag = 1
            Exit Sub
        End If

        ' Either side under 10 pixels is rejected, so an 8 x 500 image is refused.
        If (ImagemanModifyMain.Images.CurrentImage.Width < 10 Or ImagemanModifyMain.Images.CurrentImage.Height < 10) Then
            cMessage = "Unable to read image or image too small..." & vbCrLf & vbCrLf & "Try saving the image in a different format or as a larger image."
            MessageBox.Show(cMessage, "Load Image", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            iCancelFlag = 1
            Exit Sub
        End If

        ' Either side over 32000 pixels only warns and lets the user choose whether to continue.
        If (ImagemanModifyMain.Images.CurrentImage.Width > 32000 Or ImagemanModifyMain.Images.CurrentImage.Height > 32000) Then
            cMessage = "Caution! This image is a very large image (" & ImagemanModifyMain.Images.CurrentImage.Width & " x " & ImagemanModifyMain.Images.CurrentImage.Height & ")..." & vbCrLf & vbCrLf & "You may want to consider using a lower resolution image." & vbCrLf & vbCrLf & "Do you want to continue?"
            iMessageButton = MessageBox.Show(cMessage, "Load Image", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

            If iMessageButton = 2 Then
                iCancelFlag = 1
                Exit Sub
            End If

        End If

        'This is an image, width and height > 0

        bModifyImageLoaded = True

        ' Puts the file name in the title and the depth and size in the info label for the
        ' accepted image.
        ModifyExtractImageInfo()
        Application.DoEvents()

        Exit Sub

' Reports the error through GeneralErrorHandler and then marks the open as cancelled.
ErrorHandler:
        cLocation = "formModify: mnuModifyOpen_Click"
        GeneralErrorHandler()
        iCancelFlag = 1
    End Sub

    ''' <summary>
    ''' Saves only the viewer's current image. The encoder is picked from the extension the user
    ''' types or the filter adds, not from the filter index.
    ''' </summary>
    Private Sub mnuModifySave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuModifySave.Click, tbrModifySave.Click
        On Error GoTo ErrorHandler

        Dim cExt As String
        Dim img As ImImage
        Dim enc As ImEncoder = Nothing
        Dim stream As System.IO.FileStream = Nothing


        ' With no image loaded, only a message is shown and bImageModifiedFlag is left unchanged.
        If ImagemanModifyMain.Images.Count > 0 Then
            SaveFileDialogModify.Title = "Save Image File"
            SaveFileDialogModify.Filter = "All Image Files|*.bmp;*.dib;*.rle;*.tif;*.tiff;*.JP2;*.JPC;*.J2K;*.jpg;*.jpeg;*.pcx;*.dcx;*.png;*.wmf;*.emf;" & "|Windows Bitmap|*.bmp;*.dib;*.rle|TIFF Images|*.tif;*.tiff|JPEG 2000|*.JP2;*.JPC;*.J2K|JPG Images|*.jpg;*.jpeg|Zsoft PCX|*.pcx|Zsoft DCX|*.dcx|PNG Images|*.png|Windows Metafile|*.wmf;*.emf"

            ' A cancelled dialog leaves bImageModifiedFlag set, and CloseFormModify reads that as
            ' "not saved".
            If System.Windows.Forms.DialogResult.OK = SaveFileDialogModify.ShowDialog() Then
                ' Takes the extension after the last period in lower case, so "scan.TIF" gives "tif" and
                ' "photo.jpeg" gives "jpeg".
                cExt = System.IO.Path.GetExtension(SaveFileDialogModify.FileName).TrimStart("."c).ToLower
                img = ImagemanModifyMain.Images.CurrentImage
                enc = RegisteredEncoders.GetEncoder(cExt)
                ' When no encoder is registered for that extension, the save ends without a
                ' message and bImageModifiedFlag stays set.
                If enc Is Nothing Then Exit Sub
                ' FileMode.Create overwrites a file that already exists at the chosen path.
                stream = New System.IO.FileStream(SaveFileDialogModify.FileName, System.IO.FileMode.Create)

                'If we are saving to a gif, try to pick up the gif attributes from the existing image
                If TypeOf enc Is GifEncoder AndAlso Not img.Attributes Is Nothing AndAlso TypeOf img.Attributes Is GifAttributes Then
                    CType(enc, GifEncoder).Attributes = CType(img.Attributes, GifAttributes)
                ElseIf TypeOf enc Is PngEncoder AndAlso Not img.Attributes Is Nothing AndAlso TypeOf img.Attributes Is PngAttributes Then
                    CType(enc, PngEncoder).Attributes = CType(img.Attributes, PngAttributes)
                ElseIf TypeOf enc Is TifEncoder AndAlso Not img.Attributes Is Nothing AndAlso TypeOf img.Attributes Is TifAttributes Then
                    CType(enc, TifEncoder).Attributes = CType(img.Attributes, TifAttributes)
                End If
                enc.Save(stream, img, Nothing)

                stream.Seek(0, System.IO.SeekOrigin.Begin)
                stream.Close()
                ' Cleared only after the encoder has written the file and the stream is closed.
                ' Any error jumps past this line.
                bImageModifiedFlag = False
            End If
        Else
            MessageBox.Show(Me, "No Image available to Save.", "No Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formModify: mnuModifySave_Click"
        ' Closes a stream opened before the failure, so the file handle is released before the
        ' error dialog appears.
        If Not stream Is Nothing Then stream.Close()
        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Reloads the file from disk and drops every edit since the last open. It does nothing if no
    ''' file has been chosen yet.
    ''' </summary>
    Private Sub mnuModifyRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuModifyRestore.Click, tbrModifyRestore.Click

        If cImageNameModify = "" Then
            Exit Sub
        End If

        ' The bypass flag is turned back off right after the call, so later opens show the dialog
        ' again.
        bBypassLoadPrompt = True
        iCancelFlag = 0
        mnuModifyOpen_Click(Nothing, System.EventArgs.Empty)               'Force load image automatically
        bBypassLoadPrompt = False

        ' After a successful reload the image matches the file on disk, so there is nothing to save.
        If iCancelFlag = 0 Then bImageModifiedFlag = False

    End Sub

    ''' <summary>
    ''' Builds the label text from the current image. An 8-bit grayscale 640 x 480 file named
    ''' scan.tif gives "Image: scan.tif   |   Bit Depth: 8-bit Grayscale   |   Size: 640 x 480".
    ''' </summary>
    Private Sub ModifyExtractImageInfo()

        On Error GoTo ErrorHandler

        ' With no file name, only the plain title is set and the label is left as it is.
        If cImageNameModify = "" Then
            Me.Text = "Modify Image"
            Exit Sub
        End If

        Dim cImageInfo As String = ""

        Me.Text = "Modify Image | " & cImageNameModify

        cImageInfo = "Image: " & cImageNameModify & "   |   "

        If ImagemanModifyMain.Images.CurrentImage.BitDepth = 1 Then
            cImageInfo = cImageInfo & "Bit Depth: 1-bit Black and White   |   "
        End If

        ' Grayscale and Color are chosen by the palette's Grayscale flag for every depth above 1.
        ' A 1-bit image always shows as Black and White.
        If ImagemanModifyMain.Images.CurrentImage.BitDepth > 1 And ImagemanModifyMain.Images.CurrentImage.Palette.Grayscale = True Then
            cImageInfo = cImageInfo & "Bit Depth: " & ImagemanModifyMain.Images.CurrentImage.BitDepth & "-bit Grayscale   |   "
        End If

        If ImagemanModifyMain.Images.CurrentImage.BitDepth > 1 And ImagemanModifyMain.Images.CurrentImage.Palette.Grayscale = False Then
            cImageInfo = cImageInfo & "Bit Depth: " & ImagemanModifyMain.Images.CurrentImage.BitDepth & "-bit Color   |   "
        End If

        ' Warns about grayscale deeper than 8 bits, for example 16-bit grayscale, and only the
        ' first time such an image is seen.
        If bModifyGrayscaleWarning = False And ImagemanModifyMain.Images.CurrentImage.BitDepth > 8 And ImagemanModifyMain.Images.CurrentImage.Palette.Grayscale = True Then
            cMessage = "This image appears to be a " & ImagemanModifyMain.Images.CurrentImage.BitDepth & "-bit grayscale image." & vbCrLf & vbCrLf & "The maximum grayscale bit depth supported by this softwaree is 8-bit (256) grayscale."
            MessageBox.Show(cMessage, "Grayscale Bit Depth", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            bModifyGrayscaleWarning = True
        End If

        ' Trim turns the integer width and height into text without padding.
        cImageInfo = cImageInfo & "Size: " & Trim(ImagemanModifyMain.Images.CurrentImage.Width) & " x " & Trim(ImagemanModifyMain.Images.CurrentImage.Height)

        LabelModifyImageInfo.Text = cImageInfo

        Exit Sub

ErrorHandler:
        cLocation = "formModify: ModifyExtractImageInfo"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' One handler serves twelve menu and toolbar items. The sender's identity picks the target
    ''' depth, and at most one branch matches each sender.
    ''' </summary>
    Private Sub IMConvertBitDepth(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnusubModifyCD1bitBW.Click, mnusubModifyCD4bitColor.Click, mnusubModifyCD8bitColor.Click, mnusubModifyCD8bitGrayscale.Click, mnusubModifyCD16bitColor.Click, mnusubModifyCD24bitColor.Click, tbrModifyCD1bitBW.Click, tbrModifyCD4bitColor.Click, tbrModifyCD8bitColor.Click, tbrModifyCD8bitGrayscale.Click, tbrModifyCD16bitColor.Click, tbrModifyCD24bitColor.Click
        ' The "New" command creates a commmand object that will operated on by the viewer's ProcessImage method
        Dim cmd As New ModifyBitDepthCommand

        If sender Is mnusubModifyCD1bitBW Or sender Is tbrModifyCD1bitBW Then
            cmd.BitDepth = 1                                                                    ' If 1 bit, you can specify a palette option, but it won't affect anything
            ' Color targets use an optimized palette. Only the 8-bit grayscale target uses the
            ' grayscale palette. No target dithers.
            cmd.PaletteOption = PaletteOptions.Optimized
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)                                                                 ' Process the image with this command
        End If

        If sender Is mnusubModifyCD8bitGrayscale Or sender Is tbrModifyCD8bitGrayscale Then
            cmd.BitDepth = 8
            cmd.PaletteOption = PaletteOptions.Grayscale
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)
        End If

        If sender Is mnusubModifyCD4bitColor Or sender Is tbrModifyCD4bitColor Then
            cmd.BitDepth = 4
            cmd.PaletteOption = PaletteOptions.Optimized

            ' if we are converting down from 24 bit we can dither while reducing colors
            ' if you do not specify a dither option, then the image will not be dithered
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)
        End If

        If sender Is mnusubModifyCD8bitColor Or sender Is tbrModifyCD8bitColor Then
            cmd.BitDepth = 8
            cmd.PaletteOption = PaletteOptions.Optimized

            ' if we are converting down from 24 bit we can dither while reducing colors
            ' if you do not specify a dither option, then the image will not be dithered
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)
        End If

        If sender Is mnusubModifyCD16bitColor Or sender Is tbrModifyCD16bitColor Then
            cmd.BitDepth = 16
            cmd.PaletteOption = PaletteOptions.Optimized
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)
        End If

        If sender Is mnusubModifyCD24bitColor Or sender Is tbrModifyCD24bitColor Then
            cmd.BitDepth = 24
            cmd.PaletteOption = PaletteOptions.Optimized
            cmd.DitherOption = DitherOptions.NoDither
            IMProcessImage(cmd)
        End If

    End Sub

    ''' <summary>
    ''' Each click changes brightness by a fixed 5 steps, up or down, so repeated clicks add up on
    ''' the same image.
    ''' </summary>
    Private Sub IMModifyBrightness(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnusubModifyBrightnessDecrease.Click, mnusubModifyBrightnessIncrease.Click, tbrModifyBrightnessDecrease.Click, tbrModifyBrightnessIncrease.Click
        ' The "New" command creates a commmand object that will operated on by the viewer's ProcessImage method
        Dim cmd As New BrightnessCommand

        If sender Is mnusubModifyBrightnessIncrease Or sender Is tbrModifyBrightnessIncrease Then
            cmd.Value = 5
            IMProcessImage(cmd)
        End If

        If sender Is mnusubModifyBrightnessDecrease Or sender Is tbrModifyBrightnessDecrease Then
            cmd.Value = -5
            IMProcessImage(cmd)
        End If

    End Sub

    ''' <summary>
    ''' Handles rotations and flips. Rotation commands get a white background for any area the
    ''' turned image no longer covers.
    ''' </summary>
    Private Sub IMModifyRotate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnusubModifyRotate90CW.Click, mnusubModifyRotate90CCW.Click, mnusubModifyRotate180.Click, tbrModifyRotate90CW.Click, tbrModifyRotate90CCW.Click, tbrModifyRotate180.Click, mnusubModifyFlipHorizontal.Click, mnusubModifyFlipVertical.Click, tbrModifyRotateFlipHorizontal.Click, tbrModifyRotateFlipVertical.Click, mnusubModifyRotateArbitrary.Click, tbrModifyRotateArbitrary.Click
        ' The "New" command creates a commmand object that will operated on by the viewer's ProcessImage method
        Dim cmdr As New RotateCommand
        Dim cmdm As New MirrorCommand

        cmdr.BackgroundColor = System.Drawing.Color.White

        ' Arbitrary rotation asks for degrees. The input must be numeric, between -360 and 360,
        ' and use the decimal separator that matches iNumberFormat. Otherwise the handler returns
        ' without changing the image.
        If sender Is mnusubModifyRotateArbitrary Or sender Is tbrModifyRotateArbitrary Then
            cInput = InputBox("Enter the Rotation value..." & vbCrLf & vbCrLf & "(Range: -360 to 360 degrees)", "Rotation Value", "0")

            If Not IsNumeric(cInput) Then
                MessageBox.Show("The value entered must only contain numeric data", "Non-Numeric Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            ElseIf myCSng(cInput) < -360 Or myCSng(cInput) > 360 Then
                MessageBox.Show("The value entered must be between -360 and 360 degrees", "Rotation Range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' iNumberFormat 0 means the period is the decimal point, so a comma is refused. 1
            ' means the comma is the decimal point, so a period is refused.
            If iNumberFormat = 0 And cInput.Contains(",") = True Then
                MessageBox.Show("The operating system is currently in standard number format | decimal points = period (.)." & vbCrLf & vbCrLf & "Values entered should not contain commas (,).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If iNumberFormat = 1 And cInput.Contains(".") = True Then
                MessageBox.Show("The operating system is currently in international number format | decimal points = comma (,)." & vbCrLf & vbCrLf & "Values entered should not contain periods (.).", "Number Format", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If myCSng(cInput) >= 0 Then cmdr.Angle = myCSng(cInput)
            ' Negative angles are turned into the matching positive angle, so -90 becomes 270 and
            ' -360 becomes 0. An input of 360 is passed as 360.
            If myCSng(cInput) < 0 Then cmdr.Angle = 360 + myCSng(cInput)

            IMProcessImage(cmdr)
        End If

        ' A clockwise quarter turn is requested as 270 and a counterclockwise one as 90, so this
        ' command measures positive angles counterclockwise.
        If sender Is mnusubModifyRotate90CW Or sender Is tbrModifyRotate90CW Then
            cmdr.Angle = 270
            IMProcessImage(cmdr)
        End If

        If sender Is mnusubModifyRotate90CCW Or sender Is tbrModifyRotate90CCW Then
            cmdr.Angle = 90
            IMProcessImage(cmdr)
        End If

        If sender Is mnusubModifyRotate180 Or sender Is tbrModifyRotate180 Then
            cmdr.Angle = 180
            IMProcessImage(cmdr)
        End If

        If sender Is mnusubModifyFlipHorizontal Or sender Is tbrModifyRotateFlipHorizontal Then
            cmdm.MirrorOption = MirrorOptions.Horizontal
            IMProcessImage(cmdm)
        End If

        If sender Is mnusubModifyFlipVertical Or sender Is tbrModifyRotateFlipVertical Then
            cmdm.MirrorOption = MirrorOptions.Vertical
            IMProcessImage(cmdm)
        End If

    End Sub

    Private Sub IMModifyInvert(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuModifyInvert.Click, tbrModifyInvert.Click
        ' The "New" command creates a commmand object that will operated on by the viewer's ProcessImage method
        Dim cmd As New InvertColorsCommand

        IMProcessImage(cmd)                                                                 ' Process the image with this command

    End Sub

    ''' <summary>
    ''' Shared by all edit handlers. It applies the command only when one is given and an image is
    ''' loaded, then refreshes the viewer and the info label.
    ''' </summary>
    Private Sub IMProcessImage(ByVal processor As IProcessImage)
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        If Not processor Is Nothing AndAlso ImagemanModifyMain.Images.Count > 0 Then
            ImagemanModifyMain.Images.ProcessImage(processor)
            ImagemanModifyMain.Refresh()
        End If

        ModifyExtractImageInfo()
        Me.Cursor = Cursors.Default

        ' Reaching this line marks the image as changed, so CloseFormModify will offer a save. An
        ' error inside ProcessImage jumps to the handler and skips it.
        bImageModifiedFlag = True

        Exit Sub

ErrorHandler:
        cLocation = "formModify: IMProcessImage"
        GeneralErrorHandler()
    End Sub

    Private Sub tbrModifyHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrModifyHelp.Click
        MessageBox.Show("Additional Image Modification and Editing can also be performed using standard image editing software. The modified image can then be read into the " & cProductName & " software.", "Additional Image Modifications", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' A changed image triggers a Yes/No/Cancel prompt. Cancel (2) returns with iLocalExit still 0,
    ''' so FormClosing keeps the form open. Otherwise it records the window bounds, closes this form
    ''' and restores formMain.
    ''' </summary>
    Private Sub CloseFormModify()
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.Default

        If bImageModifiedFlag = True Then
            cMessage = "Would you like to Save the Modified Image?"
            ' Demo mode adds a note about the passcode to the save prompt.
            If bDemo = True Then
                cMessage = cMessage & vbCrLf & vbCrLf & "Note: A new Passcode may be required if you load this image into the " & cProductName & "."
            End If
            iMessageButton = MessageBox.Show(cMessage, "Save Image", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If iMessageButton = 2 Then
                Exit Sub
            End If

            ' 6 is Yes; No continues the close and discards the changes. A cancelled or failed
            ' save keeps this window open.
            If iMessageButton = 6 Then
                mnuModifySave_Click(Nothing, System.EventArgs.Empty)
                ' Still set means the save was cancelled or failed, so the close is abandoned and
                ' the edits are kept.
                If bImageModifiedFlag = True Then Exit Sub
            End If

        End If

        ' Must run before bSkipSub is set to True, otherwise CheckWindowSize would return without
        ' recording this form's bounds.
        CheckWindowSize()

        bSkipSub = True
        ' Set before Me.Close so the FormClosing raised by that call lets the close go through.
        iLocalExit = 1                              'Form unload
        Me.Close()

        ' formMain takes over the bounds this form just recorded, so the user sees the window in
        ' the same place.
        formMain.Left = iWindowLeft
        formMain.Top = iWindowTop
        formMain.Width = iWindowWidth
        formMain.Height = iWindowHeight

        ' Processes pending messages so the closing form is gone before formMain is shown and
        ' refreshed.
        Application.DoEvents()
        formMain.Visible = True
        formMain.Refresh()

        ' The window state is applied only when it differs from iWindowStateFormMain.
        If iWindowState <> iWindowStateFormMain Then
            If iWindowState = 0 Then formMain.WindowState = FormWindowState.Normal
            If iWindowState = 1 Then formMain.WindowState = FormWindowState.Minimized
            If iWindowState = 2 Then formMain.WindowState = FormWindowState.Maximized
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formModify: CloseFormModify"
        GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Copies this form's window state into the shared globals that the next form uses. Left, Top,
    ''' Width and Height are copied only in the Normal state, so the bounds of a maximized or
    ''' minimized window never replace the restore bounds.
    ''' </summary>
    Private Sub CheckWindowSize()
        On Error GoTo ErrorHandler

        'Capture current window status
        If bSkipSub = True Then Exit Sub
        ' Does nothing unless iStartup equals 1.
        If iStartup <> 1 Then Exit Sub              'First time only

        If Me.WindowState = FormWindowState.Normal Then iWindowState = 0
        If Me.WindowState = FormWindowState.Minimized Then iWindowState = 1
        If Me.WindowState = FormWindowState.Maximized Then iWindowState = 2
        If Me.WindowState = FormWindowState.Normal Then
            iWindowLeft = Me.Left
            iWindowTop = Me.Top
            iWindowWidth = Me.Width
            iWindowHeight = Me.Height
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formModify: CheckWindowSize"
        GeneralErrorHandler()
    End Sub
    Private Sub mnuModifyExitToMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuModifyExitToMainMenu.Click
        CloseFormModify()
    End Sub

    ''' <summary>
    ''' While the window is minimized, this loop pumps messages every 10 ms until the window is
    ''' restored or the form is closing through CloseFormModify.
    ''' </summary>
    Private Sub TestFormSize()
        On Error GoTo ErrorHandler

        If Me.WindowState = FormWindowState.Minimized Then
            While Me.WindowState = FormWindowState.Minimized And iLocalExit <> 1
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
        End If

        Exit Sub

ErrorHandler:
        cLocation = "formModify: TestFormSize"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Converts to Single and gives 0 for non-numeric input. Because of that, callers check
    ''' IsNumeric first, so that 0 from bad input is not taken as a real value.
    ''' </summary>
    Private Function myCSng(ByVal myNumber As Object) As Single

        On Error GoTo ErrorTrap

        If IsNumeric(myNumber) Then
            myCSng = CSng(myNumber)
        Else
            myCSng = 0
        End If

        Exit Function

ErrorTrap:
        myCSng = 0

        If Err.Number <> 0 Then
            ' The dialog's caption is cLocation, the context of the last routine that set it,
            ' while the text names this function.
            cMessage = "A single precision conversion problem of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   'formModify: myCSng'" & vbCrLf & vbCrLf & vbCrLf
            cMessage = cMessage & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Sample Software Co." & vbCrLf & "Tel: " & "1-555-0100 (U.S.A)" & vbCrLf & "E-mail: " & "info@vendor.example"
            MessageBox.Show(cMessage, cLocation, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If

    End Function
    ''' <summary>
    ''' Shows the pending error together with cLocation, which each handler sets beforehand. Cancel
    ''' (2) closes the form through CloseFormModify. Retry returns to the calling handler, which
    ''' then ends its routine.
    ''' </summary>
    Private Sub GeneralErrorHandler()
        Me.Cursor = Cursors.Default

        If Err.Number <> 0 Then
            cMessage = "A general error of type..." & vbCrLf & "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & "occurred in module... " & vbCrLf & "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf
            cMessage = cMessage & "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & "Sample Software Co." & vbCrLf & "Tel: " & "1-555-0100 (U.S.A)" & vbCrLf & "E-mail: " & "info@vendor.example"
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' The error is cleared before the user's choice is acted on, so the close below starts
            ' with no pending error.
            Err.Clear()

            If iMessageButton = 2 Then
                CloseFormModify()
            End If

        End If
    End Sub
End Class
