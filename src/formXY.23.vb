' Menu handlers for the XY window that change tool settings and show message-form pages. The
' eraser-size handlers all resize the same three shapes together: the eraser box, the shift box
' and the graph window's eraser box. Each then calls XYMenuCheck. The search-window handlers check
' typed values against half the image size before storing them. The colour and icon handlers fill
' in formXYMessages, set cMessagePage and show it as a modal dialog. The colour handler then
' rebuilds the drawing state.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Math

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

    'XY Menu Code
    Private Sub mnuXYEraser10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubXYEraser10.Click
        ' Each preset stores a square size in the shared width and height fields, then copies it
        ' to all three shapes so they stay the same size.
        iEraserSizeW = 10
        iEraserSizeH = 10
        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ' The graph window's eraser shape follows the XY eraser size, so both windows erase the
        ' same area.
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub
    Private Sub mnuXYEraser25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubXYEraser25.Click
        iEraserSizeW = 25
        iEraserSizeH = 25
        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub
    Private Sub mnuXYEraser50_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubXYEraser50.Click
        iEraserSizeW = 50
        iEraserSizeH = 50
        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub
    Private Sub mnuXYEraser100_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubXYEraser100.Click
        iEraserSizeW = 100
        iEraserSizeH = 100
        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub
    Private Sub mnuXYEraserCustom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusubXYEraserCustom.Click
        Dim iWidth As Integer
        Dim iHeight As Integer
        ' The current size is the default answer. A blank reply, which is also what Cancel
        ' returns, leaves the size unchanged.
        cInput = InputBox("Enter the Width (1 - " & PictureBoxXYMain.ClientSize.Width & " pixels)...", "Data Eraser and Data Shifter Width", iEraserSizeW)
        If Trim(cInput) = "" Then Exit Sub
        ' The width is limited to the visible client area of the main picture box. For example,
        ' with a client width of 800, an entry of 900 is rejected and nothing changes.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > PictureBoxXYMain.ClientSize.Width Then
            MessageBox.Show("Width must be between 1 and " & PictureBoxXYMain.ClientSize.Width & ".", "Data Eraser and Data Shifter Width", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The width is kept in a local until the height is also accepted, so rejecting the height
        ' leaves the old size in place.
        iWidth = myCInt(cInput)
        cInput = InputBox("Enter the Height (1 - " & PictureBoxXYMain.ClientSize.Height & " pixels)...", "Data Eraser and Data Shifter Height", iEraserSizeH)
        If Trim(cInput) = "" Then Exit Sub
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > PictureBoxXYMain.ClientSize.Height Then
            MessageBox.Show("Height must be between 1 and " & PictureBoxXYMain.ClientSize.Height & ".", "Data Eraser and Data Shifter Height", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        iHeight = myCInt(cInput)
        iEraserSizeW = iWidth
        iEraserSizeH = iHeight
        ShapeEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ShapeShiftBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        ' The custom size updates the same three shapes as the presets, so width and height may
        ' now differ.
        formGraph.ShapeGraphEraserBox.Size = New Size(iEraserSizeW, iEraserSizeH)
        XYMenuCheck()
    End Sub
    Private Sub mnuXYSetVerticalSearchWindowSize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXYSetVerticalSearchWindowSize.Click
        ' Any runtime error jumps to ErrorHandler, which records this handler's name and passes it
        ' to the shared error routine.
        On Error GoTo ErrorHandler
        cInput = InputBox("Enter the Vertical Search Window Size (in pixels)...", "Vertical Search Window", iXYDashedVertWindow)
        If Trim(cInput) = "" Then Exit Sub
        ' The value must be at most half the width and at most half the height, so the real limit
        ' is half of the smaller side. For example, a 1000 x 600 image allows 1 to 300.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > myCInt(iImageWidth / 2) Or myCInt(cInput) > myCInt(iImageHeight / 2) Then
            ' Only one of these two messages appears: the one that quotes half of the smaller
            ' image side.
            If iImageWidth >= iImageHeight Then MessageBox.Show("Vertical Search Window must be between 1 and " & myCInt(iImageHeight / 2) & ".", "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If iImageWidth < iImageHeight Then MessageBox.Show("Vertical Search Window must be between 1 and " & myCInt(iImageWidth / 2) & ".", "Vertical Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        iXYDashedVertWindow = myCInt(cInput)
        Exit Sub

ErrorHandler:
        cLocation = "formXY: mnuXYSetVerticalSearchWindowSize_Click"
        GeneralErrorHandler()

    End Sub
    Private Sub mnuXYSetSymbolSearchWindowSize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXYSetSymbolSearchWindowSize.Click
        On Error GoTo ErrorHandler
        cInput = InputBox("Enter the Symbol Search Window Size (in pixels)...", "Symbol Search Window", iXYManualSearchSize)
        If Trim(cInput) = "" Then Exit Sub
        ' This uses the same rule as the vertical window: 1 up to half of the smaller image side.
        If Not IsNumeric(cInput) Or myCInt(cInput) < 1 Or myCInt(cInput) > myCInt(iImageWidth / 2) Or myCInt(cInput) > myCInt(iImageHeight / 2) Then
            If iImageWidth >= iImageHeight Then MessageBox.Show("Symbol Search Window must be between 1 and " & myCInt(iImageHeight / 2) & ".", "Symbol Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If iImageWidth < iImageHeight Then MessageBox.Show("Symbol Search Window must be between 1 and " & myCInt(iImageWidth / 2) & ".", "Symbol Search Window", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        iXYManualSearchSize = myCInt(cInput)
        ' The marker covers the search size on each side of the centre pixel, so it is 1 + 2 x
        ' size wide. When the panel is scaled, the span is scaled by panel/image. For example,
        ' size 10, image 1000 and panel 500 give 1 + CInt(20/1000*500) = 11.
        If iPanelWidth = iImageWidth Then ShapeSymbolSearch.Width = 1 + iXYManualSearchSize * 2 Else ShapeSymbolSearch.Width = 1 + CInt(((2 * iXYManualSearchSize) / iImageWidth) * iPanelWidth)
        If iPanelHeight = iImageHeight Then ShapeSymbolSearch.Height = 1 + iXYManualSearchSize * 2 Else ShapeSymbolSearch.Height = 1 + CInt(((2 * iXYManualSearchSize) / iImageHeight) * iPanelHeight)
        ' The crosshair is redrawn so the resized search marker shows at once.
        PBShowCrosshair()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: mnuXYSetSymbolSearchWindowSize_Click"
        GeneralErrorHandler()

    End Sub
    Private Sub mnuXYSetDataLineColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXYSetDataLineColor.Click
        On Error GoTo ErrorHandler
        ' The colour icon is enabled so the user can drop it on the image to pick a colour.
        IconColor.Enabled = True
        IconColor.Image = My.Resources.xySetupIconColor

        ' A colour type of 4 means the picked colour is a background to ignore; every other type
        ' picks the data colour to digitize.
        If iXYColorType <> 4 Then MessageBox.Show("Locate the Color Icon Directly on the Data Color You Want to Digitize.", "Color Icon", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If iXYColorType = 4 Then MessageBox.Show("Locate the Color Icon Directly on the Background Color You Want to Ignore.", "Color Icon", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub

ErrorHandler:
        cLocation = "formXY: mnuXYSetDataLineColor_Click"
        GeneralErrorHandler()

    End Sub
    Private Sub mnuXYSetScreenColors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXYSetScreenColors.Click
        On Error GoTo ErrorHandler
        'View and Show Two Screens - Set Pen Colors Screen and Background Screen
        formXYMessages.PanelXYSetColors.Size = New Size(323, 352)
        ' The dialog is sized to the panel plus the window border and a 4-pixel margin, and the
        ' panel is placed 3 pixels in from the corner.
        formXYMessages.Width = formXYMessages.PanelXYSetColors.Width + iClientFixedSingleWidth + 4
        formXYMessages.Height = formXYMessages.PanelXYSetColors.Height + iClientFixedSingleHeight + 4
        formXYMessages.PanelXYSetColors.Left = 3
        formXYMessages.PanelXYSetColors.Top = 3
        ' cMessagePage tells formXYMessages which page to show.
        cMessagePage = "XYSetColors"
        ' ShowDialog blocks until the user closes the colour page, so the rebuild below uses the
        ' chosen colours.
        formXYMessages.ShowDialog()
        formXYMessages.Dispose()
        'Get Profile Color from Pen Color Profile
        System.Windows.Forms.Application.DoEvents()
        ' The bitmap is recreated first, then the pen colours are reset, then the image is redrawn
        ' and the smoothing mode is set again.
        PBCreateMainBitmap()
        PBSetXYPenColors()
        PBDrawMain()
        PBSetSmoothingMode()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: mnuXYSetScreenColors_Click"
        GeneralErrorHandler()

    End Sub
    Private Sub mnuXYSlideAllAxisSetupIcons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXYSlideAllAxisSetupIcons.Click
        On Error GoTo ErrorHandler
        ' The panel takes the size of its own background image, so the window fits the picture
        ' exactly.
        formXYMessages.PanelXYSlideIcons.Size = formXYMessages.PanelXYSlideIcons.BackgroundImage.Size
        formXYMessages.Width = formXYMessages.PanelXYSlideIcons.Width + iClientFixedSingleWidth + 4
        formXYMessages.Height = formXYMessages.PanelXYSlideIcons.Height + iClientFixedSingleHeight + 4
        formXYMessages.PanelXYSlideIcons.Left = 3
        formXYMessages.PanelXYSlideIcons.Top = 3
        ' The same message form is reused with a different page name; it is disposed after
        ' closing, as in the colour handler.
        cMessagePage = "XYSlideIcons"
        formXYMessages.ShowDialog()
        formXYMessages.Dispose()
        System.Windows.Forms.Application.DoEvents()
        Exit Sub

ErrorHandler:
        cLocation = "formXY: mnuXYSlideAllAxisSetupIcons_Click"
        GeneralErrorHandler()

    End Sub
End Class
