' Sets up the XY help form: one routine reveals the help menu entries that fit the current scan
' mode and settings, and the other fills a help panel with a sample image and text chosen by the
' page name in cHelpPage. Both read shared state held outside this class (iXYScanModeValue,
' iXYGridFilter, iXYMultiLine, iXYPointMethod, cHelpPage) and change only this form's controls. On
' a runtime error, each routine stores its own name in cLocation and then calls
' GeneralErrorHandler, so the handler can report where the failure happened. In the menu routine,
' the final visibility of an item depends on statement order, because a later assignment to the
' same item overrides an earlier one.
Imports System.IO                           'Access File System
Imports System.Windows.Forms
Imports System.Math
Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes help menu items visible according to iXYScanModeValue and the grid, multi-line and
    ''' point-method settings. Apart from a few explicit False overrides it only ever sets Visible
    ''' to True, so any item it does not reach keeps whatever visibility it had before the call.
    ''' </summary>
    Private Sub ShowXYGeneralMenus()
        On Error GoTo ErrorHandler
        mnuHelpXYDraggingIcons.Visible = True
        mnuHelpXYCrosshairMovement.Visible = True
        mnuHelpXYDataLineColor.Visible = True
        ' Axis tick-mark and tilted-graph items appear for every mode except 10, which gets the
        ' polar location items further down instead.
        If iXYScanModeValue <> 10 Then
            mnuHelpXYLowestXAxisTickMark.Visible = True
            mnuHelpXYHighestXAxisTickMark.Visible = True
            mnuHelpXYLowestYAxisTickMark.Visible = True
            mnuHelpXYHighestYAxisTickMark.Visible = True
            mnuHelpXYTiltedGraph.Visible = True
        End If
        ' Modes 1 through 6 share the limit, flat-spot and scan begin/end items, and the nested
        ' checks below then trim that set for particular modes.
        If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 3 Or iXYScanModeValue = 4 _
        Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
            ' Grid line colour help needs iXYGridFilter = 2 and flat-spot grid help needs
            ' iXYGridFilter = 3, so at most one of the two is shown.
            If iXYGridFilter = 2 Then mnuHelpXYGridLineColor.Visible = True
            mnuHelpXYUpperVerticalLimit.Visible = True
            mnuHelpXYLowerVerticalLimit.Visible = True
            mnuHelpXYFlatSpot.Visible = True
            If iXYGridFilter = 3 Then mnuHelpXYFlatSpotGrid.Visible = True
            mnuHelpXYBeginTheScan.Visible = True
            mnuHelpXYEndTheScan.Visible = True
            ' Pause bars need both mode 2 and iXYMultiLine = 1, and the same pair also gates the
            ' clear-pause-bars item below.
            If iXYScanModeValue = 2 And iXYMultiLine = 1 Then mnuHelpXYPauseBars.Visible = True
            If iXYPointMethod = 2 Then mnuHelpXYLineSideDivider.Visible = True
            ' This must stay after the flat-spot item is shown above, because for mode 4 it
            ' overrides that True and leaves the item hidden.
            If iXYScanModeValue = 4 Then mnuHelpXYFlatSpot.Visible = False
            ' Modes 5 and 6 lose the vertical limit items, and mode 6 also loses scan begin and
            ' end, so mode 6 keeps only flat-spot plus any filter-dependent items from this block.
            If iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
                mnuHelpXYUpperVerticalLimit.Visible = False
                mnuHelpXYLowerVerticalLimit.Visible = False
                If iXYScanModeValue = 6 Then
                    mnuHelpXYBeginTheScan.Visible = False
                    mnuHelpXYEndTheScan.Visible = False
                End If
            End If
        End If
        ' Corner items apply only to modes 7 and 8.
        If iXYScanModeValue = 7 Or iXYScanModeValue = 8 Then
            mnuHelpXYLowerLeftCorner.Visible = True
            mnuHelpXYUpperRightCorner.Visible = True
        End If
        ' Mode 9 already got the tilted-graph item from the block that excludes mode 10, so
        ' setting it again changes nothing; hiding separator 3 is the only new effect here.
        If iXYScanModeValue = 9 Then
            mnuHelpXYTiltedGraph.Visible = True
            mnuHelpXYSep3.Visible = False
        End If
        ' Mode 10 hides both separators 2 and 3 alongside showing its two polar location items.
        If iXYScanModeValue = 10 Then
            mnuHelpXYPolarOriginLocation.Visible = True
            mnuHelpXYPolarrthetaLocation.Visible = True
            mnuHelpXYSep2.Visible = False
            mnuHelpXYSep3.Visible = False
        End If
        ' These items are shown for every mode, whatever the other settings are.
        mnuHelpXYDigitizingData.Visible = True
        mnuHelpXYHelpfulDigitizingHints.Visible = True
        mnuHelpXYAccuracyOfDigitizedData.Visible = True
        mnuHelpXYSetMainImageView.Visible = True
        mnuHelpXYSetDataEraserSize.Visible = True
        mnuHelpXYSetScreenColors.Visible = True
        mnuHelpXYRelocateSetupIcons.Visible = True
        mnuHelpXYSlideAllAxisSetupIcons.Visible = True
        mnuHelpXYCurrentSettingsAndImageInfo.Visible = True
        mnuHelpXYCopyScreenImage.Visible = True
        mnuHelpXYSaveCurrentxyData.Visible = True
        mnuHelpXYClearCurrentxyData.Visible = True
        mnuHelpXYSaveAxisSetupParameters.Visible = True
        mnuHelpXYLoadAxisSetupParameters.Visible = True
        ' Digitizing-control items apply to every mode except 10, and mode 9 also enters this
        ' block, so it first receives line-follow and speed items that are hidden again below.
        If iXYScanModeValue <> 10 Then
            mnuHelpXYLineFollowSide.Visible = True
            mnuHelpXYLineFollowDirection.Visible = True
            mnuHelpXYAdjustXDataSpacing.Visible = True
            mnuHelpXYSetDigitizingResolution.Visible = True
            mnuHelpXYSetDataLineColor.Visible = True
            mnuHelpXYSetDigitizingSpeed.Visible = True
            If iXYScanModeValue = 2 And iXYMultiLine = 1 Then mnuHelpXYClearPauseBars.Visible = True
            If iXYScanModeValue = 4 Then mnuHelpXYBarGraphType.Visible = True
            ' Point assignment method help applies only to modes 1, 2, 5 and 6.
            If iXYScanModeValue = 1 Or iXYScanModeValue = 2 Or iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then
                mnuHelpXYPointAssignmentMethod.Visible = True
            End If
            If iXYScanModeValue = 3 Or iXYScanModeValue = 6 Then mnuHelpXYChangeLineSideAndDirection.Visible = True
            If iXYScanModeValue = 5 Or iXYScanModeValue = 6 Then mnuHelpXYSetVerticalSearchWindowSize.Visible = True
        End If
        ' Worked case: with iXYScanModeValue = 9, line follow side is set True in the block above
        ' and then False here, so it ends up hidden; if this block were moved above that one, the
        ' item would stay visible.
        If iXYScanModeValue = 9 Then   ' Show the Symbol Search window size for XY symbol with automatic x increments
            mnuHelpXYManualPointAssignment.Visible = True
            mnuHelpXYAutomaticXIncrements.Visible = True
            mnuHelpXYSetSymbolSearchWindowSize.Visible = True
            mnuHelpXYLineFollowSide.Visible = False
            mnuHelpXYLineFollowDirection.Visible = False
            mnuHelpXYSetDigitizingSpeed.Visible = False
        End If
        If iXYScanModeValue = 10 Then   ' Show the Symbol Search window size for XY symbol polar graph
            mnuHelpXYManualPointAssignment.Visible = True
            mnuHelpXYSetSymbolSearchWindowSize.Visible = True
        End If
        ' Exit Sub keeps normal completion from falling through into the error handler.
        Exit Sub

ErrorHandler:

        ' cLocation is set before GeneralErrorHandler runs so the shared handler knows which
        ' routine failed.
        cLocation = "formXYHelp: ShowXYGeneralMenus"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Shows one demo-sample description in the help panel, chosen by cHelpPage, which the caller
    ''' must set before calling this.
    ''' </summary>
    Private Sub ShowXYHelpDemo()

        On Error GoTo ErrorHandler

        ' ButtonHelpMode is assigned as both the accept and the cancel button, so both Enter and
        ' Esc trigger it.
        Me.CancelButton = ButtonHelpMode
        Me.AcceptButton = ButtonHelpMode
        Me.Text = "Sample Graph Images - Help"

        ' Each recognised page name, HelpDemoB1 through HelpDemoB6, loads its own resource image,
        ' title, description and image-details text into the same picture box and three labels.
        Select Case cHelpPage

            Case "HelpDemoB1"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton1
                LabelHelpMode1.Text = "Standard Graph"
                LabelHelpMode2.Text = _
                "Select this sample image to demonstrate the automatic line following capabilities of the software. " & _
                "Even though the sample image has multiple curves, the curves do not intersect, and either curve can be " & _
                "digitized quite easily using the automatic line following features."
                ' The image details are built as one string with vbCrLf breaks, so the label shows
                ' them as separate indented lines.
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  TIF File" & vbCrLf & _
                "  Black and White (1-bit)" & vbCrLf & _
                "  300 dpi (1879 x 1438)" & vbCrLf & _
                "  Scanned from Publication"

            Case "HelpDemoB2"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton2
                LabelHelpMode1.Text = "Background Grid Lines"
                LabelHelpMode2.Text = _
                "Select this sample image to demonstrate the automatic line following capabilities of " & _
                "the software on a graph that contains background grid lines. The software contains line " & _
                "intensity filters, line thickness filters, and horizontal/vertical grid line filters. By " & _
                "selecting the proper grid line filter, the software can follow the data line without " & _
                "interference from the background grid lines."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  JPG File" & vbCrLf & _
                "  Grayscale" & vbCrLf & _
                "  300 dpi (2072 x 1287)" & vbCrLf & _
                "  Scanned from Strip Chart Recording"

            Case "HelpDemoB3"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton3
                LabelHelpMode1.Text = "Colored Lines"
                LabelHelpMode2.Text = _
                "Select this sample image to demonstrate the automatic line following capabilities of " & _
                "the software for resolving different colored lines on the same graph. Even though the " & _
                "curves intersect, the software can resolve the curves based upon the color information " & _
                "contained in the image."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  BMP File" & vbCrLf & _
                "  Color" & vbCrLf & _
                "  300 dpi (1433 x 1173)" & vbCrLf & _
                "  Screen Capture"

            Case "HelpDemoB4"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton4
                LabelHelpMode1.Text = "Intersecting Lines"
                LabelHelpMode2.Text = _
                "Select this sample image to demonstrate the automatic line following capabilities of " & _
                "the software on a graph that contains intersecting curves. Even though the image contains " & _
                "intersecting curves of the same color, the software contains options to automatically pause " & _
                "and/or continue through the intersection points to digitize the desired curve."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  PCX File" & vbCrLf & _
                "  Black and White (1-bit)" & vbCrLf & _
                "  300 dpi (1798 x 1035)" & vbCrLf & _
                "  Scanned from Publication"

            Case "HelpDemoB5"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton5
                LabelHelpMode1.Text = "Complex Graphs"
                LabelHelpMode2.Text = _
                "Select this sample image to demonstrate the manual digitizing capabilities of the software. " & _
                "Even though the sample image contains multiple intersecting curves and symbol types, the " & _
                "software can be used like a digitizing tablet to manually extract the (x,y) values of data " & _
                "points in a complex image. Data points can be manually digitized using the mouse buttons or " & _
                "the computer keyboard arrow keys."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  JPG File" & vbCrLf & _
                "  Grayscale" & vbCrLf & _
                "  300 dpi (941 x 567)" & vbCrLf & _
                "  Screen Capture"


            Case "HelpDemoB6"

                PictureBoxHelpMode.Image = My.Resources.xyDemoSetupButton6
                LabelHelpMode1.Text = "Your Own Image"
                LabelHelpMode2.Text = _
                "This Demo Program allows you to test digitize your own sample image, in addition to the sample " & _
                "images provided with this Demo program. To digitize your own image, you will need to obtain " & _
                "a free Passcode for your particular sample image (Passcode are unique to each image). The " & _
                "image should be ‘right-side up', with the x axis horizontal." & vbCrLf & vbCrLf & _
                 "Please do not hesitate to contact us if you have any questions or problems digitizing your own image." & _
                vbCrLf & vbCrLf & "Example Graphics, Inc." & vbCrLf & "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & _
                 "E-mail: info@company.example"

                ' Unlike the other pages, this info text lists general requirements rather than
                ' the format and size of one bundled file.
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                "  Standard Image File (TIF, JPG, BMP, GIF, etc.)" & vbCrLf & _
                "  B/W | Grayscale | Color" & vbCrLf & _
                "  Any dpi or Size " & vbCrLf & _
                "  Any Standard Image Source"

            ' Any other page name closes the form instead of filling the panel.
            Case Else

                Me.Close()

        End Select

        ' The panel is made visible only after the image and labels have been assigned.
        Me.PanelHelpMode.Visible = True

        Exit Sub

ErrorHandler:

        cLocation = "formXYHelp: ShowXYHelpDemo"
        GeneralErrorHandler()

    End Sub

End Class
