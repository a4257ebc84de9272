' Prepares the gel window each time it loads: it restores the saved window geometry and view
' settings, then lays out every panel, grid, picture box and label from the current client size.
' The overlapping panels are first reparented to the form or to their containers, so that the
' coordinates set later are relative to those parents. A fixed right-hand column (iMarginWidth)
' holds the preview, setup grid, status strip and Analyze button, and a fixed bottom strip
' (iMarginHeight) holds the message area. The density panels, results grid and tool panels reuse
' those rectangles, so each is drawn over the area it shares. Any runtime error jumps to a handler
' that records the location and calls GeneralErrorHandler.
Option Strict On
Option Explicit On 

Imports System.Math
Partial Public Class formGel
    Inherits System.Windows.Forms.Form

    Private Sub formGel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Unstructured error handling covers the whole handler, so a failure partway through
        ' leaves the layout half done and reports "formGel: formGel_Load".
        On Error GoTo ERROR_Renamed

        If sSystemDpiRatio <> 1 Then AdjustFontsDpi() 'fontsize adjustment for high screen pixel density

        ' Both exit and cancel flags are cleared on every load, so a flag left from an earlier
        ' session cannot carry over.
        iLocalExit = 0
        iCancelFlag = 0


        Cursor = Cursors.Default
        With ImagemanGelMain
            .Images.ClearOnLoad = True
        End With

        TestFormSize()

        GelMenuCheck()

        ' bSkipSub is True only across the window restore and SetZoomProperties and is cleared
        ' before the second GelMenuCheck, so that check runs with it False.
        bSkipSub = True

        With Me
            Left = iWindowLeft
            Top = iWindowTop
            Width = iWindowWidth
            Height = iWindowHeight

            ' Stored codes are 0 normal, 1 minimized and 2 maximized; any other value leaves
            ' WindowState as the designer set it.
            If (iWindowState = 0) Then
                .WindowState = FormWindowState.Normal
            End If
            If (iWindowState = 1) Then
                .WindowState = FormWindowState.Minimized
            End If
            If (iWindowState = 2) Then
                .WindowState = FormWindowState.Maximized
            End If

        End With

        ' iGelViewType is capped at 1, so a larger stored value falls back to view 1.
        If (iGelViewType > 1) Then iGelViewType = 1

        If (iGelPointSize = 0) Then iGelPointSize = 1  'center crosshair add

        'set density table

        ButtonDensityStep.Image = ImageDensityStep.Image
        ButtonDensityQuantify.Image = ImageDensityQuantify.Image

        SetZoomProperties()
        bSkipSub = False

        GelMenuCheck()

        LabelGelMessageMain.Text = ""
        LabelGelCrosshairCoor.Text = ""
        ' The foreground is set to the panel's own background, so text in this label is not
        ' visible until another color is assigned.
        LabelGelCrosshairColor.ForeColor = PanelGelMessageMain.BackColor
        PanelGelMessageMain.Visible = True
        LabelGelToolsDrawMessage.Text = ""

        ArrayLabelSegBox.Text = ""
        ArrayLabelDensityPeakName.Text = ""
        ArrayLabelDensityPeakArea.Text = ""
        ArrayLabelDensitySide.Text = ""

        ' The same crosshair color code drives both preview crosshair lines, the distance and
        ' mobility lines and the background rectangle.
        LinepbGelIMHoriz.BackColor = formMain.myQBColor(CInt(iGelCrosshairColor))
        LinepbGelIMVert.BackColor = formMain.myQBColor(CInt(iGelCrosshairColor))
        LineShapeDistance.BorderColor = formMain.myQBColor(CInt(iGelCrosshairColor))
        LineShapeRelMobYStart.BorderColor = formMain.myQBColor(CInt(iGelCrosshairColor))
        LineShapeRelMobYTracking.BorderColor = formMain.myQBColor(CInt(iGelCrosshairColor))

        RectangleShapeBackground.BorderColor = formMain.myQBColor(CInt(iGelCrosshairColor))

        PanelGelMessageMain.Parent = Me
        PanelDensityMain.Parent = Me
        PanelDensitySide.Parent = Me
        PanelDensityBottom.Parent = Me
        PanelGelMessageResults.Parent = Me
        PanelACGT.Parent = Me
        GridGelResults.Parent = Me


        PanelGelToolsDraw.Parent = Me
        PanelGelToolsDistance.Parent = Me
        PanelGelToolsDensity.Parent = Me
        PanelGelToolsResults.Parent = Me

        ' The picture box sits in PanelGelMain, and the shape container sits on the picture box so
        ' drawn shapes scroll and zoom with the image.
        PictureBoxGelMain.Parent = PanelGelMain
        ShapeContainerSegBox.Parent = PictureBoxGelMain
        LineShapeDistance.Parent = ShapeContainerSegBox
        LineShapeRelMobYStart.Parent = ShapeContainerSegBox
        LineShapeRelMobYTracking.Parent = ShapeContainerSegBox
        RectangleShapeBackground.Parent = ShapeContainerSegBox

        ImageDemoMouseCursor.Parent = PictureBoxGelMain

        RectangleShapeTutorial1.Parent = ShapeContainerSegBox
        RectangleShapeTutorial2.Parent = ShapeContainerSegBox
        RectangleShapeTutorial3.Parent = ShapeContainerSegBox
        RectangleShapeTutorial4.Parent = ShapeContainerSegBox
        ' Sending the container to the back keeps the segment shapes behind other children of the
        ' picture box.
        ShapeContainerSegBox.SendToBack()

        ShapeContainerDensity.Parent = PictureBoxDensityMain
        PictureBoxDensityMain.Parent = PanelDensityMain
        ShapeContainerDensity.SendToBack()  'should have same place number on all three

        ShapeContainerDensityBottom.Parent = PictureBoxDensityBottom
        PictureBoxDensityBottom.Parent = PanelDensityBottom
        ShapeContainerDensityBottom.SendToBack()  'should have same place number on all three

        ShapeContainerDensitySide.Parent = PictureBoxDensitySide
        PictureBoxDensitySide.Parent = PanelDensitySide
        ShapeContainerDensitySide.SendToBack()  'should have same place number on all three

        PictureBoxACGT.Parent = PanelACGT


        ' Layout constants in pixels: a 200 wide right column and a 107 high bottom strip, split
        ' into a 32 upper tool row and a 75 lower part.
        iMarginWidth = 200
        iMarginHeight = 107 'increase from 94 to accommodate button
        iMarginHeightUpper = 32
        iMarginHeightLower = iMarginHeight - iMarginHeightUpper

        ' Everything below the menu and toolbar is shifted down by their combined height.
        iClientVShift = mnuGel.Height + tbrGel.Height

 
        ' The preview panel is square, with height taken from the margin width: 198 by 198,
        ' starting 1 px inside the right column.
        PanelGelShape1.Left = (CInt(ClientSize.Width)) - iMarginWidth + 1
        PanelGelShape1.Top = iClientVShift + 1
        PanelGelShape1.Width = iMarginWidth - 2
        PanelGelShape1.Height = iMarginWidth - 2

        ImagemanGelMain.Left = 4
        ImagemanGelMain.Top = 4
        ImagemanGelMain.Width = PanelGelShape1.Width - 8
        ImagemanGelMain.Height = PanelGelShape1.Height - 8

        LinepbGelIMHoriz.Left = (0) + (ImagemanGelMain.Left)
        ' Crosshair lines sit at the preview's center: with a 190 by 190 image, Round(188 / 2) =
        ' 94, plus the 4 px offset gives 98.
        LinepbGelIMHoriz.Top = CInt(Round((ImagemanGelMain.Height - 2) / 2, 0)) + (ImagemanGelMain.Top)
        LinepbGelIMHoriz.Width = (ImagemanGelMain.Width)
        LinepbGelIMHoriz.Height = 1

        LinepbGelIMVert.Left = CInt(Round((ImagemanGelMain.Width - 2) / 2, 0)) + (ImagemanGelMain.Left)
        LinepbGelIMVert.Top = (0) + (ImagemanGelMain.Top)
        LinepbGelIMVert.Width = 1
        LinepbGelIMVert.Height = (ImagemanGelMain.Height)

        GridGelSetup.Left = PanelGelShape1.Left
        GridGelSetup.Top = PanelGelShape1.Top + (PanelGelShape1.Height + 2)
        GridGelSetup.Width = PanelGelShape1.Width
        ' The grid fills what remains of the right column. With client height 800 and shift 50,
        ' 800 - 50 - 200 - 109 = 441.
        GridGelSetup.Height = (ClientSize.Height) - iClientVShift - (PanelGelShape1.Height + 2) - (iMarginHeight + 2)

        'get items ready to be superimposed on GridGelSetup
        PanelGelMessageResults.Location = PanelGelShape1.Location
        PanelGelMessageResults.Size = PanelGelShape1.Size

        PanelACGT.Location = GridGelSetup.Location
        PanelACGT.Size = GridGelSetup.Size

        PanelGelStatusBkg.Left = PanelGelShape1.Left
        ' The status strip starts below the grid plus a 2 px gap. In the 800-high example its top
        ' is 51 + 200 + 441 + 2 = 694.
        PanelGelStatusBkg.Top = (PanelGelShape1.Top + (PanelGelShape1.Height + 2) + (GridGelSetup.Height + 2))
        PanelGelStatusBkg.Width = (PanelGelShape1.Width)
        PanelGelStatusBkg.Height = iMarginHeightUpper

        ButtonGelAnalyze.Left = PanelGelShape1.Left
        ButtonGelAnalyze.Top = (PanelGelShape1.Top + (PanelGelShape1.Height + 2) + (GridGelSetup.Height + 2) + (PanelGelStatusBkg.Height + 2))
        ButtonGelAnalyze.Width = (PanelGelShape1.Width)
        ' Button height is 107 - 34 - 2 = 71, so with the top at 694 + 34 = 728 it ends at 799,
        ' the last row of an 800-high client area.
        ButtonGelAnalyze.Height = iMarginHeight - (iMarginHeightUpper + 2) - 2

        PanelGelMain.Left = (1)
        PanelGelMain.Top = iClientVShift + 1
        PanelGelMain.Width = (ClientSize.Width) - iMarginWidth - 2
        ' Main height is client height minus the shift, the 75 lower part and the 34 tool row: 800
        ' - 50 - 75 - 34 = 641.
        PanelGelMain.Height = (ClientSize.Height) - iClientVShift - iMarginHeightLower - (iMarginHeightUpper + 2)

        PanelGelMessageMain.Left = (1)
        ' The message panel starts 34 px below the main panel, at 51 + 643 + 34 = 728 in the
        ' example, level with the Analyze button, and has the same 71 height.
        PanelGelMessageMain.Top = (PanelGelMain.Top + (PanelGelMain.Height + 2) + (iMarginHeightUpper + 2))
        PanelGelMessageMain.Width = (ClientSize.Width) - iMarginWidth - 2
        PanelGelMessageMain.Height = iMarginHeight - (iMarginHeightUpper + 2) - 2

        ' The density view takes exactly the gel image rectangle, with its side and bottom panels
        ' taking the preview column and the message area.
        PanelDensityMain.Location = PanelGelMain.Location
        PanelDensityMain.Size = PanelGelMain.Size

        PanelDensitySide.Location = PanelGelShape1.Location
        PanelDensitySide.Width = PanelGelShape1.Width
        PanelDensitySide.Height = PanelGelMain.Height

        PanelDensityBottom.Location = PanelGelMessageMain.Location
        PanelDensityBottom.Size = PanelGelMessageMain.Size

 
        PanelACGT.Location = GridGelSetup.Location
        PanelACGT.Size = GridGelSetup.Size

        ' The results grid has the same bounds as the message panel and the bottom density panel,
        ' so whichever is in front hides the others.
        GridGelResults.Location = PanelGelMessageMain.Location
        GridGelResults.Size = PanelGelMessageMain.Size 'hide it behind opaque density text
        GridGelResults.TopLeftHeaderCell.Value = "Segment"
        GridGelResults.TopLeftHeaderCell.ToolTipText = "Click heading for Segment info"

        PanelGelToolsDraw.Left = PanelGelMessageMain.Left
        ' The draw tools row sits in the 32 px band just above the message panel, at 728 - 34 =
        ' 694 in the example; the distance and results tool panels share this rectangle.
        PanelGelToolsDraw.Top = PanelGelMessageMain.Top - iMarginHeightUpper - 2
        PanelGelToolsDraw.Width = PanelGelMessageMain.Width
        PanelGelToolsDraw.Height = iMarginHeightUpper
        LabelGelToolsDrawMessage.Dock = DockStyle.Fill 'fill it with label to center label web page links
        PanelGelToolsDistance.Location = PanelGelToolsDraw.Location
        PanelGelToolsDistance.Size = PanelGelToolsDraw.Size

        PanelGelToolsDensity.Left = PanelGelMessageMain.Left
        ' The density tools panel is two rows high: its top is 728 - 64 - 2 = 662, so it also
        ' covers the last 30 px of a main panel that ends at 692.
        PanelGelToolsDensity.Top = PanelGelMessageMain.Top - 2 * iMarginHeightUpper - 2 'make sure this extends to top of panelgelmain
        PanelGelToolsDensity.Width = PanelGelMessageMain.Width
        PanelGelToolsDensity.Height = 2 * iMarginHeightUpper

        PanelGelToolsResults.Location = PanelGelToolsDraw.Location
        PanelGelToolsResults.Size = PanelGelToolsDraw.Size


        PictureBoxDensitySide.Dock = System.Windows.Forms.DockStyle.Fill
        PictureBoxDensityBottom.Dock = System.Windows.Forms.DockStyle.Fill
        PictureBoxACGT.Dock = System.Windows.Forms.DockStyle.Fill

 
        PictureBoxDensityMain.Location = New Point(80, 25)
        ' The plot is inset 80 px left, 25 top, 15 right and 60 bottom. A 798 by 641 panel gives a
        ' 703 by 556 plot.
        PictureBoxDensityMain.Size = New System.Drawing.Size(PanelDensityMain.Width - 80 - 15, PanelDensityMain.Height - 25 - 60)

        ' Density, concentration and molecular weight labels share one spot directly above the
        ' plot, so only one of them is meant to show at a time.
        PictureBoxDensityLabel.Location = New Point(PictureBoxDensityMain.Left, PictureBoxDensityMain.Top - PictureBoxDensityLabel.Height - 1)
        PictureBoxDensityLabel.Width = PictureBoxDensityMain.Width
        PictureBoxConcentrationLabel.Location = PictureBoxDensityLabel.Location
        PictureBoxConcentrationLabel.Width = PictureBoxDensityLabel.Width
        PictureBoxMolWeightLabel.Location = PictureBoxDensityLabel.Location
        PictureBoxMolWeightLabel.Width = PictureBoxDensityLabel.Width

        LabelCalibrationCurveX.Location = New Point(PictureBoxDensityMain.Left + 150, PictureBoxDensityMain.Top + PictureBoxDensityMain.Height)
        LabelCalibrationCurveX.Width = PictureBoxDensityMain.Width - 300
        LabelCalibrationCurveY.Location = New Point(0, PictureBoxDensityMain.Top + 100)
        ' The Y caption fills the 80 px left column, starting 100 px below the plot top and ending
        ' 100 px above its bottom.
        LabelCalibrationCurveY.Size = New System.Drawing.Size(PictureBoxDensityMain.Left, PictureBoxDensityMain.Height - 200)

        LabelDensityXmin.Size = New System.Drawing.Size(100, 15)
        ' Min and max X labels sit just below the plot, each inset by half of
        ' iDensityGraphMarginX, with the max label right-aligned against the far edge.
        LabelDensityXmin.Location = New Point(PictureBoxDensityMain.Left + (CInt(CDbl(iDensityGraphMarginX) / 2)), PictureBoxDensityMain.Top + PictureBoxDensityMain.Height + 1)
        LabelDensityXmax.Size = New System.Drawing.Size(100, 15)
        LabelDensityXmax.Location = New Point(PictureBoxDensityMain.Left + PictureBoxDensityMain.Width - LabelDensityXmax.Width - (CInt(CDbl(iDensityGraphMarginX) / 2)), PictureBoxDensityMain.Top + PictureBoxDensityMain.Height + 1)
        LabelDensityYmin.Size = New System.Drawing.Size(PictureBoxDensityMain.Left, 30)
        ' The Y labels fill the 80 px left column and are inset by half of iDensityGraphMarginY,
        ' the min label bottom-aligned and the max label top-aligned.
        LabelDensityYmin.Location = New Point(0, PictureBoxDensityMain.Top + PictureBoxDensityMain.Height - LabelDensityYmin.Height - CInt(CDbl(iDensityGraphMarginY) / 2))
        LabelDensityYmax.Size = New System.Drawing.Size(PictureBoxDensityMain.Left, 30)
        LabelDensityYmax.Location = New Point(0, PictureBoxDensityMain.Top + CInt(CDbl(iDensityGraphMarginY) / 2))

        PictureBoxCalibrationCurveLegend.Location = New Point(PictureBoxDensityMain.Left, LabelCalibrationCurveX.Top + LabelCalibrationCurveX.Height + 12)
        PictureBoxCalibrationCurveLegend.Width = PictureBoxDensityMain.Width

        LabelCalibrationCurveFX.Location = New Point(PictureBoxDensityMain.Left, PictureBoxCalibrationCurveLegend.Top + PictureBoxCalibrationCurveLegend.Height + 5)
        LabelCalibrationCurveFX.Width = PictureBoxDensityMain.Width

        LabelDensityTitlePeak.Size = New System.Drawing.Size(PictureBoxDensityMain.Left, 21)
        LabelDensityTitlePeak.Location = New Point(0, LabelCalibrationCurveX.Top + LabelCalibrationCurveX.Height + 1)
        LabelDensityTitleArea.Size = New System.Drawing.Size(PictureBoxDensityMain.Left, 21)
        LabelDensityTitleArea.Location = New Point(0, LabelDensityTitlePeak.Top + LabelDensityTitlePeak.Height + 1)

        PictureBoxDensityPeakLabels.Size = New System.Drawing.Size(PictureBoxDensityMain.Width, 21)
        PictureBoxDensityPeakLabels.Location = New Point(PictureBoxDensityMain.Left, LabelCalibrationCurveX.Top + LabelCalibrationCurveX.Height + 1)
        PictureBoxDensityAreaLabels.Size = New System.Drawing.Size(PictureBoxDensityMain.Width, 21)
        PictureBoxDensityAreaLabels.Location = New Point(PictureBoxDensityMain.Left, LabelDensityTitlePeak.Top + LabelDensityTitlePeak.Height + 1)

        ' The normal path must exit here, or it would fall into the error block.
        Exit Sub
ERROR_Renamed:
        cLocation = "formGel: formGel_Load"
        GeneralErrorHandler()

    End Sub

End Class
