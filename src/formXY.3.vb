Option Strict Off
Option Explicit On

Partial Public Class formXY
    Inherits System.Windows.Forms.Form

#Region "vb6 code"
    '==========================================================================================
    Private Sub formXY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error in the rest of the load jumps to LocalErrorHandler, so every step
        ' after the failing one is skipped and the form may open partly laid out.
        On Error GoTo LocalErrorHandler

        If sSystemDpiRatio <> 1 Then
            AdjustFontsDpi()
        End If

        iLocalExit = 0
        iCancelFlag = 0 'this value could be from a previous cancel so initialize it
        Me.Cursor = Cursors.Default
        Me.ImagemanXYMain.Images.ClearOnLoad = True

        'Form sizes have been set in mdi form but need to be set here if mdi is not active
        'Form Size code - put in every form load event, just make changes when direct control is required
        'define the window size pull-down menu
        'call this in the Form_Resize event as well
        TestFormSize()
        ' Called here while bSkipSub is still False, and again further down after bSkipSub is
        ' cleared, so the menu check runs both before and after the saved window bounds are
        ' applied.
        XYMenuCheck()
        '-------------------------------------------------------------------

        bSkipSub = True 'so we don't trigger any special code
        ' bSkipSub is True around these assignments so that code checking it skips its special
        ' handling while the saved bounds are applied.
        Me.Left = (iWindowLeft)
        Me.Top = iWindowTop
        Me.Width = iWindowWidth
        Me.Height = iWindowHeight
        ' Any iWindowState other than 0, 1 or 2 leaves WindowState as it is.
        If iWindowState = 0 Then
            WindowState = FormWindowState.Normal
        End If
        If iWindowState = 1 Then
            WindowState = FormWindowState.Minimized
        End If
        If iWindowState = 2 Then
            WindowState = FormWindowState.Maximized
        End If

        '-------------------------------------------------------------------
        If iXYViewType > 1 Then iXYViewType = 1
        ' A zero point size is treated as unset and replaced by 3.
        If iXYPointSize = 0 Then iXYPointSize = 3

        ' The button and toolbar images come from these picture boxes, so their images must be
        ' loaded before this point.
        ButtonXYErase.Image = ImageErase.Image
        ButtonXYAdd.Image = ImageAdd.Image
        tbrXYShift.Image = ImageShift.Image
        SetZoomProperties()

        bSkipSub = False
        XYMenuCheck()
        LabelXYCurrentStatus.Text = ""
        LabelXYMessageMain.Text = ""
        PanelXYMessageMain.Visible = True

        LinepbXYIMHoriz.BackColor = formMain.myQBColor(iXYCrosshairColor)
        LinepbXYIMVert.BackColor = formMain.myQBColor(iXYCrosshairColor)
        LinepbXYPBHoriz.BackColor = formMain.myQBColor(iXYCrosshairColor)
        LinepbXYPBVert.BackColor = formMain.myQBColor(iXYCrosshairColor)
        LinepbXYPBVert.Visible = True
        LinepbXYPBHoriz.Visible = True

        LinepbXYPBHorizShow.BackColor = formMain.myQBColor(iXYCrosshairColor)
        LinepbXYPBVertShow.BackColor = formMain.myQBColor(iXYCrosshairColor)

        'set the parent of each of the icons to the PictureBox 
        'so they will move around when you zoom or pan
        IconColor.Parent = PictureBoxXYMain
        IconData.Parent = PictureBoxXYMain
        IconGrid.Parent = PictureBoxXYMain
        IconXmin.Parent = PictureBoxXYMain
        IconXmax.Parent = PictureBoxXYMain
        IconYmin.Parent = PictureBoxXYMain
        IconYmax.Parent = PictureBoxXYMain
        IconOrigin.Parent = PictureBoxXYMain
        IconRTheta1.Parent = PictureBoxXYMain
        IconRTheta2.Parent = PictureBoxXYMain
        IconULim.Parent = PictureBoxXYMain
        IconLLim.Parent = PictureBoxXYMain
        IconFlat.Parent = PictureBoxXYMain
        IconFlatGrid.Parent = PictureBoxXYMain
        IconLLeft.Parent = PictureBoxXYMain
        IconURight.Parent = PictureBoxXYMain
        IconBegin.Parent = PictureBoxXYMain
        IconEnd.Parent = PictureBoxXYMain
        IconPauseBar0.Parent = PictureBoxXYMain
        IconPauseBar1.Parent = PictureBoxXYMain
        IconPauseBar2.Parent = PictureBoxXYMain
        IconPauseBar3.Parent = PictureBoxXYMain
        IconPauseBar4.Parent = PictureBoxXYMain
        IconPauseBar5.Parent = PictureBoxXYMain
        IconPauseBar6.Parent = PictureBoxXYMain
        IconPauseBar7.Parent = PictureBoxXYMain
        IconPauseBar8.Parent = PictureBoxXYMain
        IconPauseBar9.Parent = PictureBoxXYMain
        IconDivider.Parent = PictureBoxXYMain
        ' The crosshair lines, search, eraser and shift boxes and the demo images are parented to
        ' the picture box too, so they pan and zoom with the image.
        LinepbXYPBHoriz.Parent = PictureBoxXYMain
        LinepbXYPBVert.Parent = PictureBoxXYMain
        LinepbXYPBHorizShow.Parent = PictureBoxXYMain
        LinepbXYPBVertShow.Parent = PictureBoxXYMain
        ShapeSymbolSearch.Parent = PictureBoxXYMain
        ShapeEraserBox.Parent = PictureBoxXYMain
        ShapeShiftBox.Parent = PictureBoxXYMain
        ImageDemoArrow.Parent = PictureBoxXYMain
        ImageDemoMouseCursor.Parent = PictureBoxXYMain
        ImageSemiAuto.Parent = PictureBoxXYMain
        ' These two panels are moved back onto the form so they stay fixed while the image pans.
        PanelXYMessageMain.Parent = Me
        PanelXYCurrentValues.Parent = Me
        'positions of popup things-----------------------------
        'these are common to all three popup pictureboxes
        iMarginWidth = 200
        iMarginHeight = 125
        iMarginHeightUpper = 50 'this could be changed                
        ' The lower margin is whatever is left of the total margin height, here 125 - 50 = 75.
        iMarginHeightLower = iMarginHeight - iMarginHeightUpper
        ' Vertical offset so the layout starts below the menu and toolbar.
        iClientVShift = (mnuXY.Height) + (tbrXY.Height)
        'Note: Interaction between form1 and form XY is close, in Form1 Paint, the 
        'components get RECREATED after exiting. 
        '(1) Therefore errors are not really random 
        'if they occur, they are due to printing being done from form1 if errors do not occur
        'the error is probably due to running out of memory, so restart the program.               
        PanelXYShape1.Left = Me.ClientSize.Width - iMarginWidth + 1
        PanelXYShape1.Top = iClientVShift + 1
        PanelXYShape1.Width = iMarginWidth - 2
        ' Uses the width margin on purpose, so the zoom panel is a square of 200 - 2 = 198 pixels.
        PanelXYShape1.Height = iMarginWidth - 2

        ImagemanXYMain.Left = 4 'relative to PanelXYShape1
        ImagemanXYMain.Top = 4
        ' 4-pixel inset on each side gives a 198 - 8 = 190 pixel viewer.
        ImagemanXYMain.Width = PanelXYShape1.Width - 8
        ImagemanXYMain.Height = PanelXYShape1.Height - 8

        LinepbXYIMHoriz.Left = 0 + ImagemanXYMain.Left
        ' Centers the crosshair in the viewer, for example (190 - 2) / 2 = 94, plus the top inset
        ' of 4 gives 98.
        LinepbXYIMHoriz.Top = CInt((ImagemanXYMain.Height - 2) / 2) + ImagemanXYMain.Top
        LinepbXYIMHoriz.Width = ImagemanXYMain.Width
        LinepbXYIMHoriz.Height = 1
        LinepbXYIMVert.Left = CInt((ImagemanXYMain.Width - 2) / 2) + ImagemanXYMain.Left
        LinepbXYIMVert.Top = 0 + ImagemanXYMain.Top
        LinepbXYIMVert.Width = 1
        LinepbXYIMVert.Height = ImagemanXYMain.Height

        'GridXYSetup (already initialized)
        GridXYSetup.TopLeftHeaderCell.Value = "Icon"
        GridXYSetup.Left = PanelXYShape1.Left
        GridXYSetup.Top = PanelXYShape1.Top + PanelXYShape1.Height + 2
        GridXYSetup.Width = PanelXYShape1.Width

        ' The grid takes the height left after the menu and toolbar, the zoom panel plus a 2-pixel
        ' gap, and the bottom block of 125 + 2. For example, with a client height of 700 and an
        ' offset of 50: 700 - 50 - 200 - 127 = 323.
        GridXYSetup.Height = Me.ClientSize.Height - iClientVShift - (PanelXYShape1.Height + 2) - (iMarginHeight + 2) 'upper and lower

        ' The data grid shares the setup grid's bounds, so the two occupy the same spot.
        GridXYData.Location = GridXYSetup.Location
        GridXYData.Size = GridXYSetup.Size

        PanelXYStatusBkg.Left = PanelXYShape1.Left
        PanelXYStatusBkg.Top = PanelXYShape1.Top + PanelXYShape1.Height + 2 + GridXYSetup.Height + 2
        PanelXYStatusBkg.Width = PanelXYShape1.Width
        PanelXYStatusBkg.Height = iMarginHeightUpper

        ButtonXYDigitize.Left = PanelXYShape1.Left
        ButtonXYDigitize.Top = PanelXYShape1.Top + PanelXYShape1.Height + 2 + GridXYSetup.Height + 2 + PanelXYStatusBkg.Height + 2
        ButtonXYDigitize.Width = PanelXYShape1.Width
        ' The button fills the rest of the bottom block: 125 - (50 + 2) - 2 = 71.
        ButtonXYDigitize.Height = iMarginHeight - (iMarginHeightUpper + 2) - 2

        'positions of fixed things-----------------------------
        PanelXYMain.Left = 1
        PanelXYMain.Top = iClientVShift + 1
        ' Leaves the 200-pixel right margin for the zoom panel, grids and buttons.
        PanelXYMain.Width = Me.ClientSize.Width - iMarginWidth - 2

        ' Only the lower margin (75) is subtracted, so this panel reaches down alongside the
        ' status panel.
        PanelXYMain.Height = Me.ClientSize.Height - iClientVShift - iMarginHeightLower + 0
        PanelXYMessageMain.Left = 1
        PanelXYMessageMain.Top = PanelXYMain.Top + PanelXYMain.Height + 2
        PanelXYMessageMain.Width = Me.ClientSize.Width - iMarginWidth - 2
        ' The result is 71 pixels, the same height as the digitize button beside it.
        PanelXYMessageMain.Height = iMarginHeight - (PanelXYStatusBkg.Height + 2) - 2

        ' The current-values panel sits exactly over the message panel.
        PanelXYCurrentValues.Location = PanelXYMessageMain.Location
        PanelXYCurrentValues.Size = PanelXYMessageMain.Size

        ' Leaves room at the right for the erase button plus 3 pixels.
        LabelXYMessageOther.Width = PanelXYCurrentValues.ClientSize.Width - LabelXYMessageOther.Left - ButtonXYErase.Width - 3

        ' The anchor is set after the width, so resizing keeps this right-hand gap.
        LabelXYMessageOther.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right


        iTXA = 0 : iTYA = 0 : iPanelWidth = 0 : iPanelHeight = 0
        iLocalExit = 0
        iXYPointMethodTemp = 0 : iXYLineSideTemp = 0 : iXYLineDirectionTemp = 0 : iXYLineAlgorithmTemp = 0 'define a temporary dummy for when it used
        iVSDum = 0
        iVSDum2 = 1
        iVSDum3 = 0 'compared to dum in formvs
        iVSDumCount = 0 'used to test data for negatives 
        cFileType2 = cFileType 'to allow loading data files


        ' Without this exit, a normal load would fall into the error handler.
        Exit Sub

LocalErrorHandler:
        ' cLocation is set before GeneralErrorHandler is called so the handler can report where
        ' the error came from.
        cLocation = "formXY: formXY_Load"
        GeneralErrorHandler()
        Exit Sub
    End Sub
#End Region
End Class
