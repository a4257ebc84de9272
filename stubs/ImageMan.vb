' Stand-in for DTI.ImageMan (image library: viewer control, image object, commands and encoders),
' which can't be had here. Only the members the program calls, doing the work on System.Drawing.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace DTI.ImageMan

    Public Interface IProcessImage
        Function Process(ByVal img As ImImage) As ImImage
    End Interface

    Public Class ImPalette
        Public Property Grayscale As Boolean
    End Class

    Public Class ImResolution
        Public Property X As Single
        Public Property Y As Single
    End Class

    ''' <summary>One decoded image; Bmp holds its pixels in the format its bit depth names.</summary>
    Public Class ImImage
        Implements IDisposable

        Friend Bmp As Bitmap
        Friend iDepth As Integer
        Private ReadOnly oPalette As New ImPalette
        Private ReadOnly oResolution As New ImResolution
        Public Property Attributes As Object

        Public Sub New(ByVal bmpSource As Bitmap, Optional ByVal bGrayscale As Boolean = False)
            Bmp = bmpSource
            ' An image with no stored resolution reports 0 dpi: it gets the screen's 96 dpi.
            oResolution.X = If(bmpSource.HorizontalResolution > 0, bmpSource.HorizontalResolution, 96)
            oResolution.Y = If(bmpSource.VerticalResolution > 0, bmpSource.VerticalResolution, 96)
            oPalette.Grayscale = bGrayscale
            If (bmpSource.PixelFormat And PixelFormat.Indexed) <> 0 Then
                Dim bGray As Boolean = bmpSource.Palette.Entries.Length > 0
                For Each c As Color In bmpSource.Palette.Entries
                    If c.R <> c.G Or c.G <> c.B Then bGray = False
                Next
                oPalette.Grayscale = bGray
            End If
        End Sub

        Public ReadOnly Property Width As Integer
            Get
                Return Bmp.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return Bmp.Height
            End Get
        End Property

        Public ReadOnly Property BitDepth As Integer
            Get
                Return If(iDepth > 0, iDepth, Image.GetPixelFormatSize(Bmp.PixelFormat))
            End Get
        End Property

        Public ReadOnly Property Palette As ImPalette
            Get
                Return oPalette
            End Get
        End Property

        Public ReadOnly Property Resolution As ImResolution
            Get
                Return oResolution
            End Get
        End Property

        ''' <summary>A 32-bit copy whose pixels are the decoded image's.</summary>
        Public Function GetBitmapImage() As Bitmap
            Dim bmpCopy As New Bitmap(Bmp.Width, Bmp.Height, PixelFormat.Format32bppArgb)
            bmpCopy.SetResolution(oResolution.X, oResolution.Y)
            Using g As Graphics = Graphics.FromImage(bmpCopy)
                g.DrawImage(Bmp, New Rectangle(0, 0, Bmp.Width, Bmp.Height), 0, 0, Bmp.Width, Bmp.Height, GraphicsUnit.Pixel)
            End Using
            Return bmpCopy
        End Function

        Public Sub Draw(ByVal g As Graphics, ByVal rectDest As Rectangle)
            Dim modeOld As InterpolationMode = g.InterpolationMode
            g.InterpolationMode = InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = PixelOffsetMode.Half
            g.DrawImage(Bmp, rectDest, 0, 0, Bmp.Width, Bmp.Height, GraphicsUnit.Pixel)
            g.InterpolationMode = modeOld
            g.PixelOffsetMode = PixelOffsetMode.Default
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Bmp IsNot Nothing Then Bmp.Dispose()
            Bmp = Nothing
        End Sub

        ' Pixel access for the commands: 32-bit ARGB arrays in and out.
        Friend Shared Function ReadPixels(ByVal bmpIn As Bitmap) As Integer()
            Dim bmp32 As Bitmap = bmpIn
            If bmpIn.PixelFormat <> PixelFormat.Format32bppArgb Then bmp32 = New ImImage(bmpIn).GetBitmapImage()
            Dim data As BitmapData = bmp32.LockBits(New Rectangle(0, 0, bmp32.Width, bmp32.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim iPixels(bmp32.Width * bmp32.Height - 1) As Integer
            For y As Integer = 0 To bmp32.Height - 1
                Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, iPixels, y * bmp32.Width, bmp32.Width)
            Next
            bmp32.UnlockBits(data)
            If Not bmp32 Is bmpIn Then bmp32.Dispose()
            Return iPixels
        End Function

        Friend Shared Function WritePixels(ByVal iPixels() As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer) As Bitmap
            Dim bmp32 As New Bitmap(iWidth, iHeight, PixelFormat.Format32bppArgb)
            Dim data As BitmapData = bmp32.LockBits(New Rectangle(0, 0, iWidth, iHeight), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To iHeight - 1
                Runtime.InteropServices.Marshal.Copy(iPixels, y * iWidth, data.Scan0 + y * data.Stride, iWidth)
            Next
            bmp32.UnlockBits(data)
            Return bmp32
        End Function

        ''' <summary>A new image of the same depth and resolution, from 32-bit pixels.</summary>
        Friend Function Derive(ByVal bmp32 As Bitmap) As ImImage
            bmp32.SetResolution(oResolution.X, oResolution.Y)
            Dim iDepth As Integer = BitDepth
            If iDepth > 24 Then Return New ImImage(bmp32)
            Return Commands.ModifyBitDepthCommand.Convert(bmp32, iDepth, oPalette.Grayscale)
        End Function
    End Class

    Public MustInherit Class ImEncoder
        Protected MustOverride ReadOnly Property Format As ImageFormat

        Public Sub Save(ByVal stream As Stream, ByVal img As ImImage, ByVal options As Object)
            ' System.Drawing writes palette images only as PNG, BMP and GIF; the others get the same pixels in colour.
            If Not (Format.Equals(ImageFormat.Png) Or Format.Equals(ImageFormat.Bmp) Or Format.Equals(ImageFormat.Gif)) AndAlso (img.Bmp.PixelFormat And PixelFormat.Indexed) <> 0 Then
                Using bmp32 As Bitmap = img.GetBitmapImage()
                    bmp32.Save(stream, Format)
                End Using
            Else
                img.Bmp.Save(stream, Format)
            End If
            stream.Flush()
        End Sub
    End Class

End Namespace

Namespace DTI.ImageMan.Codecs

    Public Class GifAttributes
    End Class

    Public Class PngAttributes
    End Class

    Public Class TifAttributes
    End Class

    Public Class GifEncoder
        Inherits ImEncoder
        Public Property Attributes As GifAttributes
        Protected Overrides ReadOnly Property Format As ImageFormat
            Get
                Return ImageFormat.Gif
            End Get
        End Property
    End Class

    Public Class PngEncoder
        Inherits ImEncoder
        Public Property Attributes As PngAttributes
        Protected Overrides ReadOnly Property Format As ImageFormat
            Get
                Return ImageFormat.Png
            End Get
        End Property
    End Class

    Public Class TifEncoder
        Inherits ImEncoder
        Public Property Attributes As TifAttributes
        Protected Overrides ReadOnly Property Format As ImageFormat
            Get
                Return ImageFormat.Tiff
            End Get
        End Property
    End Class

    Friend Class SystemEncoder
        Inherits ImEncoder
        Private ReadOnly fmt As ImageFormat
        Public Sub New(ByVal fmtSave As ImageFormat)
            fmt = fmtSave
        End Sub
        Protected Overrides ReadOnly Property Format As ImageFormat
            Get
                Return fmt
            End Get
        End Property
    End Class

    Public Class RegisteredEncoders
        ''' <summary>The encoder for a file extension, or Nothing where System.Drawing has none.</summary>
        Public Shared Function GetEncoder(ByVal cExt As String) As ImEncoder
            Select Case LCase(cExt)
                Case "bmp", "dib", "rle" : Return New SystemEncoder(ImageFormat.Bmp)
                Case "tif", "tiff" : Return New TifEncoder
                Case "jpg", "jpeg" : Return New SystemEncoder(ImageFormat.Jpeg)
                Case "png" : Return New PngEncoder
                Case "gif" : Return New GifEncoder
            End Select
            Return Nothing
        End Function
    End Class

End Namespace

Namespace DTI.ImageMan.Commands

    Public Enum PaletteOptions
        Optimized = 16
        Grayscale = 8
    End Enum

    Public Enum DitherOptions
        None = 0
        NoDither = 0
    End Enum

    Public Enum MirrorOptions
        Horizontal = 0
        Vertical = 1
    End Enum

    Public Structure ScaleOptions
    End Structure

    ''' <summary>Crops SourceArea and stretches it to Width x Height, replicating pixels.</summary>
    Public Class ScaleCommand
        Implements IProcessImage
        Private ReadOnly iWidth, iHeight As Integer
        Public Property SourceArea As Rectangle
        Public Property BestFit As Boolean

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal opts As ScaleOptions)
            iWidth = width
            iHeight = height
        End Sub

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Dim area As Rectangle = SourceArea
            If area.Width <= 0 Or area.Height <= 0 Then area = New Rectangle(0, 0, img.Width, img.Height)
            Dim bmpNew As New Bitmap(Math.Max(iWidth, 1), Math.Max(iHeight, 1), PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(bmpNew)
                g.InterpolationMode = InterpolationMode.NearestNeighbor
                g.PixelOffsetMode = PixelOffsetMode.Half
                g.DrawImage(img.Bmp, New Rectangle(0, 0, bmpNew.Width, bmpNew.Height), area, GraphicsUnit.Pixel)
            End Using
            Return New ImImage(bmpNew)
        End Function
    End Class

    Public Class ModifyBitDepthCommand
        Implements IProcessImage
        Public Property BitDepth As Integer = 24
        Public Property PaletteOption As PaletteOptions = PaletteOptions.Optimized
        Public Property DitherOption As DitherOptions

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Using bmp32 As Bitmap = img.GetBitmapImage()
                Dim imgNew As ImImage = Convert(bmp32, BitDepth, PaletteOption = PaletteOptions.Grayscale)
                imgNew.Resolution.X = img.Resolution.X
                imgNew.Resolution.Y = img.Resolution.Y
                imgNew.Bmp.SetResolution(img.Resolution.X, img.Resolution.Y)
                Return imgNew
            End Using
        End Function

        ''' <summary>32-bit pixels to the given depth: 1 by threshold, 4 and 8 by palette, 16 as RGB555.</summary>
        Friend Shared Function Convert(ByVal bmp32 As Bitmap, ByVal iDepth As Integer, ByVal bGray As Boolean) As ImImage
            Dim iW As Integer = bmp32.Width, iH As Integer = bmp32.Height
            If iDepth >= 24 Then
                Dim img24 As New ImImage(bmp32.Clone(New Rectangle(0, 0, iW, iH), PixelFormat.Format24bppRgb))
                img24.iDepth = 24
                Return img24
            End If
            Dim iPixels() As Integer = ImImage.ReadPixels(bmp32)
            If iDepth > 8 Then
                ' 16 bits: 5 bits a channel, stored back in a 32-bit bitmap that reports 16 bits.
                For i As Integer = 0 To iPixels.Length - 1
                    Dim c As Color = Color.FromArgb(iPixels(i))
                    iPixels(i) = Color.FromArgb(255, Expand5(c.R), Expand5(c.G), Expand5(c.B)).ToArgb
                Next
                Dim img16 As New ImImage(ImImage.WritePixels(iPixels, iW, iH))
                img16.iDepth = 16
                Return img16
            End If
            Dim iLevels As Integer = 1 << iDepth
            Dim colors As New List(Of Color)
            If iDepth = 1 Then
                colors.Add(Color.FromArgb(0, 0, 0)) : colors.Add(Color.FromArgb(255, 255, 255))
            ElseIf bGray Then
                For i As Integer = 0 To iLevels - 1
                    Dim v As Integer = i * 255 \ (iLevels - 1)
                    colors.Add(Color.FromArgb(v, v, v))
                Next
            Else
                ' Colour cube: 2x2x2 levels for 4 bits (plus grays), 6x7x6 for 8 bits.
                Dim nR As Integer = If(iDepth = 4, 2, 6), nG As Integer = If(iDepth = 4, 2, 7), nB As Integer = If(iDepth = 4, 2, 6)
                For r As Integer = 0 To nR - 1
                    For g As Integer = 0 To nG - 1
                        For b As Integer = 0 To nB - 1
                            colors.Add(Color.FromArgb(r * 255 \ (nR - 1), g * 255 \ (nG - 1), b * 255 \ (nB - 1)))
                        Next
                    Next
                Next
                ' The rest of the palette holds evenly spaced grays.
                Dim iExtra As Integer = iLevels - colors.Count
                For k As Integer = 1 To iExtra
                    Dim v As Integer = k * 255 \ (iExtra + 1)
                    colors.Add(Color.FromArgb(v, v, v))
                Next
            End If
            Dim fmt As PixelFormat = If(iDepth = 1, PixelFormat.Format1bppIndexed, If(iDepth = 4, PixelFormat.Format4bppIndexed, PixelFormat.Format8bppIndexed))
            Dim bmpIdx As New Bitmap(iW, iH, fmt)
            Dim pal As ColorPalette = bmpIdx.Palette
            For i As Integer = 0 To pal.Entries.Length - 1
                pal.Entries(i) = If(i < colors.Count, colors(i), Color.Black)
            Next
            bmpIdx.Palette = pal
            Dim data As BitmapData = bmpIdx.LockBits(New Rectangle(0, 0, iW, iH), ImageLockMode.WriteOnly, fmt)
            Dim row(data.Stride - 1) As Byte
            Dim cache As New Dictionary(Of Integer, Integer)
            For y As Integer = 0 To iH - 1
                Array.Clear(row, 0, row.Length)
                For x As Integer = 0 To iW - 1
                    Dim argb As Integer = iPixels(y * iW + x)
                    Dim idx As Integer
                    If Not cache.TryGetValue(argb, idx) Then
                        idx = Nearest(Color.FromArgb(argb), colors, iDepth = 1 Or bGray)
                        cache(argb) = idx
                    End If
                    If iDepth = 8 Then
                        row(x) = CByte(idx)
                    ElseIf iDepth = 4 Then
                        row(x \ 2) = row(x \ 2) Or CByte(If(x Mod 2 = 0, idx << 4, idx))
                    ElseIf idx = 1 Then
                        row(x \ 8) = row(x \ 8) Or CByte(&H80 >> (x Mod 8))
                    End If
                Next
                Runtime.InteropServices.Marshal.Copy(row, 0, data.Scan0 + y * data.Stride, row.Length)
            Next
            bmpIdx.UnlockBits(data)
            Return New ImImage(bmpIdx)
        End Function

        Private Shared Function Expand5(ByVal v As Integer) As Integer
            Return ((v >> 3) << 3) Or (v >> 5)
        End Function

        Private Shared Function Nearest(ByVal c As Color, ByVal colors As List(Of Color), ByVal bByLuminance As Boolean) As Integer
            Dim iBest As Integer = 0, iBestDist As Integer = Integer.MaxValue
            Dim iLum As Integer = (c.R * 299 + c.G * 587 + c.B * 114) \ 1000
            For i As Integer = 0 To colors.Count - 1
                Dim iDist As Integer
                If bByLuminance Then
                    iDist = Math.Abs(colors(i).R - iLum)
                Else
                    iDist = (CInt(colors(i).R) - c.R) ^ 2 + (CInt(colors(i).G) - c.G) ^ 2 + (CInt(colors(i).B) - c.B) ^ 2
                End If
                If iDist < iBestDist Then iBest = i : iBestDist = iDist
            Next
            Return iBest
        End Function
    End Class

    Public Class BrightnessCommand
        Implements IProcessImage
        Public Property Value As Integer

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Dim iPixels() As Integer = ImImage.ReadPixels(img.Bmp)
            Dim iShift As Integer = Value * 255 \ 100
            For i As Integer = 0 To iPixels.Length - 1
                Dim c As Color = Color.FromArgb(iPixels(i))
                iPixels(i) = Color.FromArgb(c.A, Clamp(c.R + iShift), Clamp(c.G + iShift), Clamp(c.B + iShift)).ToArgb
            Next
            Return img.Derive(ImImage.WritePixels(iPixels, img.Width, img.Height))
        End Function

        Private Shared Function Clamp(ByVal v As Integer) As Integer
            Return Math.Max(0, Math.Min(255, v))
        End Function
    End Class

    Public Class InvertColorsCommand
        Implements IProcessImage

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Dim iPixels() As Integer = ImImage.ReadPixels(img.Bmp)
            For i As Integer = 0 To iPixels.Length - 1
                iPixels(i) = iPixels(i) Xor &HFFFFFF
            Next
            Return img.Derive(ImImage.WritePixels(iPixels, img.Width, img.Height))
        End Function
    End Class

    Public Class MirrorCommand
        Implements IProcessImage
        Public Property MirrorOption As MirrorOptions

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Dim iW As Integer = img.Width, iH As Integer = img.Height
            Dim iPixels() As Integer = ImImage.ReadPixels(img.Bmp)
            Dim iMirrored(iPixels.Length - 1) As Integer
            For y As Integer = 0 To iH - 1
                For x As Integer = 0 To iW - 1
                    If MirrorOption = MirrorOptions.Horizontal Then
                        iMirrored(y * iW + x) = iPixels(y * iW + iW - 1 - x)
                    Else
                        iMirrored(y * iW + x) = iPixels((iH - 1 - y) * iW + x)
                    End If
                Next
            Next
            Return img.Derive(ImImage.WritePixels(iMirrored, iW, iH))
        End Function
    End Class

    ''' <summary>Turns the image counter-clockwise by Angle degrees, filling the corners with BackgroundColor.</summary>
    Public Class RotateCommand
        Implements IProcessImage
        Public Property Angle As Single
        Public Property BackgroundColor As Color = Color.White

        Public Function Process(ByVal img As ImImage) As ImImage Implements IProcessImage.Process
            Dim bmp32 As Bitmap = img.GetBitmapImage()
            Dim sAngle As Single = Angle Mod 360
            If sAngle < 0 Then sAngle += 360
            Select Case sAngle
                Case 0 : Return img.Derive(bmp32)
                Case 90 : bmp32.RotateFlip(RotateFlipType.Rotate270FlipNone) : Return img.Derive(bmp32)
                Case 180 : bmp32.RotateFlip(RotateFlipType.Rotate180FlipNone) : Return img.Derive(bmp32)
                Case 270 : bmp32.RotateFlip(RotateFlipType.Rotate90FlipNone) : Return img.Derive(bmp32)
            End Select
            Dim dRad As Double = sAngle * Math.PI / 180
            Dim dCos As Double = Math.Abs(Math.Cos(dRad)), dSin As Double = Math.Abs(Math.Sin(dRad))
            Dim iW As Integer = CInt(Math.Ceiling(img.Width * dCos + img.Height * dSin))
            Dim iH As Integer = CInt(Math.Ceiling(img.Width * dSin + img.Height * dCos))
            Dim bmpNew As New Bitmap(iW, iH, PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(bmpNew)
                g.Clear(BackgroundColor)
                g.TranslateTransform(iW / 2.0F, iH / 2.0F)
                g.RotateTransform(-sAngle)
                g.DrawImage(bmp32, -img.Width / 2.0F, -img.Height / 2.0F, img.Width, img.Height)
            End Using
            bmp32.Dispose()
            Return img.Derive(bmpNew)
        End Function
    End Class

End Namespace

Namespace DTI.ImageMan.Winforms

    Public Enum ScaleMode
        None = 0
        BestFit = 1
    End Enum

    Public Enum MouseFunctions
        None = 0
    End Enum

    Public Enum MouseWheelBehaviors
        None = 0
    End Enum

    Public Enum Scrollbars
        None = 0
    End Enum

    ''' <summary>The viewer's images: one file's first page is the current image.</summary>
    Public Class ImageCollection
        Private ReadOnly viewerOwner As Viewer
        Private iCount As Integer
        Public Property ClearOnLoad As Boolean = True
        Public Property LoadAttributes As Boolean
        Public Property CurrentImage As ImImage

        Friend Sub New(ByVal viewerParent As Viewer)
            viewerOwner = viewerParent
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return iCount
            End Get
        End Property

        Public Sub Load(ByVal cFileName As String)
            Dim bmpLoaded As New Bitmap(New MemoryStream(File.ReadAllBytes(cFileName)))
            Dim iPages As Integer = 1
            Try
                iPages = Math.Max(1, bmpLoaded.GetFrameCount(FrameDimension.Page))
            Catch
            End Try
            If ClearOnLoad And CurrentImage IsNot Nothing Then CurrentImage.Dispose()
            CurrentImage = New ImImage(bmpLoaded)
            If LoadAttributes Then
                If bmpLoaded.RawFormat.Equals(ImageFormat.Gif) Then CurrentImage.Attributes = New Codecs.GifAttributes
                If bmpLoaded.RawFormat.Equals(ImageFormat.Png) Then CurrentImage.Attributes = New Codecs.PngAttributes
                If bmpLoaded.RawFormat.Equals(ImageFormat.Tiff) Then CurrentImage.Attributes = New Codecs.TifAttributes
            End If
            iCount = iPages
            viewerOwner.Invalidate()
        End Sub

        ''' <summary>Applies a command to the current image in place.</summary>
        Public Sub ProcessImage(ByVal processor As IProcessImage)
            If CurrentImage Is Nothing Then Exit Sub
            Dim imgNew As ImImage = processor.Process(CurrentImage)
            imgNew.Attributes = CurrentImage.Attributes
            If Not imgNew Is CurrentImage Then CurrentImage.Dispose()
            CurrentImage = imgNew
            viewerOwner.Invalidate()
        End Sub
    End Class

    ''' <summary>Shows the current image 1:1 from ScrollableOrigin, or fitted when AutoScaleMode is 1.</summary>
    Public Class Viewer
        Inherits Control
        Private ptOrigin As Point
        Private ReadOnly colImages As ImageCollection

        Public Sub New()
            colImages = New ImageCollection(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Images As ImageCollection
            Get
                Return colImages
            End Get
        End Property

        Public Property ScrollableOrigin As Point
            Get
                Return ptOrigin
            End Get
            Set(ByVal value As Point)
                ptOrigin = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' In this stub these viewer settings are only stored. Painting reads just AutoScaleMode
        ''' and ScrollableOrigin, so ZoomLevel, AutoCenter, Scrollbars, the mouse behaviours and the
        ''' rest change nothing on screen, though those same options do take effect in the library's
        ''' viewer.
        ''' </summary>
        Public Property AdjustVerticalResolution As Boolean
        Public Property AntialiasDisplay As Boolean
        Public Property AsyncLoad As Boolean
        Public Property AutoCenter As Boolean
        Public Property AutoRefresh As Boolean
        Public Property AutoScaleMode As ScaleMode
        Public Property BorderStyle As BorderStyle
        Public Property LeftButtonBehavior As MouseFunctions
        Public Property RightButtonBehavior As MouseFunctions
        Public Property MouseWheelBehavior As MouseWheelBehaviors
        Public Property MouseWheelScrollDelta As Integer
        Public Property MouseZoomPercentage As Integer
        Public Property ScaleMouseEventCoordinates As Boolean
        Public Property ScrollableRegion As Size
        Public Property Scrollbars As Scrollbars
        Public Property ScrollOnMouseWheel As Boolean
        Public Property ZoomLevel As Single = 100

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim img As ImImage = colImages.CurrentImage
            If img Is Nothing OrElse img.Bmp Is Nothing Then Exit Sub
            If AutoScaleMode = ScaleMode.BestFit Then
                Dim sScale As Single = Math.Min(ClientSize.Width / CSng(img.Width), ClientSize.Height / CSng(img.Height))
                Dim iW As Integer = Math.Max(1, CInt(img.Width * sScale)), iH As Integer = Math.Max(1, CInt(img.Height * sScale))
                e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
                e.Graphics.DrawImage(img.Bmp, New Rectangle((ClientSize.Width - iW) \ 2, (ClientSize.Height - iH) \ 2, iW, iH))
            Else
                img.Draw(e.Graphics, New Rectangle(-ptOrigin.X, -ptOrigin.Y, img.Width, img.Height))
            End If
        End Sub
    End Class

    ''' <summary>A file dialog for images; with an empty Filter it offers the types System.Drawing decodes.</summary>
    Public Class OpenImageDialog
        Inherits System.ComponentModel.Component
        Public Property AddExtension As Boolean
        Public Property CheckFileExists As Boolean
        Public Property CheckPathExists As Boolean
        Public Property DefaultExt As String
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public Property FilterIndex As Integer
        Public Property InitialDirectory As String
        Public Property MultiSelect As Boolean
        Public Property ReadOnlyChecked As Boolean
        Public Property RestoreDirectory As Boolean
        Public Property ShowHelp As Boolean
        Public Property ShowReadOnly As Boolean
        Public Property Tag As Object
        Public Property Title As String
        Public Property ValidateNames As Boolean

        ''' <summary>
        ''' Only Title, FileName, Filter, InitialDirectory, CheckFileExists and RestoreDirectory are
        ''' handed to the Windows Forms OpenFileDialog. MultiSelect, ShowReadOnly, ReadOnlyChecked,
        ''' DefaultExt, AddExtension, FilterIndex, ValidateNames, CheckPathExists and ShowHelp are
        ''' kept but ignored, so the dialog falls back to its own defaults for them, unlike a file
        ''' dialog whose options of those names take effect.
        ''' </summary>
        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Using dlg As New OpenFileDialog
                dlg.Title = Title
                dlg.FileName = FileName
                dlg.Filter = If(Filter = "", "Image Files|*.bmp;*.dib;*.rle;*.tif;*.tiff;*.jpg;*.jpeg;*.png;*.gif|All Files|*.*", Filter)
                If InitialDirectory IsNot Nothing Then dlg.InitialDirectory = InitialDirectory
                dlg.CheckFileExists = CheckFileExists
                dlg.RestoreDirectory = RestoreDirectory
                Dim result As DialogResult = dlg.ShowDialog(owner)
                If result = DialogResult.OK Then FileName = dlg.FileName
                Return result
            End Using
        End Function
    End Class

End Namespace
